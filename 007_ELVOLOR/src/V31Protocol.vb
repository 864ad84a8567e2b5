''' <summary>
''' Builds the binary command frames for pan, tilt, zoom, focus, iris and preset requests, and
''' returns each request as an ArrayList of byte arrays. Every frame starts with &amp;H2 and the
''' address, carries a command byte at index 2, and ends with a checksum that BuildCheckSum computes
''' over all earlier bytes. Command1 and Command2 assemble the movement bytes as bit masks. Pan-tilt
''' actions also get a second frame carrying the scaled speeds. No mode state is kept, so each
''' result depends only on the arguments and the constructor limits.
''' </summary>
Public Class V31Protocol
    Implements IPTZProtocol

#Region "Private Properties"
    Dim m_Motion As Boolean
    ''' <summary>
    ''' Scratch buffer. Every method ReDims it before filling, which leaves previously returned
    ''' arrays untouched.
    ''' </summary>
    Dim m_Message() As Byte
    Private MIN_PAN_SPEED As Integer
    Private MAX_PAN_SPEED As Integer
    Private MIN_TILT_SPEED As Integer
    Private MAX_TILT_SPEED As Integer
    Private MIN_ZOOM_SPEED As Integer
    Private MAX_ZOOM_SPEED As Integer
    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer
#End Region
#Region "Public Functions"
    ''' <summary>
    ''' Stores the limits unchanged. The preset bounds feed only MaxPresetNumber.
    ''' </summary>
    Sub New(ByVal MinPanSpeed As Integer, ByVal MaxPanSpeed As Integer, ByVal MinTiltSpeed As Integer, ByVal MaxTiltSpeed As Integer, ByVal MinZoomSpeed As Integer, ByVal MaxZoomSpeed As Integer, ByVal MinPresetID As Integer, ByVal MaxPresetID As Integer)
        MIN_PAN_SPEED = MinPanSpeed
        MAX_PAN_SPEED = MaxPanSpeed
        MIN_TILT_SPEED = MinTiltSpeed
        MAX_TILT_SPEED = MaxTiltSpeed
        MIN_ZOOM_SPEED = MinZoomSpeed
        MAX_ZOOM_SPEED = MaxZoomSpeed
        MIN_PRESET_ID = MinPresetID
        MAX_PRESET_ID = MaxPresetID
    End Sub

    ''' <summary>
    ''' Five-byte frame with command &amp;H7. The checksum goes at index 4.
    ''' </summary>
    Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.ClearPreset
        Dim temp As New ArrayList
        ReDim m_Message(4)
        m_Message(0) = &H2
        m_Message(1) = address
        m_Message(2) = &H7
        ' The preset number is sent without any shift and must fit 0 to 255.
        m_Message(3) = iPresetNumber
        ' For address 1 and preset 3 the checksum is 2 + 1 + 7 + 3 = 13.
        BuildCheckSum(m_Message)
        temp.Add(m_Message)
        Return temp
    End Function

    Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.doPTZOperation
        Dim PanSpeed As Integer
        Dim TiltSpeed As Integer
        Dim temp As New ArrayList

        ' With MIN 0, MAX 63 and speed 50 this gives 31.5, which rounds to even as 32.
        PanSpeed = MIN_PAN_SPEED + (speed * (MAX_PAN_SPEED - MIN_PAN_SPEED) / 100)
        TiltSpeed = MIN_TILT_SPEED + (speed * (MAX_TILT_SPEED - MIN_TILT_SPEED) / 100)

        ' Seven-byte motion frame: command &H1, mask bytes at indexes 3 and 4, index 5 left at
        ' zero, checksum at 6.
        ReDim m_Message(6)
        m_Message(0) = &H2
        m_Message(1) = address
        m_Message(2) = &H1
        ' An action outside these cases leaves bytes 3 and 4 at zero, which is exactly the frame
        ' stopPTZOperation sends.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                m_Message(3) = Command1(TiltD:=True)
                m_Message(4) = &H0
            Case PTZActions.Pan_Tilt_DownLeft
                ' Diagonals set two bits: TiltD (8) plus PanL (2) gives 10.
                m_Message(3) = Command1(TiltD:=True, PanL:=True)
                m_Message(4) = &H0
            Case PTZActions.Pan_Tilt_DownRight
                m_Message(3) = Command1(TiltD:=True, PanR:=True)
                m_Message(4) = &H0
            Case PTZActions.Focus_Far
                m_Message(3) = Command1(FocF:=True)
                m_Message(4) = &H0
            Case PTZActions.Focus_Near
                m_Message(3) = Command1(FocN:=True)
                m_Message(4) = &H0
            Case PTZActions.Pan_Tilt_Left
                m_Message(3) = Command1(PanL:=True)
                m_Message(4) = &H0
            Case PTZActions.Pan_Tilt_Right
                m_Message(3) = Command1(PanR:=True)
                m_Message(4) = &H0
            Case PTZActions.Pan_Tilt_UpRight
                m_Message(3) = Command1(PanR:=True, TiltU:=True)
                m_Message(4) = &H0
            Case PTZActions.Shutter_Close
                m_Message(3) = &H0
                ' Iris actions use the second mask byte and leave the first at zero.
                m_Message(4) = Command2(IrisC:=True)
            Case PTZActions.Shutter_Open
                m_Message(3) = &H0
                m_Message(4) = Command2(IrisO:=True)
            Case PTZActions.Pan_Tilt_UpLeft
                m_Message(3) = Command1(TiltU:=True, PanL:=True)
                m_Message(4) = &H0
            Case PTZActions.Pan_Tilt_Up
                m_Message(3) = Command1(TiltU:=True)
                m_Message(4) = &H0
            Case PTZActions.Zoom_Wide
                m_Message(3) = Command1(ZoomO:=True)
                m_Message(4) = &H0
            Case PTZActions.Zoom_Tele
                m_Message(3) = Command1(ZoomI:=True)
                m_Message(4) = &H0
        End Select
        ' Pan_Tilt_Left at address 1 has bytes 2, 1, 1, 2, 0, 0, which sum to 6, so index 6
        ' becomes 6.
        BuildCheckSum(m_Message)
        temp.Add(m_Message)

        Select Case pAction
            ' Only pan-tilt actions add this second frame, command &HE, placed after the motion
            ' frame.
            Case PTZActions.Pan_Tilt_Up, PTZActions.Pan_Tilt_Down, PTZActions.Pan_Tilt_Left, PTZActions.Pan_Tilt_Right, PTZActions.Pan_Tilt_UpLeft, PTZActions.Pan_Tilt_UpRight, PTZActions.Pan_Tilt_DownLeft, PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(6)
                m_Message(0) = &H2
                m_Message(1) = address
                m_Message(2) = &HE
                ' Integer speeds go into Byte elements, so the configured ranges must keep them
                ' within 0 to 255.
                m_Message(3) = PanSpeed
                m_Message(4) = TiltSpeed
                BuildCheckSum(m_Message)
                temp.Add(m_Message)
        End Select

        Return temp
    End Function

    Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.GotoPreset
        Dim temp As New ArrayList
        ReDim m_Message(4)
        m_Message(0) = &H2
        m_Message(1) = address
        ' Same layout as ClearPreset, with &H2 to recall; SetPreset uses &H5.
        m_Message(2) = &H2
        m_Message(3) = iPresetNumber
        BuildCheckSum(m_Message)
        temp.Add(m_Message)
        Return temp
    End Function

    Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        ' Inclusive count: IDs 1 to 64 give 64.
        Return (MAX_PRESET_ID - MIN_PRESET_ID + 1)
    End Function


    Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property
    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.SetPreset
        Dim temp As New ArrayList
        ReDim m_Message(4)
        m_Message(0) = &H2
        m_Message(1) = address
        m_Message(2) = &H5
        m_Message(3) = iPresetNumber
        BuildCheckSum(m_Message)
        temp.Add(m_Message)
        Return temp
    End Function

    ''' <summary>
    ''' Every action gets the same stop frame, and speed and pAction are ignored. It is seven
    ''' bytes with the checksum in byte 6, the same length as the frame doPTZOperation sends.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.stopPTZOperation
        Dim temp As New ArrayList
        ReDim m_Message(6)
        m_Message(0) = &H2
        m_Message(1) = address
        m_Message(2) = &H1
        m_Message(3) = &H0
        m_Message(4) = &H0
        BuildCheckSum(m_Message)
        temp.Add(m_Message)
        Return temp
    End Function
#End Region

#Region "Private Functions"
    ''' <summary>
    ''' Writes the sum of all other elements, Mod 256, into the last element. Arrays shorter than
    ''' two are left unchanged. The Integer sum cannot overflow for these short frames.
    ''' </summary>
    Private Sub BuildCheckSum(ByRef messages() As Byte)
        Dim mySum As Integer = 0

        If (messages.Length < 2) Then
            Return
        End If

        For i As Integer = 0 To messages.Length - 2
            mySum = mySum + messages(i)
        Next

        messages(messages.Length - 1) = mySum Mod 256
    End Sub

    ''' <summary>
    ''' Packs eight flags into one byte, with weights from FocF at 128 down to PanR at 1. Set flags
    ''' add up: TiltU (4) plus PanR (1) gives 5, and no flags gives 0.
    ''' </summary>
    Private Function Command1(Optional ByVal FocF As Boolean = False, Optional ByVal FocN As Boolean = False, Optional ByVal ZoomI As Boolean = False, Optional ByVal ZoomO As Boolean = False, Optional ByVal TiltD As Boolean = False, Optional ByVal TiltU As Boolean = False, Optional ByVal PanL As Boolean = False, Optional ByVal PanR As Boolean = False) As Byte
        Dim temp As Byte = 0
        temp = temp + IIf(FocF = True, 1, 0) * (2 ^ 7)
        temp = temp + IIf(FocN = True, 1, 0) * (2 ^ 6)
        temp = temp + IIf(ZoomI = True, 1, 0) * (2 ^ 5)
        temp = temp + IIf(ZoomO = True, 1, 0) * (2 ^ 4)
        temp = temp + IIf(TiltD = True, 1, 0) * (2 ^ 3)
        temp = temp + IIf(TiltU = True, 1, 0) * (2 ^ 2)
        temp = temp + IIf(PanL = True, 1, 0) * (2 ^ 1)
        temp = temp + IIf(PanR = True, 1, 0) * (2 ^ 0)
        Return temp
    End Function

    ''' <summary>
    ''' Same packing for the iris: IrisC is 2 and IrisO is 1.
    ''' </summary>
    Private Function Command2(Optional ByVal IrisO As Boolean = False, Optional ByVal IrisC As Boolean = False) As Byte
        Dim temp As Byte = 0
        temp = temp + IIf(IrisC = True, 1, 0) * (2 ^ 1)
        temp = temp + IIf(IrisO = True, 1, 0) * (2 ^ 0)
        Return temp
    End Function

    ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            ' Frames are raw bytes, not text.
            Return False
        End Get
    End Property
#End Region
End Class
