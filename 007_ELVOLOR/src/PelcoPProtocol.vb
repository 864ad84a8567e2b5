''' <summary>
''' Builds eight-byte binary frames: byte 0 is 0xA0, byte 1 the address, bytes 2 and 3 command bits,
''' bytes 4 and 5 pan/tilt speed or preset data, byte 6 is 0xAF, and byte 7 is an XOR check. Each
''' builder allocates a zeroed array in m_Message and fills bytes 1 to 5, calling Command1 or
''' Command2 for motion. ReBuildChecksum then writes both framing bytes and the check. The same
''' array is returned as the single ArrayList item.
''' </summary>
Public Class PelcoPProtocol
    Implements IPTZProtocol

    Private m_Motion As Boolean
    Private m_Message As Byte()

    Private Const MIN_SPEED As Integer = &H0
    Private Const MAX_SPEED As Integer = 63
    ''' <summary>
    ''' Byte 5 carries the preset number, so 255 is the most a Byte holds; the builders do not check
    ''' against it.
    ''' </summary>
    Private Const MAX_PRESET As Integer = 255


    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET
    End Function

    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.doPTZOperation
        ' A 0-100 speed maps onto 0..63 with round-to-even: speed 50 gives 31.5, stored as 32.
        Dim PTZspeed As Integer = MIN_SPEED + (speed * MAX_SPEED / 100)
        m_Message = New Byte(7) {}
        Dim payload As New ArrayList

        m_Message(1) = address

        'Set Pan speed
        m_Message(4) = PTZspeed

        'Set Tilt speed
        m_Message(5) = PTZspeed

        ' Command1 and Command2 here do not clear each other's byte; the other byte stays zero
        ' only because m_Message was just allocated. An unlisted action leaves both zero.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ' Do a Down PTZ
                Command2(Down:=True)
            Case PTZActions.Pan_Tilt_DownLeft
                Command2(Down:=True, Left:=True)
            Case PTZActions.Pan_Tilt_DownRight
                Command2(Down:=True, Right:=True)
            ' Unlike PecoDProtocol, both focus directions are Command1 bits here: far is 1 and
            ' near is 2.
            Case PTZActions.Focus_Far
                Command1(FocusFar:=True)
            Case PTZActions.Focus_Near
                Command1(FocusNear:=True)
            Case PTZActions.Pan_Tilt_Left
                ' Do a Left PTZ
                Command2(Left:=True)
            Case PTZActions.Pan_Tilt_Right
                ' Do a Right PTZ
                Command2(Right:=True)
            Case PTZActions.Pan_Tilt_UpRight
                Command2(Up:=True, Right:=True)
            Case PTZActions.Shutter_Close
                Command1(IrisClose:=True)
            Case PTZActions.Shutter_Open
                Command1(IrisOpen:=True)
            Case PTZActions.Pan_Tilt_UpLeft
                ' Do a UpLeft PTZ
                Command2(Up:=True, Left:=True)
            Case PTZActions.Pan_Tilt_Up
                ' Do a Up PTZ
                Command2(Up:=True)
            Case PTZActions.Zoom_Wide
                'Button Zoom out press.. 
                Command2(ZoomWide:=True)
            Case PTZActions.Zoom_Tele
                'Button Zoom in press.. 
                Command2(ZoomTele:=True)
        End Select

        ' This call must come last because it also writes the 0xA0 and 0xAF markers, which the XOR
        ' covers.
        ReBuildChecksum()
        payload.Add(m_Message)
        Return payload
    End Function

    ''' <summary>
    ''' Even the stop frame needs ReBuildChecksum for its markers; at address 1 the check is 0xA0
    ''' xor 0x01 xor 0xAF = 0x0E.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.stopPTZOperation
        ' Prepare the message
        Dim payload As New ArrayList
        m_Message = New Byte(7) {}

        m_Message(1) = address
        ReBuildChecksum()

        payload.Add(m_Message)

        Return payload
    End Function

    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    ''' <summary>
    ''' XOR of bytes 0 through 6; the markers are written first because they are part of it.
    ''' </summary>
    Private Sub ReBuildChecksum()
        m_Message(0) = &HA0

        m_Message(6) = &HAF

        m_Message(7) = (m_Message(0) Xor _
                        m_Message(1) Xor _
                        m_Message(2) Xor _
                        m_Message(3) Xor _
                        m_Message(4) Xor _
                        m_Message(5) Xor _
                        m_Message(6))
    End Sub

    Public Sub Command1(Optional ByVal IrisClose As Boolean = False, Optional ByVal IrisOpen As Boolean = False, Optional ByVal FocusNear As Boolean = False, Optional ByVal FocusFar As Boolean = False)
        m_Message(2) = IIf(IrisClose, 8, 0) + IIf(IrisOpen, 4, 0) + IIf(FocusNear, 2, 0) + IIf(FocusFar, 1, 0)
    End Sub

    ''' <summary>
    ''' Bit 128 is never set here; the largest total is 127.
    ''' </summary>
    Public Sub Command2(Optional ByVal ZoomWide As Boolean = False, Optional ByVal ZoomTele As Boolean = False, Optional ByVal Down As Boolean = False, Optional ByVal Up As Boolean = False, Optional ByVal Left As Boolean = False, Optional ByVal Right As Boolean = False, Optional ByVal Always0 As Boolean = False)
        m_Message(3) = IIf(ZoomWide, 64, 0) + IIf(ZoomTele, 32, 0) + IIf(Down, 16, 0) + IIf(Up, 8, 0) + IIf(Left, 4, 0) + IIf(Right, 2, 0) + IIf(Always0, 1, 0)
    End Sub

    ''' <summary>
    ''' The preset builders differ only in byte 3: 5 clears, 7 recalls and 3 stores, with the number
    ''' in byte 5. A number above 255 fails the Byte conversion.
    ''' </summary>
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.ClearPreset
        Dim payload As New ArrayList
        m_Message = New Byte(7) {}

        m_Message(1) = address
        m_Message(2) = &H0
        m_Message(3) = &H5
        m_Message(4) = &H0
        m_Message(5) = iPresetNumber

        ReBuildChecksum()
        payload.Add(m_Message)

        Return payload
    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.GotoPreset
        Dim payload As New ArrayList
        m_Message = New Byte(7) {}

        m_Message(1) = address
        m_Message(2) = &H0
        m_Message(3) = &H7
        m_Message(4) = &H0
        m_Message(5) = iPresetNumber

        ReBuildChecksum()
        payload.Add(m_Message)

        Return payload
    End Function

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.SetPreset
        Dim payload As New ArrayList
        m_Message = New Byte(7) {}

        m_Message(1) = address
        m_Message(2) = &H0
        m_Message(3) = &H3
        m_Message(4) = &H0
        m_Message(5) = iPresetNumber

        ReBuildChecksum()
        payload.Add(m_Message)

        Return payload
    End Function

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property
End Class
