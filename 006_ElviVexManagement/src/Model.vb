''' <summary>
''' Turns a model code string into a fixed set of device limits (camera, group, digital input/output
''' and audio-channel counts, a board number, frame rates, a display name and a DirectDraw flag),
''' kept in private fields and exposed through read-only properties. Load is the only method that
''' writes these fields. A caller creates an instance, calls Load with the code and a video-standard
''' flag, checks the Boolean result, then reads the properties. CamerasPerBoard,
''' AudioChannelsPerBoard and USBMaxFramesRate are computed from the loaded fields on each read, so
''' they only make sense after a successful Load. A failed Load reports through its False result and
''' a stored exception rather than by throwing, and keeps most field values from any earlier Load.
''' </summary>
Public Class Model
#Region "Properties"
    ''' <summary>
    ''' Total camera count across all boards, and the numerator of CamerasPerBoard.
    ''' </summary>
    Private m_MaxCameras As Short
    ''' <summary>
    ''' Board identifier set per case. It is not unique across codes: CAT3D_ID_MP404, VI860 and
    ''' VI1660 all use 2, and MP720 and MP960 both use 4520, so it cannot be mapped back to one
    ''' model code.
    ''' </summary>
    Private m_BoardNumber As Short
    ''' <summary>
    ''' Per-group frame ceiling. Every recognized case sets it to 30 when IsNTSC is True and 25
    ''' otherwise, and USBMaxFramesRate divides it by priority.
    ''' </summary>
    Private m_MaxFramesPerGroup As Short
    Private m_NumOfGroups As Short
    ''' <summary>
    ''' In every case Load recognizes, NumOfGroups times CamerasPerGroup equals MaxCameras. For
    ''' example, NCP3100V2 gives 4 × 8 = 32 and NCP3200 gives 8 × 2 = 16.
    ''' </summary>
    Private m_CamerasPerGroup As Short
    Private m_ex As Exception
    ''' <summary>
    ''' Copied from the argument only when a case matches, so after a failed Load it still holds the
    ''' previously recognized code, or Nothing on a fresh instance.
    ''' </summary>
    Private m_ModelNumber As String
    ''' <summary>
    ''' In the MP cases this equals m_MaxFramesPerGroup (30 or 25). Every other case sets a fixed
    ''' value from 1 to 15 that does not depend on IsNTSC.
    ''' </summary>
    Private m_FrameRateDefault As Short
    ''' <summary>
    ''' VI430 and VI860 are the only cases that set both digital counts to 0.
    ''' </summary>
    Private m_MaxDigitalIn As Integer
    Private m_MaxDigitalOut As Integer
    ''' <summary>
    ''' Total across boards. It is 0 for all five VI codes and for ECP120_8, so
    ''' AudioChannelsPerBoard also returns 0 for them.
    ''' </summary>
    Private m_MaxAudioChannels As Integer
    Private m_DisplayModelName As String
    ''' <summary>
    ''' Cleared at the start of every Load, so it is True only while the last Load matched a case
    ''' that sets it.
    ''' </summary>
    Private m_SupportDirectDraw As Boolean
    ''' <summary>
    ''' Load resets this to 1, and only MP480 through MP2408 raise it (2 to 8). Each of those cases
    ''' has exactly 8 cameras and 8 audio channels per board.
    ''' </summary>
    Private m_BoardCount As Integer

    Public ReadOnly Property BoardCount() As Integer
        Get
            Return m_BoardCount
        End Get
    End Property
    ''' <summary>
    ''' Divides with / in floating point and converts back with CInt, which rounds half to even.
    ''' Every recognized case divides evenly, for example MP2405 gives 40 / 5 = 8, and single-board
    ''' models return MaxCameras unchanged. This expects Load to have run first, because
    ''' m_BoardCount starts at 0 on a fresh instance and Load sets it to 1 or more.
    ''' </summary>
    Public ReadOnly Property CamerasPerBoard() As Integer
        Get
            Return CInt(m_MaxCameras / m_BoardCount)
        End Get
    End Property
    ''' <summary>
    ''' Uses the same division as CamerasPerBoard on the audio total. MP720 gives 24 / 3 = 8, and
    ''' any VI code gives 0 / 1 = 0.
    ''' </summary>
    Public ReadOnly Property AudioChannelsPerBoard() As Integer
        Get
            Return CInt(m_MaxAudioChannels / m_BoardCount)
        End Get
    End Property
    Public ReadOnly Property SupportDirectDraw() As Boolean
        Get
            Return m_SupportDirectDraw
        End Get
    End Property


    ''' <summary>
    ''' This is the total across all boards, not a per-board value; AudioChannelsPerBoard gives the
    ''' share for one board.
    ''' </summary>
    Public ReadOnly Property MaxAudioChannel() As Integer
        Get
            Return m_MaxAudioChannels
        End Get
    End Property
    ''' <summary>
    ''' Returns the last matched case's default with no check against MaxFramesPerGroup. Only the MP
    ''' cases make it follow IsNTSC.
    ''' </summary>
    Public ReadOnly Property FRAMERATEDEFAULT() As Short
        Get
            Return m_FrameRateDefault
        End Get
    End Property
    ''' <summary>
    ''' Reports the last recognized code, not necessarily the argument of the latest Load call,
    ''' because a failed Load leaves it unchanged.
    ''' </summary>
    Public ReadOnly Property ModelNumber() As String
        Get
            Return m_ModelNumber
        End Get
    End Property
    ''' <summary>
    ''' Ex is Nothing unless the last Load met an unknown code. The exception is only stored here and
    ''' never thrown.
    ''' </summary>
    Public ReadOnly Property Ex() As Exception
        Get
            Return m_ex
        End Get
    End Property


    ''' <summary>
    ''' Total across boards; for every recognized code it equals NumOfGroups × CamerasPerGroup.
    ''' </summary>
    Public ReadOnly Property MaxCameras() As Short
        Get
            Return m_MaxCameras
        End Get
    End Property


    Public ReadOnly Property MaxDigitalIn() As Integer
        Get
            Return m_MaxDigitalIn
        End Get
    End Property
    Public ReadOnly Property MaxDigitalOut() As Integer
        Get
            Return m_MaxDigitalOut
        End Get
    End Property
    Public ReadOnly Property BoardNumber() As Short
        Get
            Return m_BoardNumber
        End Get
    End Property
    Public ReadOnly Property MaxFramesPerGroup() As Short
        Get
            Return m_MaxFramesPerGroup
        End Get
    End Property
    ''' <summary>
    ''' For most codes this differs from the model code (CAP100 shows VN430A). Only the five VI
    ''' cases display the code itself.
    ''' </summary>
    Public ReadOnly Property DisplayModelName() As String
        Get
            Return m_DisplayModelName
        End Get
    End Property
    ''' <summary>
    ''' Uses integer division (\), which truncates. With a ceiling of 30, priority 2 gives 7 and
    ''' priority 1 gives 15; with 25 they give 6 and 12. Any other priority, including 0 or a
    ''' negative value, returns the full MaxFramesPerGroup. It reads only m_MaxFramesPerGroup, so it
    ''' returns a value for whichever model was loaded.
    ''' </summary>
    Public Function USBMaxFramesRate(ByVal priority As Integer) As Integer
        Select Case priority
            Case 2
                Return m_MaxFramesPerGroup \ 4
            Case 1
                Return m_MaxFramesPerGroup \ 2
            Case Else
                Return m_MaxFramesPerGroup
        End Select

    End Function
    ''' <summary>
    ''' Groups and cameras per group together split MaxCameras; for example, NCP1200 has 2 groups of
    ''' 8 cameras.
    ''' </summary>
    Public ReadOnly Property NumOfGroups() As Short
        Get
            Return m_NumOfGroups
        End Get
    End Property
    Public ReadOnly Property CamerasPerGroup() As Short
        Get
            Return m_CamerasPerGroup
        End Get
    End Property
#End Region

#Region "Function"
    ''' <summary>
    ''' Compares ModelNumber with each fixed code label. On a match it overwrites the descriptive
    ''' fields and returns True. With no match it returns False and only stores m_ex. IsNTSC is
    ''' optional and defaults to True, which selects 30 rather than 25 for the per-group ceiling,
    ''' and also for the default rate in the MP cases.
    ''' </summary>
    Public Function Load(ByVal ModelNumber As String, Optional ByVal IsNTSC As Boolean = True) As Boolean
        ' Preset to False because the Case Else branch never assigns Load, so an unknown code
        ' returns False.
        Load = False
        ' Only the board count, the DirectDraw flag and m_ex are reset before matching. Every
        ' other field keeps whatever an earlier Load on this instance set until the matched
        ' case overwrites it. A code that falls to Case Else changes nothing except these.
        m_BoardCount = 1
        m_SupportDirectDraw = False
        m_ex = Nothing
        ' Every case assigns the same eleven fields in the same order, from m_ModelNumber to
        ' m_DisplayModelName. A new code must assign all eleven, plus m_BoardCount or
        ' m_SupportDirectDraw where they differ from the reset values, or values from an earlier
        ' Load would remain.
        Select Case ModelNumber
            Case "USB_CAP_400"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 4
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 101
                ' IIf returns Object and evaluates both branches. The chosen Integer is narrowed
                ' to Short on assignment, giving 30 when IsNTSC is True and 25 otherwise.
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                ' Four groups of one camera each, so 4 × 1 matches the 4 cameras above.
                m_NumOfGroups = 4
                m_CamerasPerGroup = 1
                ' Fixed at 15 whichever video standard is chosen; only the MP cases take their
                ' default rate from IsNTSC.
                m_FrameRateDefault = 15
                m_MaxAudioChannels = 1
                m_DisplayModelName = "USB120"
                Load = True
            ' CAP100 and NCP100V4 have identical limits and differ only in BoardNumber and
            ' DisplayModelName: one group holds all 4 cameras, with a default rate of 6.
            Case "CAP100"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 4
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 260
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 1
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 1
                m_DisplayModelName = "VN430A"
                Load = True
            Case "NCP100V4"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 4
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 281
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 1
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 1
                m_DisplayModelName = "VN430B"
                Load = True
            ' CAP1000, NCP1000 and NCP1000V4 share all limits: one group holds all 16 cameras,
            ' with a default rate of 1.
            Case "CAP1000"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 259
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 1
                m_CamerasPerGroup = 16
                m_FrameRateDefault = 1
                m_MaxAudioChannels = 1
                m_DisplayModelName = "VN1630A"
                Load = True
            Case "NCP1000"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 274
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 1
                m_CamerasPerGroup = 16
                m_FrameRateDefault = 1
                m_MaxAudioChannels = 1
                m_DisplayModelName = "VN1630B"
                Load = True
            Case "NCP1000V4"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 282
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 1
                m_CamerasPerGroup = 16
                m_FrameRateDefault = 1
                m_MaxAudioChannels = 1
                m_DisplayModelName = "VN1630C"
                Load = True
            ' NCP1200 and NCP1200A split 16 cameras into 2 groups of 8, and they are the only
            ' cases with exactly 2 audio channels.
            Case "NCP1200"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 272
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 2
                m_CamerasPerGroup = 8
                m_FrameRateDefault = 3
                m_MaxAudioChannels = 2
                m_DisplayModelName = "VN1660A"
                Load = True
            Case "NCP1200A"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 275
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 2
                m_CamerasPerGroup = 8
                m_FrameRateDefault = 3
                m_MaxAudioChannels = 2
                m_DisplayModelName = "VN1660B"
                Load = True
            ' CAP2000 and NCP2000V4 have four single-camera groups, like USB_CAP_400, but with 4
            ' audio channels and a default rate of 10.
            Case "CAP2000"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 4
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 258
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 1
                m_FrameRateDefault = 10
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VN4120A"
                Load = True
            Case "NCP2000V4"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 4
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 1
                m_BoardNumber = 284
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 1
                m_FrameRateDefault = 10
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VN4120B"
                Load = True
            ' CAP3000, NCP3000, NCP3000V2 and NCP3000V4 share 16 cameras in 4 groups of 4, 16
            ' inputs, 4 outputs and 4 audio channels.
            Case "CAP3000"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 257
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VN16120A"
                Load = True
            Case "NCP3000"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 273
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VN16120B"
                Load = True
            Case "NCP3000V2"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 289
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VN16120C"
                Load = True
            Case "NCP3000V4"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 280
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VN16120D"
                Load = True
            ' NCP3100V2 and NCP3100V4 reach 32 cameras using 4 groups of 8, with a default rate of
            ' 3.
            Case "NCP3100V2"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 32
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 278
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 8
                m_FrameRateDefault = 3
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VN16120E"
                Load = True
            Case "NCP3100V4"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 32
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 279
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 8
                m_FrameRateDefault = 3
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VN32120A"
                Load = True
            ' NCP3200 and NCP3200V4 use 8 groups of 2 cameras, with 8 audio channels and a default
            ' rate of 10.
            Case "NCP3200"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 276
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 8
                m_CamerasPerGroup = 2
                m_FrameRateDefault = 10
                m_MaxAudioChannels = 8
                m_DisplayModelName = "VN16240A"
                Load = True
            Case "NCP3200V4"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 285
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 8
                m_CamerasPerGroup = 2
                m_FrameRateDefault = 10
                m_MaxAudioChannels = 8
                m_DisplayModelName = "VN16240B"
                Load = True
            ' The CAT3D_ID codes use board numbers 2 to 5, which overlap with VI cases (VI860 also
            ' uses 2, VI16120 also uses 3).
            Case "CAT3D_ID_MP404"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 2
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 16
                m_CamerasPerGroup = 1
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 16
                m_DisplayModelName = "VJ480"
                Load = True
            ' CAT3D_ID_CAP08 and CAT3D_ID_CAP04 both total 32 cameras but group them as 8 × 4 and
            ' 4 × 8, with default rates of 6 and 3 and audio counts of 16 and 8.
            Case "CAT3D_ID_CAP08"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 32
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 5
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 8
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 16
                m_DisplayModelName = "VJ240"
                Load = True
            Case "CAT3D_ID_CAP04"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 32
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 4
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 8
                m_FrameRateDefault = 3
                m_MaxAudioChannels = 8
                m_DisplayModelName = "VJ120"
                Load = True
            Case "CAT3D_ID_CAP02"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 3
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 2
                m_CamerasPerGroup = 8
                m_FrameRateDefault = 3
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VJ60"
                Load = True
            ' VI430 and VI860 set no digital lines and no audio, so MaxDigitalIn, MaxDigitalOut
            ' and AudioChannelsPerBoard all read 0 for them.
            Case "VI430"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 4
                m_MaxDigitalIn = 0
                m_MaxDigitalOut = 0
                m_BoardNumber = 12
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 1
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 4
                m_MaxAudioChannels = 0
                m_DisplayModelName = "VI430"
                Load = True
            Case "VI860"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 8
                m_MaxDigitalIn = 0
                m_MaxDigitalOut = 0
                m_BoardNumber = 2
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 2
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 7
                m_MaxAudioChannels = 0
                m_DisplayModelName = "VI860"
                Load = True
            ' VI1660, VI16120 and VI16240 keep 16 digital inputs and 4 outputs but still report 0
            ' audio channels.
            Case "VI1660"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 2
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 2
                m_CamerasPerGroup = 8
                m_FrameRateDefault = 3
                m_MaxAudioChannels = 0
                m_DisplayModelName = "VI1660"
                Load = True
            Case "VI16120"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 3
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 7
                m_MaxAudioChannels = 0
                m_DisplayModelName = "VI16120"
                Load = True
            Case "VI16240"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 7
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 8
                m_CamerasPerGroup = 2
                m_FrameRateDefault = 7
                m_MaxAudioChannels = 0
                m_DisplayModelName = "VI16240"
                Load = True
            ' ECP480 has the same camera and audio totals as MP480 (16 each) but leaves
            ' m_BoardCount at the reset value 1, so its per-board counts stay at 16 instead of 8.
            Case "ECP480"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 428
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 16
                m_CamerasPerGroup = 1
                m_FrameRateDefault = 15
                m_MaxAudioChannels = 16
                m_DisplayModelName = "VN480"
                ' Only the ECP and MP cases assign SupportDirectDraw. Other cases leave it
                ' False, as Load clears it before matching.
                m_SupportDirectDraw = True
                Load = True
            Case "ECP240"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 427
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 8
                m_CamerasPerGroup = 2
                m_FrameRateDefault = 7
                m_MaxAudioChannels = 16
                m_DisplayModelName = "VE240"
                m_SupportDirectDraw = True
                Load = True
            ' MP240 is the one MP case that keeps a single board, so CamerasPerBoard returns all 8
            ' cameras.
            Case "MP240"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 8
                m_MaxDigitalIn = 8
                m_MaxDigitalOut = 4
                m_BoardNumber = 423
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 8
                m_CamerasPerGroup = 1
                ' The MP cases tie the default rate to the per-group ceiling, so both read 30 when
                ' IsNTSC is True and 25 otherwise.
                m_FrameRateDefault = IIf(IsNTSC, 30, 25)
                m_MaxAudioChannels = 8
                m_DisplayModelName = "VNH240"
                m_SupportDirectDraw = True
                Load = True
            Case "MP480"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 16
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 4519
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 16
                m_CamerasPerGroup = 1
                m_FrameRateDefault = IIf(IsNTSC, 30, 25)
                m_MaxAudioChannels = 16
                m_DisplayModelName = "VNH480"
                m_SupportDirectDraw = True
                ' From MP480 onward, m_BoardCount rises with the camera total so that each board
                ' carries 8 cameras and 8 audio channels: 16 / 2 = 8.
                m_BoardCount = 2
                Load = True
            Case "MP720"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 24
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 4520
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 24
                m_CamerasPerGroup = 1
                m_FrameRateDefault = IIf(IsNTSC, 30, 25)
                m_MaxAudioChannels = 24
                m_DisplayModelName = "VNH720"
                m_SupportDirectDraw = True
                ' 24 cameras over 3 boards gives 8 per board.
                m_BoardCount = 3
                Load = True
            Case "MP960"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 32
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                ' MP960 uses the same BoardNumber as MP720 (4520) while every count differs, so
                ' BoardNumber alone cannot tell the two apart.
                m_BoardNumber = 4520
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 32
                m_CamerasPerGroup = 1
                m_FrameRateDefault = IIf(IsNTSC, 30, 25)
                m_MaxAudioChannels = 32
                m_DisplayModelName = "VNH960"
                m_SupportDirectDraw = True
                ' 32 cameras over 4 boards gives 8 per board.
                m_BoardCount = 4
                Load = True
            Case "MP2405"
                m_ModelNumber = ModelNumber
                ' MP2405 through MP2408 continue the pattern: cameras, groups and audio channels
                ' all equal 8 × m_BoardCount, for example 64 on 8 boards for MP2408.
                m_MaxCameras = 40
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 4521
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 40
                m_CamerasPerGroup = 1
                m_FrameRateDefault = IIf(IsNTSC, 30, 25)
                m_MaxAudioChannels = 40
                m_DisplayModelName = "VNH2405"
                m_SupportDirectDraw = True
                m_BoardCount = 5
                Load = True
            Case "MP2406"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 48
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 4522
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 48
                m_CamerasPerGroup = 1
                m_FrameRateDefault = IIf(IsNTSC, 30, 25)
                m_MaxAudioChannels = 48
                m_DisplayModelName = "VNH2406"
                m_SupportDirectDraw = True
                m_BoardCount = 6
                Load = True
            Case "MP2407"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 56
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 4523
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 56
                m_CamerasPerGroup = 1
                m_FrameRateDefault = IIf(IsNTSC, 30, 25)
                m_MaxAudioChannels = 56
                m_DisplayModelName = "VNH2407"
                m_SupportDirectDraw = True
                m_BoardCount = 7
                Load = True
            Case "MP2408"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 64
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 4524
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 64
                m_CamerasPerGroup = 1
                m_FrameRateDefault = IIf(IsNTSC, 30, 25)
                m_MaxAudioChannels = 64
                m_DisplayModelName = "VNH2408"
                m_SupportDirectDraw = True
                m_BoardCount = 8
                Load = True
            ' ECP120 is the only case that pairs 4 digital inputs with 4 outputs; the other
            ' 4-input cases have 1 output.
            Case "ECP120"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 4
                m_MaxDigitalIn = 4
                m_MaxDigitalOut = 4
                m_BoardNumber = 241
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 1
                m_FrameRateDefault = 15
                m_MaxAudioChannels = 4
                m_DisplayModelName = "VE120"
                m_SupportDirectDraw = True
                Load = True
            ' ECP240_32 and ECP120_8 set m_SupportDirectDraw to False explicitly, which matches
            ' the reset value, so these two ECP codes report no DirectDraw support.
            Case "ECP240_32"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 32
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 314
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 8
                m_CamerasPerGroup = 4
                m_FrameRateDefault = 6
                m_MaxAudioChannels = 16
                m_DisplayModelName = "VE240-32"
                m_SupportDirectDraw = False
                Load = True
            ' ECP120_8 has the largest BoardNumber in the table (6673), which still fits in the
            ' Short field's maximum of 32767.
            Case "ECP120_8"
                m_ModelNumber = ModelNumber
                m_MaxCameras = 8
                m_MaxDigitalIn = 16
                m_MaxDigitalOut = 4
                m_BoardNumber = 6673
                m_MaxFramesPerGroup = IIf(IsNTSC, 30, 25)
                m_NumOfGroups = 4
                m_CamerasPerGroup = 2
                m_FrameRateDefault = 10
                m_MaxAudioChannels = 0
                m_DisplayModelName = "VE120-8"
                m_SupportDirectDraw = False
                Load = True
            ' Any string that is not one of the labels above comes here, including Nothing,
            ' because it equals none of the non-empty labels.
            Case Else
                ' m_ex is assigned only here and is cleared at the start of each Load, so Ex
                ' keeps this exception only until a later Load on the same instance.
                m_ex = New Exception("Model Number not recognized")
        End Select
    End Function
#End Region
End Class
