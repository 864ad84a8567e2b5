''' <summary>
''' Holds the configuration of a single IP camera and moves it between memory, the IP_Cameras table,
''' stored procedures and one registry value, alongside a collection class for such cameras and a
''' per-camera motion-span tracker. An IPCamera is filled either from a long argument list or from
''' one database row by camera ID. AutoUpdate writes it back and stores the CameraID that the
''' procedure returns, and UpdateBelongsServer links that ID to m_ServerID. Several getters (file
''' format, record type, percent area, resolution, quality) replace out-of-range stored values with
''' a default or a cap, and some keep the replacement in the field. The audio-recording flag is kept
''' in a registry list of camera IDs rather than in the camera row. IPCameras keeps cameras in
''' display order with lookup and swap by ID, and IPMotionLog accumulates frame and time bounds and
''' the peak motion percentage while motion stays within one recording file.
''' </summary>
Public Class IPCamera : Inherits Camera
#Region "Global variable"
    Protected m_ServerID As Integer
    Protected m_CameraID As Integer
    Protected m_CameraNumber As Integer
    Protected m_UserName As String
    Protected m_Password As String
    Protected m_IPAddress As String
    Protected m_FrameRate As Integer
    Protected m_RecordFrameRate As Integer
    Protected m_CameraName As String
    Protected m_FrameHeight As Integer
    Protected m_FrameWidth As Integer
    Protected m_ShowDateClock As Boolean
    Protected m_ShowText As Boolean
    Protected m_RecordEverySeconds As Integer
    Protected m_MaxAllocatedSpace As Integer
    Protected m_Active As Boolean
    ''' <summary>
    ''' Cached camera type that the IPCType getter loads on demand from m_TypeID; AutoUpdate sets it
    ''' to Nothing so the next read loads it again.
    ''' </summary>
    Protected m_IPCType As IPCType
    Protected m_TypeID As Integer
    ''' <summary>
    ''' Raw stored record mode; IPRecordType reads it as an enum and falls back to RECORDMOTION
    ''' outside 0 to 3.
    ''' </summary>
    Protected m_RecordType As Integer
    Protected m_DataPath As String
    Protected m_URLPattern As String
    ''' <summary>
    ''' Optional text identity; while it is empty, ServerIdentity returns m_ServerID as text
    ''' instead.
    ''' </summary>
    Private m_ServerIdentity As String

    'Sensor attributes
    Protected m_SampleInterval As Integer
    ''' <summary>
    ''' Read through PercentImageArea, which caps it at 30 and writes the cap back.
    ''' </summary>
    Protected m_PercentImageArea As Integer
    Protected m_Sensitivity As Integer
    ''' <summary>
    ''' Selector from 1 to 4 for the motion-grid cell size; MotionWidth, MotionHeight and
    ''' Granularity all treat any other value as 2.
    ''' </summary>
    Protected m_SquareSize As Integer
    Protected m_PostMotionCount As Integer
    Protected m_PreMotionSeconds As Integer
    ''' <summary>
    ''' An HTTP port of 80 is left out of FullIPAddress, and any other port is appended after a
    ''' colon.
    ''' </summary>
    Protected m_HTTPPort As Integer
    Protected m_FTPPort As Integer

    Protected m_Resolution As Integer
    Protected m_Quality As Integer

    ''' <summary>
    ''' Only set and read through IsCurrentServer; nothing else in this class uses it.
    ''' </summary>
    Private m_IsCurrentServer As Boolean
#End Region
#Region "Properties"

#Region "Recording"
    Protected m_RecordingLocalDataPath As String
    Protected m_RecordingRemoteDataPath As String
    Protected m_RecordingFileSize As Integer
    ''' <summary>
    ''' Only MJPEG and WMV are kept as they are; RecordingIPFileFormat turns any other value into
    ''' SYSDefault.
    ''' </summary>
    Protected m_RecordingFileFormat As VI.IPFileFormat
    Protected m_RecordingQuality As Integer
    Public Property RecordingLocalDataPath() As String
        Get
            Return m_RecordingLocalDataPath
        End Get
        Set(Value As String)
            m_RecordingLocalDataPath = Value
        End Set
    End Property
    Public Property RecordingRemoteDataPath() As String
        Get
            Return m_RecordingRemoteDataPath
        End Get
        Set(Value As String)
            m_RecordingRemoteDataPath = Value
        End Set
    End Property
    Public Property RecordingFileSize() As Integer
        Get
            Return m_RecordingFileSize
        End Get
        Set(Value As Integer)
            m_RecordingFileSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the format as an Integer. Both the getter and the setter keep MJPEG or WMV and
    ''' replace anything else with SYSDefault, and the getter also saves that replacement. For
    ''' example, a value loaded from the database that is neither format reads back as SYSDefault
    ''' from then on.
    ''' </summary>
    Public Property RecordingIPFileFormat() As Integer
        Get
            If m_RecordingFileFormat = VI.IPFileFormat.MJPEG Or m_RecordingFileFormat = VI.IPFileFormat.WMV Then Return m_RecordingFileFormat
            m_RecordingFileFormat = VI.IPFileFormat.SYSDefault
            Return m_RecordingFileFormat
        End Get
        Set(value As Integer)
            Select Case value
                ' Exit Property skips the SYSDefault assignment below, so only these two formats
                ' are stored unchanged.
                Case VI.IPFileFormat.MJPEG, VI.IPFileFormat.WMV : m_RecordingFileFormat = value : Exit Property
            End Select
            m_RecordingFileFormat = VI.IPFileFormat.SYSDefault

        End Set
    End Property

    Public Property RecordingQuality() As Integer
        Get
            Return m_RecordingQuality
        End Get
        Set(Value As Integer)
            m_RecordingQuality = Value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Always returns 0 whatever strDB is passed.
    ''' </summary>
    Public Overrides ReadOnly Property PTZAddress(Optional strDB As String = "") As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides Property ServerID() As Integer
        Get
            Return m_ServerID
        End Get
        Set(ByVal Value As Integer)
            m_ServerID = Value
        End Set
    End Property

    Public Property IsCurrentServer() As Boolean
        Get
            Return m_IsCurrentServer
        End Get
        Set(ByVal Value As Boolean)
            m_IsCurrentServer = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only alias that sets the same m_ServerID field as ServerID.
    ''' </summary>
    Public WriteOnly Property IPServerID() As Integer
        Set(ByVal Value As Integer)
            m_ServerID = Value
        End Set
    End Property
    Public Overrides Property ServerIdentity() As String
        Get
            ' Len of Nothing is 0, so a server identity that was never set also falls through to
            ' the numeric ServerID. For example, with no identity and ServerID 4 this returns "4".
            If Len(m_ServerIdentity) > 0 Then Return m_ServerIdentity
            Return m_ServerID.ToString
        End Get
        Set(ByVal Value As String)
            m_ServerIdentity = Value
        End Set
    End Property

    Public Property URLPattern() As String
        Get
            Return m_URLPattern
        End Get
        Set(ByVal Value As String)
            m_URLPattern = Value
        End Set
    End Property

    Property RecordType() As Integer
        Get
            Return m_RecordType
        End Get
        Set(ByVal Value As Integer)
            m_RecordType = Value
        End Set
    End Property
    ''' <summary>
    ''' Typed view of m_RecordType. Values 0 to 3 are cast straight to the enum, and anything else,
    ''' such as 7 or -1, reads as RECORDMOTION. The setter stores the enum's integer value without
    ''' checking it.
    ''' </summary>
    Property IPRecordType() As IPRecordType
        Get
            If (m_RecordType >= 0 And m_RecordType <= 3) Then Return CType(m_RecordType, ElviVex.Management.IPRecordType)
            Return ElviVex.Management.IPRecordType.RECORDMOTION
        End Get
        Set(ByVal Value As IPRecordType)
            m_RecordType = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same value as CameraID.
    ''' </summary>
    Public Overrides ReadOnly Property Identity() As Integer
        Get
            Return m_CameraID
        End Get
    End Property

    Overrides Property CameraNumber() As Integer
        Get
            Return m_CameraNumber
        End Get
        Set(ByVal Value As Integer)
            m_CameraNumber = Value
        End Set
    End Property
    Overrides Property CameraID() As Integer
        Get
            Return m_CameraID
        End Get
        Set(ByVal Value As Integer)
            m_CameraID = Value
        End Set
    End Property

    Property MaxAllocatedSpace() As Integer
        Get
            Return m_MaxAllocatedSpace
        End Get
        Set(ByVal Value As Integer)
            m_MaxAllocatedSpace = Value
        End Set
    End Property
    Overrides Property RecordEverySeconds() As Integer
        Get
            Return m_RecordEverySeconds
        End Get
        Set(ByVal Value As Integer)
            m_RecordEverySeconds = Value
        End Set
    End Property
    Property ShowText() As Boolean
        Get
            Return m_ShowText
        End Get
        Set(ByVal Value As Boolean)
            m_ShowText = Value
        End Set
    End Property
    ''' <summary>
    ''' Depends only on ShowDateClock; ShowText does not affect it.
    ''' </summary>
    ReadOnly Property NeedBurnBitmap() As Boolean
        Get
            If m_ShowDateClock Then
                Return True
            End If
            Return False
        End Get
    End Property
    Property ShowDateClock() As Boolean
        Get
            Return m_ShowDateClock
        End Get
        Set(ByVal Value As Boolean)
            m_ShowDateClock = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads the type lazily the first time it is read, using m_TypeID and m_connstring. If Load
    ''' fails, the field is set back to Nothing so the next read tries again and callers get
    ''' Nothing. Assigning a value bypasses the load entirely.
    ''' </summary>
    Property IPCType() As IPCType
        Get
            If m_IPCType Is Nothing Then
                m_IPCType = New IPCType
                ' New added property
                If m_IPCType.Load(m_TypeID, m_connstring) Then
                    Return m_IPCType
                End If
                m_IPCType = Nothing
                Return Nothing
            Else
                Return m_IPCType
            End If
        End Get
        Set(ByVal Value As IPCType)
            m_IPCType = Value
        End Set
    End Property

    Property FrameWidth() As Integer
        Get
            Return m_FrameWidth
        End Get
        Set(ByVal Value As Integer)
            m_FrameWidth = Value
        End Set
    End Property


    Property FrameHeight() As Integer
        Get
            Return m_FrameHeight
        End Get
        Set(ByVal Value As Integer)
            m_FrameHeight = Value
        End Set
    End Property

    Overrides Property Active() As Boolean
        Get
            Return m_Active
        End Get
        Set(ByVal Value As Boolean)
            m_Active = Value
        End Set
    End Property
    Property FrameRate() As Integer
        Get
            Return m_FrameRate
        End Get
        Set(ByVal Value As Integer)

            m_FrameRate = Value
        End Set
    End Property
    Property RecordFrameRate() As Integer
        Get
            Return m_RecordFrameRate
        End Get
        Set(ByVal Value As Integer)
            m_RecordFrameRate = Value
        End Set
    End Property
    Overrides Property CameraName() As String
        Get
            Return m_CameraName
        End Get
        Set(ByVal Value As String)
            m_CameraName = Value
        End Set
    End Property
    Property IPAddress() As String
        Get
            Return m_IPAddress
        End Get
        Set(ByVal Value As String)
            m_IPAddress = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds the host part of a URL. With HTTPPort 80 it returns IPAddress unchanged; with 8080
    ''' and an address "cam" it returns "cam:8080".
    ''' </summary>
    ReadOnly Property FullIPAddress() As String
        Get
            If m_HTTPPort = 80 Then
                Return m_IPAddress
            Else
                Return m_IPAddress & ":" & m_HTTPPort
            End If
        End Get
    End Property

    Property HTTPPort() As Integer
        Get
            Return m_HTTPPort
        End Get
        Set(ByVal Value As Integer)
            m_HTTPPort = Value
        End Set
    End Property

    Property FTPPort() As Integer
        Get
            Return m_FTPPort
        End Get
        Set(ByVal Value As Integer)
            m_FTPPort = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the recording folder name from the address after RemoveRightPart with ":". A positive
    ''' CameraNumber, such as 3, adds "-C3". Otherwise the CameraID, such as 17, adds "-17", so the
    ''' "C" prefix tells numbered folders apart from ID-based ones.
    ''' </summary>
    ReadOnly Property FolderName() As String
        Get
            ' Folder Name to recording data
            If m_CameraNumber > 0 Then
                Return RemoveRightPart(m_IPAddress, ":") & "-C" & m_CameraNumber.ToString
            Else
                Return RemoveRightPart(m_IPAddress, ":") & "-" & m_CameraID.ToString
            End If
        End Get
    End Property

    Property TypeID() As Integer
        Get
            Return m_TypeID
        End Get
        Set(ByVal Value As Integer)
            m_TypeID = Value
        End Set
    End Property
    Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal Value As String)
            m_UserName = Value
        End Set
    End Property
    Property Password() As String
        Get
            Return m_Password
        End Get
        Set(ByVal Value As String)
            m_Password = Value
        End Set
    End Property

    'Sensor Properties
    Property SampleInterval() As Integer
        Get
            Return m_SampleInterval
        End Get
        Set(ByVal Value As Integer)
            m_SampleInterval = Value
        End Set
    End Property
    Property PercentImageArea() As Integer
        Get
            ' Caps the value at 30 and keeps the cap in the field. For example, a stored 45 reads
            ' as 30 and stays 30. Values below zero pass through unchanged.
            If m_PercentImageArea > 30 Then
                m_PercentImageArea = 30
            End If
            Return m_PercentImageArea
        End Get
        Set(ByVal Value As Integer)
            m_PercentImageArea = Value
        End Set
    End Property
    Property Sensitivity() As Integer
        Get
            Return m_Sensitivity
        End Get
        Set(ByVal Value As Integer)
            m_Sensitivity = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps SquareSize 1 to 4 to widths 8, 16, 32 and 64, which are twice the width of the step
    ''' before. Any other SquareSize gives 16, the same as size 2.
    ''' </summary>
    Public ReadOnly Property MotionWidth() As Integer
        Get
            Select Case m_SquareSize
                Case 1
                    Return 8
                Case 2
                    Return 16
                Case 3
                    Return 32
                Case 4
                    Return 64
                Case Else
                    Return 16
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Heights are three quarters of the matching MotionWidth: 6, 12, 24 and 48. Other SquareSize
    ''' values give 12, matching the size-2 width of 16.
    ''' </summary>
    Public ReadOnly Property MotionHeight() As Integer
        Get
            Select Case m_SquareSize
                Case 1
                    Return 6
                Case 2
                    Return 12
                Case 3
                    Return 24
                Case 4
                    Return 48
                Case Else
                    Return 12
            End Select

        End Get
    End Property

    ''' <summary>
    ''' Returns SquareSize when it is 1 to 4 and 2 otherwise, using the same fallback as MotionWidth
    ''' and MotionHeight so all three agree.
    ''' </summary>
    Public ReadOnly Property Granularity() As Integer
        Get
            If m_SquareSize >= 1 And m_SquareSize <= 4 Then Return m_SquareSize
            Return 2
        End Get
    End Property

    Property SquareSize() As Integer
        Get
            Return m_SquareSize
        End Get
        Set(ByVal Value As Integer)
            m_SquareSize = Value
        End Set
    End Property

    Property PostMotionCount() As Integer
        Get
            Return m_PostMotionCount
        End Get
        Set(ByVal Value As Integer)
            m_PostMotionCount = Value
        End Set
    End Property

    Property PreMotionSeconds() As Integer
        Get
            Return m_PreMotionSeconds
        End Get
        Set(ByVal Value As Integer)
            m_PreMotionSeconds = Value
        End Set
    End Property

    Property Resolution() As VI.Resolution
        Get
            ' Values above HIGHEST are reset to UNDEFINED and saved before the cast. Values below
            ' the enum range are not checked.
            If m_Resolution > VI.Resolution.HIGHEST Then m_Resolution = VI.Resolution.UNDEFINED
            Return CType(m_Resolution, VI.Resolution)
        End Get
        Set(ByVal value As VI.Resolution)
            m_Resolution = value
        End Set
    End Property
    Property Quality() As VI.Quality
        Get
            ' Values above HIGH become UNDEFINED and are saved. The check only tests the upper
            ' bound.
            If m_Quality > VI.Quality.HIGH Then m_Quality = VI.Quality.UNDEFINED
            Return CType(m_Quality, VI.Quality)
        End Get
        Set(ByVal value As VI.Quality)
            m_Quality = value
        End Set
    End Property
#Region "Audio"
    ''' <summary>
    ''' Whether audio is recorded is kept outside the camera row, as a serialized ArrayList of
    ''' camera IDs in the binary registry value "IPRecordAudio". The getter reports True only if
    ''' this camera's ID is in that list. A missing value counts as an empty list, and any failure
    ''' to read or deserialize returns False.
    ''' </summary>
    Public Property RecordAudio() As Boolean
        Get
            Dim bRecord As Boolean = False
            Try
                Dim bData As Byte() = Reg.VIGetRegistryBinValue("IPRecordAudio")
                Dim ipcams As ArrayList
                If Not bData Is Nothing Then
                    ipcams = CType(ClassToStream.DeserializeObject(bData), ArrayList)
                Else
                    ipcams = New ArrayList
                End If

                ' ArrayList.Contains compares with Equals, so the boxed Integer CameraID matches
                ' an equal boxed ID in the list.
                bRecord = ipcams.Contains(CameraID)
            Catch ex As Exception
            End Try
            Return bRecord
        End Get
        Set(ByVal value As Boolean)
            Dim bData As Byte()

            Dim ipcams As New ArrayList
            Try
                bData = Reg.VIGetRegistryBinValue("IPRecordAudio")
                If Not bData Is Nothing Then
                    ipcams = CType(ClassToStream.DeserializeObject(bData), ArrayList)
                End If
                If value And Not ipcams.Contains(CameraID) Then
                    ipcams.Add(CameraID)
                ElseIf Not value And ipcams.Contains(CameraID) Then
                    ipcams.Remove(CameraID)
                End If
                bData = ClassToStream.SerializeToArray(ipcams)
                Reg.VISetRegistryBinValue("IPRecordAudio", bData)
            Catch ex As Exception

            End Try

        End Set
    End Property
#End Region

#End Region
#Region "Methods"
    ''' <summary>
    ''' Formats the camera as name followed by address in parentheses, for example "Door (cam)".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_CameraName & " (" & m_IPAddress & ")"
    End Function
    ''' <summary>
    ''' Copies every argument into its field, including the recording settings, and always returns
    ''' True. No value is range-checked here; the normalizing getters do that on read. The cached
    ''' m_IPCType is not cleared, so the IPCType getter keeps returning any type it loaded before,
    ''' whatever lTypeID is.
    ''' </summary>
    Public Function LoadData(ByVal lServerID As Integer, ByVal lCameraID As Integer, _
                         ByVal lCameraNumber As Integer, ByVal lUserName As String, ByVal lPassword As String, _
                         ByVal lIPAddress As String, ByVal lFrameRate As Integer, ByVal lRecordFrameRate As Integer, _
                         ByVal lCameraName As String, ByVal lShowDateClock As Boolean, ByVal lShowText As Boolean, _
                       ByVal lRecordEverySeconds As Integer, ByVal lMaxAllocatedSpace As Integer, ByVal lActive As Boolean, _
                       ByVal lRecordType As Integer, ByVal lTypeID As Integer, ByVal lDataPath As String, ByVal lURLPattern As String, _
                       ByVal lSampleInterval As Integer, ByVal lPercentImageArea As Integer, ByVal lSensitivity As Integer, ByVal lSquareSize As Integer, _
                       ByVal lPostMotionCount As Integer, ByVal lPreMotionSeconds As Integer, ByVal lHTTPPort As Integer, ByVal lFTPPort As Integer, ByVal lResolution As Integer, ByVal lQuality As Integer, _
                        ByVal lRecordingLocalDataPath As String, _
                        ByVal lRecordingRemoteDataPath As String, _
                        ByVal lRecordingFileSize As Integer, _
                        ByVal lRecordingFileFormat As VI.IPFileFormat, _
                        ByVal lRecordingQuality As Integer) As Boolean
        m_ServerID = lServerID
        m_CameraID = lCameraID
        m_CameraNumber = lCameraNumber
        m_UserName = lUserName
        m_Password = lPassword
        m_IPAddress = lIPAddress
        m_FrameRate = lFrameRate
        m_RecordFrameRate = lRecordFrameRate
        m_CameraName = lCameraName
        m_ShowDateClock = lShowDateClock
        m_ShowText = lShowText
        m_RecordEverySeconds = lRecordEverySeconds
        m_MaxAllocatedSpace = lMaxAllocatedSpace
        m_Active = lActive
        m_RecordType = lRecordType
        m_DataPath = lDataPath
        m_URLPattern = lURLPattern


        'Sensor Attributes
        m_SampleInterval = lSampleInterval
        m_PercentImageArea = lPercentImageArea
        m_Sensitivity = lSensitivity
        m_SquareSize = lSquareSize
        m_PostMotionCount = lPostMotionCount
        m_PreMotionSeconds = lPreMotionSeconds
        m_HTTPPort = lHTTPPort
        m_FTPPort = lFTPPort

        m_Resolution = lResolution
        m_Quality = lQuality
        m_TypeID = lTypeID

        m_RecordingLocalDataPath = lRecordingLocalDataPath
        m_RecordingRemoteDataPath = lRecordingRemoteDataPath
        m_RecordingFileSize = lRecordingFileSize
        m_RecordingFileFormat = lRecordingFileFormat
        m_RecordingQuality = lRecordingQuality

        Return True

    End Function

    ''' <summary>
    ''' Refreshes only m_RecordType from the camera's row. A CameraID of 0 or less, a null reader or
    ''' a missing row leaves the current value in place.
    ''' </summary>
    Public Sub LoadRecordType()
        If m_CameraID > 0 Then
            Dim strSQL As String = "select RecordType from IP_Cameras where CameraID=" & m_CameraID
            Dim dr As SqlClient.SqlDataReader = VIExecuteReader(strSQL, "")
            If dr IsNot Nothing Then
                If dr.Read Then
                    m_RecordType = CType(dr.Item("RecordType"), Integer)
                End If
                ' Closes the reader on every path where one was returned, so the connection is
                ' released whether or not a row was read.
                dr.Close()
                dr = Nothing
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs the delete procedure only when the camera has a positive ID. The object's fields are
    ''' left as they are afterwards.
    ''' </summary>
    Public Sub Delete()
        If m_CameraID > 0 Then
            Dim strCommand As String = "usp_IPCamera_Delete " & m_CameraID
            VIExecuteSQL(strCommand, CommandType.Text, "")
        End If
    End Sub
    ''' <summary>
    ''' Fills the camera from the full IP_Cameras row with this ID. The result stays False (the
    ''' function's default) when the ID is 0 or less, the reader is Nothing or no row matches.
    ''' m_ServerID is not read here and keeps its previous value.
    ''' </summary>
    Public Function LoadData(ByVal lCameraID As Integer) As Boolean
        If lCameraID > 0 Then

            Dim strSQL As String = "select * from IP_Cameras where CameraID=" & lCameraID
            Dim dr As SqlClient.SqlDataReader = VIExecuteReader(strSQL, "")
            If dr IsNot Nothing Then
                If dr.Read Then
                    m_CameraID = CType(dr.Item("CameraID"), Integer)
                    m_CameraNumber = CType(dr.Item("CameraNumber"), Integer)
                    m_UserName = Format(dr.Item("UserName"))
                    m_Password = Format(dr.Item("Password"))
                    m_IPAddress = Format(dr.Item("IPAddress"))
                    m_FrameRate = CType(dr.Item("FrameRate"), Integer)
                    m_RecordFrameRate = CType(dr.Item("RecordFrameRate"), Integer)
                    m_CameraName = Format(dr.Item("CameraName"))
                    m_ShowDateClock = CType(dr.Item("ShowDateClock"), Boolean)
                    m_ShowText = CType(dr.Item("ShowText"), Boolean)
                    m_RecordEverySeconds = CType(dr.Item("RecordEverySeconds"), Integer)
                    m_MaxAllocatedSpace = CType(dr.Item("MaxAllocatedSpace"), Integer)
                    m_Active = CType(dr.Item("Active"), Boolean)
                    m_RecordType = CType(dr.Item("RecordType"), Integer)
                    m_DataPath = Format(dr.Item("DataPath"))
                    m_URLPattern = Format(dr.Item("URLPattern"))

                    m_SampleInterval = CType(dr.Item("SampleInterval"), Integer)
                    m_PercentImageArea = CType(dr.Item("PercentImageArea"), Integer)
                    m_Sensitivity = CType(dr.Item("Sensitivity"), Integer)
                    m_SquareSize = CType(dr.Item("SquareSize"), Integer)
                    m_PostMotionCount = CType(dr.Item("PostMotionCount"), Integer)
                    m_PreMotionSeconds = CType(dr.Item("PreMotionSeconds"), Integer)
                    m_HTTPPort = CType(dr.Item("HTTPPort"), Integer)
                    m_FTPPort = CType(dr.Item("FTPPort"), Integer)
                    m_TypeID = CType(dr.Item("TypeID"), Integer)

                    m_Resolution = CType(dr.Item("Resolution"), Integer)
                    m_Quality = CType(dr.Item("Quality"), Integer)

                    ' The recording fields come from columns with shorter names: LocalDataPath,
                    ' RemoteDataPath, FileSize and FileFormat.
                    m_RecordingLocalDataPath = Format(dr.Item("LocalDataPath"))
                    m_RecordingRemoteDataPath = Format(dr.Item("RemoteDataPath"))
                    m_RecordingFileSize = CType(dr.Item("FileSize"), Integer)
                    ' The FileFormat column is cast straight to the enum, so an unexpected number
                    ' is stored here and only replaced when RecordingIPFileFormat is read.
                    m_RecordingFileFormat = CType(dr.Item("FileFormat"), VI.IPFileFormat)
                    m_RecordingQuality = CType(dr.Item("RecordingQuality"), Integer)
                    LoadData = True


                End If
                dr.Close()
                dr = Nothing
            End If
        End If

    End Function

    ''' <summary>
    ''' Saves every setting through a single procedure call whose arguments are positional. The
    ''' order and quoting built here must match the procedure's parameter list, and a column added
    ''' in one place has to be added in the other. Text fields go through CheckSingleQuote and are
    ''' wrapped in single quotes, and Booleans go through ConvertBool. The CameraID returned in the
    ''' first row replaces m_CameraID. The function returns False when no row comes back.
    ''' </summary>
    Public Overrides Function AutoUpdate() As Boolean
        Dim dr As SqlClient.SqlDataReader
        Dim strCommand As String = "usp_IPCamera_AutoUpdate "
        strCommand &= m_CameraID & ","
        strCommand &= m_CameraNumber & ",'"
        strCommand &= CheckSingleQuote(m_UserName) & "','"
        strCommand &= CheckSingleQuote(m_Password) & "','"
        strCommand &= CheckSingleQuote(m_IPAddress) & "',"
        strCommand &= m_FrameRate & ","
        strCommand &= m_RecordFrameRate & ",'"
        strCommand &= CheckSingleQuote(m_CameraName) & "',"
        strCommand &= ConvertBool(m_ShowDateClock) & ","
        strCommand &= ConvertBool(m_ShowText) & ","
        strCommand &= m_RecordEverySeconds & ","
        strCommand &= m_MaxAllocatedSpace & ","
        strCommand &= ConvertBool(m_Active) & ","
        strCommand &= m_RecordType & ",'"
        strCommand &= CheckSingleQuote(m_DataPath) & "','"
        strCommand &= CheckSingleQuote(m_URLPattern) & "',"
        strCommand &= m_TypeID & ","
        strCommand &= m_SampleInterval & ","
        strCommand &= m_PercentImageArea & ","
        strCommand &= m_Sensitivity & ","
        strCommand &= m_SquareSize & ","
        strCommand &= m_PostMotionCount & ","
        strCommand &= m_PreMotionSeconds & ","
        strCommand &= m_HTTPPort & ","
        strCommand &= m_FTPPort & ","
        strCommand &= m_Resolution & ","
        strCommand &= m_Quality & ",'"

        strCommand &= CheckSingleQuote(m_RecordingLocalDataPath) & "','"
        strCommand &= CheckSingleQuote(m_RecordingRemoteDataPath) & "',"
        strCommand &= m_RecordingFileSize & ","
        strCommand &= CType(m_RecordingFileFormat, Integer) & ","
        strCommand &= m_RecordingQuality
        ' Clears the cached type before saving, so a changed TypeID is loaded again on the next
        ' IPCType read.
        m_IPCType = Nothing
        dr = VIExecuteReader(strCommand, "")
        If dr IsNot Nothing Then
            If dr.Read Then
                m_CameraID = CType(dr.Item("CameraID"), Integer)
                AutoUpdate = True
            End If
            dr.Close()
            dr = Nothing
        End If

    End Function

    ''' <summary>
    ''' Links this camera to m_ServerID. It needs a valid m_CameraID, so a camera that is not saved
    ''' yet should go through AutoUpdate first so that it holds the returned ID.
    ''' </summary>
    Public Sub UpdateBelongsServer()
        Dim strCommand As String = "usp_IPServerCamera_UpdateNew "
        strCommand &= m_ServerID & ","
        strCommand &= m_CameraID

        VIExecuteSQL(strCommand, CommandType.Text, "")

    End Sub
#End Region

#Region "Overrides"

    Public Overrides ReadOnly Property IsIPCamera() As Boolean
        Get
            Return True
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Sets defaults for a new, unsaved camera: active, record always, HTTP 80 and FTP 21, frame
    ''' rate 1, SquareSize 2 (16 by 12 cells), WMV recording with a file size of 200. CameraID is
    ''' left at 0, so LoadRecordType and Delete do nothing until an ID is assigned.
    ''' </summary>
    Public Sub New()
        m_UserName = String.Empty
        m_Password = String.Empty
        m_IPAddress = String.Empty
        m_CameraName = String.Empty
        m_DataPath = String.Empty
        m_URLPattern = String.Empty
        m_HTTPPort = 80
        m_FTPPort = 21
        m_CameraNumber = 0
        m_RecordType = ElviVex.Management.IPRecordType.RECORDALWAYS
        m_FrameRate = 1
        m_Active = True
        m_Sensitivity = VI.SENSITIVITYDEFAULT
        m_PercentImageArea = 0
        m_SampleInterval = 200 ' ms
        m_SquareSize = 2
        m_PostMotionCount = 2
        m_PreMotionSeconds = 0

        m_UserName = ""
        m_Password = ""
        m_IPAddress = ""
        m_CameraName = ""
        m_DataPath = ""
        m_URLPattern = ""

        ' A value of 0 is within the range the Resolution and Quality getters accept, so it reads
        ' back as that enum value cast from 0.
        m_Resolution = 0
        m_Quality = 0

        m_RecordingLocalDataPath = ""
        m_RecordingRemoteDataPath = ""
        m_RecordingFileSize = 200
        m_RecordingFileFormat = VI.IPFileFormat.WMV
        m_RecordingQuality = 2
    End Sub
End Class


''' <summary>
''' Keeps IPCameras in insertion order through the untyped CollectionBase list. Each access casts
''' back to IPCamera, so putting any other type in List would make these members throw.
''' </summary>
Public Class IPCameras : Inherits CollectionBase
    ''' <summary>
    ''' Swaps the list positions of the two cameras with these IDs and returns True only if both are
    ''' found and the IDs differ. If an ID appears more than once, the last match is used.
    ''' </summary>
    Public Function ExchangeLocation(ByVal cID1 As Integer, ByVal cID2 As Integer) As Boolean
        Dim c As IPCamera
        Dim index1 As Integer = -1, index2 As Integer = -1
        If cID1 = cID2 Then Return False
        Dim obj1 As IPCamera, obj2 As IPCamera

        For i As Integer = 0 To List.Count - 1
            c = CType(List(i), IPCamera)
            If c.CameraID = cID1 Then
                index1 = i
                obj1 = c
            End If
            If c.CameraID = cID2 Then
                index2 = i
                obj2 = c
            End If

        Next

        ' Removes the higher index first so the lower index still points at the right slot, then
        ' inserts the lower slot first. For example, swapping B at 1 and D at 3 in [A,B,C,D] gives
        ' [A,C], then [A,D,C], then [A,D,C,B].
        If index2 > -1 And index1 > -1 Then
            If index2 > index1 Then
                List.RemoveAt(index2)
                List.RemoveAt(index1)
                List.Insert(index1, obj2)
                List.Insert(index2, obj1)

            Else
                List.RemoveAt(index1)
                List.RemoveAt(index2)

                List.Insert(index2, obj1)
                List.Insert(index1, obj2)
            End If

            Return True
        End If

        Return False

    End Function
    ''' <summary>
    ''' Linear search that returns the first camera with this CameraID, or Nothing if none has it.
    ''' </summary>
    Public Function GetIPCamera(ByVal camID As Integer) As IPCamera
        Dim c As IPCamera
        For i As Integer = 0 To List.Count - 1
            c = CType(List(i), IPCamera)
            If c.CameraID = camID Then
                Return c
            End If
        Next
        Return Nothing
    End Function
    Default Public ReadOnly Property Item(ByVal index As Integer) As IPCamera
        Get
            ' An index outside 0 to Count-1 throws from the underlying list.
            Return CType(List(index), IPCamera)
        End Get

    End Property
    ''' <summary>
    ''' Returns False instead of throwing when the underlying list rejects the add.
    ''' </summary>
    Public Function Add(ByVal c As IPCamera) As Boolean
        Try
            List.Add(c)
            Return True
        Catch ex As Exception

        End Try
        Return False
    End Function
End Class

''' <summary>
''' Tracks one continuous run of motion for one camera: the file it was written to, its first and
''' last frames and times, and the highest motion percentage seen. UpdateMotionLog feeds it each
''' motion frame, and Reset marks the run as finished so the next update starts a new one.
''' </summary>
Public Class IPMotionLog
#Region "Global Variable"
    Private m_filename As String
    Private m_motionStartTime As Date
    Private m_motionEndTime As Date
    Private m_motionStartFrame As Integer
    Private m_motionEndFrame As Integer
    Private m_recorded As Boolean
    Private m_HighMotionPercent As Integer
    Private m_CameraName As String
    Private m_cameraID As Integer
    ''' <summary>
    ''' Only stored and returned here; no method in this class reads it.
    ''' </summary>
    Private m_PostMotionCount As Long
#End Region
#Region "Properties"
    Public Property PostMotionCount() As Long
        Get
            Return m_PostMotionCount
        End Get
        Set(ByVal Value As Long)
            m_PostMotionCount = Value
        End Set
    End Property
    Public ReadOnly Property CameraName() As String
        Get
            Return m_CameraName
        End Get
    End Property
    Public ReadOnly Property CameraID() As Integer
        Get
            Return m_cameraID
        End Get
    End Property
    Public ReadOnly Property HighMotionPercent() As Integer
        Get
            Return m_HighMotionPercent
        End Get
    End Property
#End Region
#Region "Methods"
    ''' <summary>
    ''' Sets m_recorded so the next UpdateMotionLog opens a new span. It clears the file name and
    ''' peak and puts the frames back to 0 and -1, so PeriodFrameNumber is 0 until the next update.
    ''' MotionEndTime is not changed.
    ''' </summary>
    Public Sub Reset()
        m_recorded = True
        m_motionStartTime = Now()
        m_motionStartFrame = 0
        ' An end frame of -1 with a start of 0 makes PeriodFrameNumber return 0, which means no
        ' frames yet.
        m_motionEndFrame = -1
        m_HighMotionPercent = 0
        m_filename = String.Empty
    End Sub
#End Region

#Region "Constructor"
    Public Sub New(ByVal CID As Integer, ByVal CN As String)
        m_cameraID = CID
        m_CameraName = CN

        m_recorded = True
        m_motionStartTime = Now()
        ' Setting the end time equal to the start time makes Duration 0 before any motion is
        ' logged.
        m_motionEndTime = m_motionStartTime
        m_motionStartFrame = 0
        m_motionEndFrame = -1
        m_HighMotionPercent = 0
        m_filename = String.Empty
    End Sub
#End Region

    Public ReadOnly Property FileName() As String
        Get
            Return m_filename
        End Get
    End Property
    Public ReadOnly Property Recorded() As Boolean
        Get
            Return m_recorded
        End Get
    End Property
    Public Property MotionStartTime() As Date
        Get
            Return m_motionStartTime
        End Get
        Set(ByVal Value As Date)
            m_motionStartTime = Value
        End Set
    End Property
    Public Property MotionEndTime() As Date
        Get
            Return m_motionEndTime
        End Get
        Set(ByVal Value As Date)
            m_motionEndTime = Value
        End Set
    End Property
    Public Property MotionStartFrame() As Integer
        Get
            ' A negative start frame reads as 0, and that 0 is written back.
            If m_motionStartFrame < 0 Then m_motionStartFrame = 0
            Return m_motionStartFrame
        End Get
        Set(ByVal Value As Integer)
            m_motionStartFrame = Value
        End Set
    End Property
    Public Property MotionEndFrame() As Integer
        Get
            Return m_motionEndFrame
        End Get
        Set(ByVal Value As Integer)
            m_motionEndFrame = Value
        End Set
    End Property
    ''' <summary>
    ''' Handles three cases. First, after Reset or construction, or while no file is set, it opens a
    ''' span at this frame and time, clears the recorded flag and returns True. Second, for the same
    ''' file, compared without case, it moves the end frame and time forward and returns True.
    ''' Third, for a different file, it restarts the span in that file and returns False. The peak
    ''' percentage rises in all three cases and is reset only by Reset.
    ''' </summary>
    Public Function UpdateMotionLog(ByVal lastMotionTime As Date, ByVal frameNumber As Integer, ByVal filename As String, ByVal MotionPercentArea As Integer) As Boolean
        UpdateMotionLog = False
        If m_recorded Or Len(m_filename) = 0 Then
            m_recorded = False
            m_filename = filename
            m_motionStartFrame = frameNumber
            m_motionEndFrame = frameNumber
            m_motionStartTime = lastMotionTime
            m_motionEndTime = lastMotionTime
            If MotionPercentArea > m_HighMotionPercent Then m_HighMotionPercent = MotionPercentArea
            UpdateMotionLog = True
        ElseIf LCase(filename) = LCase(m_filename) Then
            m_motionEndFrame = frameNumber
            m_motionEndTime = lastMotionTime
            If MotionPercentArea > m_HighMotionPercent Then m_HighMotionPercent = MotionPercentArea
            UpdateMotionLog = True
        Else
            ' A switch to another file starts the frame and time bounds again but keeps the peak
            ' from the earlier file, because m_HighMotionPercent is only ever raised here.
            m_filename = filename
            m_motionStartFrame = frameNumber
            m_motionEndFrame = frameNumber
            m_motionStartTime = lastMotionTime
            m_motionEndTime = lastMotionTime
            If MotionPercentArea > m_HighMotionPercent Then m_HighMotionPercent = MotionPercentArea
        End If
    End Function
    ''' <summary>
    ''' Elapsed time of the span in milliseconds, taken from the end time minus the start time. It
    ''' is 0 when both are equal.
    ''' </summary>
    Public Function Duration() As Double
        Return m_motionEndTime.Subtract(m_motionStartTime).TotalMilliseconds
    End Function
    ''' <summary>
    ''' Inclusive frame count. For example, frames 10 to 14 give 5, and the reset state of 0 to -1
    ''' gives 0.
    ''' </summary>
    Public Function PeriodFrameNumber() As Integer
        Return m_motionEndFrame - m_motionStartFrame + 1
    End Function

End Class
