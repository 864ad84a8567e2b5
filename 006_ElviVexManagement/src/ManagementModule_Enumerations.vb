' Declares the shared numeric codes used across the management code: schedule, condition and
' action kinds, server command codes, archive and clip formats, recording options and audio
' formats, plus a three-byte pixel structure and a compressor contract. Every enumeration member
' carries an explicit value, so the numbers stay fixed whatever order the members appear in. Most
' lists start at 1, so a zero value names no member of those types.
Imports System
Imports System.Drawing
Imports Microsoft.Win32

Public Enum DAILYSCHEDULETYPE
    EVERYDAY = 1
    EVERYWEEKDAY = 2
    EVERYWEEKENDDAY = 3
End Enum


Public Enum MONTHLYSCHEDULETYPE
    DAY = 1
    WEEK = 2
End Enum

Public Enum WEEKOFMONTHTYPE
    FIRST = 1
    SECOND = 2
    THIRD = 3
    FOURTH = 4
    LAST = 5
End Enum

''' <summary>
''' SUNDAY to SATURDAY use 0 to 6, the same numbering as System.DayOfWeek, so casting between the
''' two keeps the day; DAY, WEEKDAY and WEEKENDDAY (7 to 9) have no DayOfWeek counterpart.
''' </summary>
Public Enum WEEKDAYOFMONTHTYPE
    SUNDAY = 0
    MONDAY = 1
    TUESDAY = 2
    WEDNESDAY = 3
    THURSDAY = 4
    FRIDAY = 5
    SATURDAY = 6
    DAY = 7
    WEEKDAY = 8
    WEEKENDDAY = 9
End Enum

Public Enum SCHEDULETYPE
    ONETIME = 1
    DAILY = 2
    WEEKLY = 3
    MONTHLY = 4
End Enum


Public Enum CONDITIONTYPE
    DIGITALINPUT = 1
    VIDEOMOTION = 2
    PROGRAMMED = 3
End Enum

Public Enum ACTIONTYPE
    DIGITALOUTPUT = 1
    PTZ = 2
    RECORD = 3
    MOTIONEMAIL = 4
    EMAIL = 5
    SWITCHCAMERA = 6
    SWITCHLAYOUT = 7
    LIVEWINDOW = 8
    EMAILCLIP = 9
    CYCLESPOTMONITOR = 10
    EMAIL_FLASHBACK = 11
    RECORDAUDIO = 12
    CAMERA_SETTINGS = 13
    ACTIONEVENTLOG = 14
    INTERVIEWCASE = 15
End Enum

''' <summary>
''' The fields are declared blue, green, red, and a Visual Basic structure is laid out sequentially
''' by default, so each value occupies three bytes with blue first.
''' </summary>
Public Structure PixelData
    Public blue As Byte
    Public green As Byte
    Public red As Byte
End Structure

Public Interface CompressorInterface
    Sub Close()
    ''' <summary>
    ''' The result comes back through the ByRef arguments: the output buffer address and length, and
    ''' whether the frame was a key frame. The Boolean return value reports the outcome.
    ''' </summary>
    Function Compress(ByVal buffer As Object, ByRef RetStreamBufferAddr As Integer, ByRef RetStreamLength As Integer, ByRef IsKeyFrame As Boolean, ByVal UpdateEnable As Boolean, ByVal ForceKeyFrame As Boolean, ByVal NewKeyFrameInterval As Integer) As Boolean
End Interface

Public Enum WaveFormats
    WAVE_FORMAT_UNKNOWN = 0
    WAVE_FORMAT_PCM = 1
    WAVE_FORMAT_ADPCM = 2
    WAVE_FORMAT_IEEE_FLOAT = 3 ' 32-bit floating point IEEE
End Enum
Public Enum DataBaseType
    Video_Server = 1
    IPC_Server = 2
    ''' <summary>
    ''' Unknown is 100 rather than 3, so values 3 to 99 stay free.
    ''' </summary>
    Unknown = 100
End Enum

''' <summary>
''' Codes are grouped by range rather than numbered contiguously. A number outside the list still
''' converts to this type without error, so Enum.IsDefined is needed to reject unknown codes.
''' </summary>
Public Enum CommandCodes
    Avi_Web_Player = 0
    Ptz_Operation = 1
    Stop_Avi_Recording = 2
    Reload_Camera = 3
    Reload_Camera_Motion_Setting = 4
    Reload_Video_Setting = 5
    Health_Monitor = 6
    Health_Monitor_Reserved = 7
    Reload_Frame_Settings = 8
    AVIPlayer_Login = 100
    Handle_File_Collection = 101
    Handle_Record_Now = 110
    Stop_Ptz_Tour = 111
    Start_Ptz_Tour = 112
    Check_Ptz_Cycle = 113
    Set_TV_Out = 120
    Start_TV_Out = 121
    SystemRestart = 130
    SystemReboot = 131
    ForceCameraRecord = 140
    ReturnCameraToNormal = 141
    FileDownload = 150
    ServerVersion = 160
    AudioSetting = 170
    SetRegistryString = 171
    GetRegistryString = 172
    InxTimeStamp = 180
    ForceLayout = 200
    InterviewNotes = 201
    AVIStreaming = 280
    AVIStreamingInfo = 281
    Add_OS_RecSchedule = 299
    ''' <summary>
    ''' Declared here, but its value 213 falls numerically between InterviewNotes (201) and
    ''' AVIStreaming (280).
    ''' </summary>
    HandleSetInvert = 213
    AddNewIPCamera = 300
    DeleteIPCamera = 301
    ModifyIPCamera = 302
    Get_Live_Frame = 1801
    Bypass_Recording = 1802
    Resume_Recording = 1803
    Activate_Program_Channel = 1804
    Deactivate_Program_Channel = 1805

End Enum


Public Enum ArchiveActionType
    Trim = 1
    Move = 2
    Copy = 3
    Delete = 4
End Enum

Public Enum VideoClipFormatType
    NoChange = 0
    MJPEG = 1
    WMV = 2
End Enum

''' <summary>
''' NoChange is 0 here, as in VideoClipFormatType, so an uninitialized field of either type reads as
''' NoChange.
''' </summary>
Public Enum TrimFormatType
    NoChange = 0
    MPEG4 = 1
    WMV = 2
    VIMP4 = 3
    DIVX = 4
End Enum

''' <summary>
''' Quality rises with the value here (Lowest 0, Highest 4), while IPRecordQuality runs the other
''' way (HIGHEST 1, LOWEST 5), so the same comparison means opposite things in the two types.
''' </summary>
Public Enum TrimQualityType
    Lowest = 0
    Low = 1
    Normal = 2
    High = 3
    Highest = 4
End Enum

Public Enum IPRecordType
    RECORDOFF = 1
    RECORDALWAYS = 2
    RECORDMOTION = 3
End Enum

Public Enum IPRecordQuality
    HIGHEST = 1
    HIGH = 2
    NORMAL = 3
    LOW = 4
    LOWEST = 5
End Enum

Public Enum VIAudioFormat
    Unknown = 0
    PCM = &H1
    G711 = &H2
    G721 = &H3
    G723 = &H4
    G722_1 = &H5
End Enum

Public Enum AudioCodecStandard
    SID_G711_64K = 1 ' 8-bit PCM Compandered
    SID_G723_24K = 2 ' not supported
    SID_G721_32K = 3 '  not supported
    SID_G723_40K = 4 ' not supported
    SID_G726_16K = 5 ' not supported
    SID_G726_24K = 6 ' not supported lost compression. 
    SID_G726_32K = 7 ' ADPCM compression
    SID_G726_40K = 8 ' not supported
End Enum

Public Enum AudioCodingStyle
    CVTID_ULAW = 1
    CVTID_ALAW = 2
    CVTID_LINEAR = 3 'PCM
End Enum
