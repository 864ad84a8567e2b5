''' <summary>
''' Builds seven-byte binary frames: byte 0 is 0xFF, byte 1 the camera address, bytes 2 and 3 two
''' command bit fields, bytes 4 and 5 pan/tilt speed or a preset number, and byte 6 a checksum.
''' doPTZOperation and the preset builders each put a fresh array in m_Message and fill it, with
''' motion bits set by Command1 or Command2. They then call ReBuildChecksum and return that same
''' array as the single ArrayList item. stopPTZOperation writes its checksum byte directly.
''' </summary>
Public Class PecoDProtocol
    Implements IPTZProtocol

    Private m_Motion As Boolean
    ''' <summary>
    ''' Frame under construction; Command1, Command2 and ReBuildChecksum write into it, so a builder
    ''' must allocate it first. The returned list holds this same array, which stays intact only
    ''' because the next builder allocates a new one.
    ''' </summary>
    Private m_Message As Byte()

    Private Const MIN_SPEED As Integer = &H0
    Private Const MAX_SPEED As Integer = 63
    Private Const MAX_PRESET As Integer = 20 '0-14 planeswear 0-20 defaults


    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET
    End Function

    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.doPTZOperation
        ' The / operator divides in floating point, and assignment to Integer rounds to even:
        ' speed 50 gives 31.5, stored as 32, and speed 100 gives 63. A value outside 0..255 fails
        ' when it is stored into the Byte array.
        Dim PTZspeed As Integer = MIN_SPEED + (speed * MAX_SPEED / 100)
        m_Message = New Byte(6) {}
        Dim payload As New ArrayList

        m_Message(0) = &HFF
        ' The Integer address is stored into a Byte, so only 0..255 converts; larger or negative
        ' values fail.
        m_Message(1) = address

        'Set Pan speed
        m_Message(4) = PTZspeed

        'Set Tilt speed
        m_Message(5) = PTZspeed

        ' Command2 clears byte 2 and Command1 clears byte 3 by default, so only one command byte
        ' carries bits. An unlisted action leaves both zero, giving a frame with speeds but no
        ' command.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ' Do a Down PTZ
                Command2(Down:=True)
            Case PTZActions.Pan_Tilt_DownLeft
                Command2(Down:=True, Left:=True)
            Case PTZActions.Pan_Tilt_DownRight
                Command2(Down:=True, Right:=True)
            ' Focus far is bit 128 of byte 3 (Command2), while focus near is bit 1 of byte 2
            ' (Command1).
            Case PTZActions.Focus_Far
                Command2(FocusFar:=True)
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

        ReBuildChecksum()
        payload.Add(m_Message)

        Return payload
    End Function

    ''' <summary>
    ''' With bytes 2 to 5 zero, the checksum of bytes 1 to 5 is just the address, so byte 6 is
    ''' written directly instead of calling ReBuildChecksum; address 5 gives 5.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.stopPTZOperation
        ' Prepare the message
        m_Message = New Byte(6) {}
        Dim payload As New ArrayList

        m_Message(0) = &HFF
        m_Message(1) = address
        m_Message(2) = &H0
        m_Message(3) = &H0
        m_Message(4) = &H0
        m_Message(5) = &H0
        m_Message(6) = address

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
    ''' Sums bytes 1 to 5 modulo 256 and leaves out the sync byte: GotoPreset at address 1 with
    ''' preset 3 gives 1+0+7+0+3 = 11.
    ''' </summary>
    Private Sub ReBuildChecksum()
        Dim checksum As Byte = ByteAdd(m_Message(1), m_Message(2))
        checksum = ByteAdd(checksum, m_Message(3))
        checksum = ByteAdd(checksum, m_Message(4))
        m_Message(6) = ByteAdd(checksum, m_Message(5))
    End Sub

    ''' <summary>
    ''' Adds as Integer so no Byte overflow occurs, then wraps: 200 + 100 = 300 becomes 44.
    ''' </summary>
    Private Function ByteAdd(ByVal byte1 As Byte, ByVal byte2 As Byte) As Byte
        Dim result As Integer
        result = CInt(byte1) + byte2
        Return result Mod 256
    End Function

    ''' <summary>
    ''' Flags map to bits 128, 16, 8, 4, 2 and 1 of byte 2, for a total of at most 159. Byte 3 is
    ''' cleared unless ResetCommand2 is False, so an earlier Command2 action does not linger.
    ''' </summary>
    Public Function Command1(Optional ByVal Sense As Boolean = False, Optional ByVal AutoScan As Boolean = False, Optional ByVal CameraOn As Boolean = False, Optional ByVal IrisClose As Boolean = False, Optional ByVal IrisOpen As Boolean = False, Optional ByVal FocusNear As Boolean = False, Optional ByVal ResetCommand2 As Boolean = True) As Byte
        m_Message(2) = IIf(Sense, 128, 0) + IIf(AutoScan, 16, 0) + IIf(CameraOn, 8, 0) + IIf(IrisClose, 4, 0) + IIf(IrisOpen, 2, 0) + IIf(FocusNear, 1, 0)

        If ResetCommand2 Then
            m_Message(3) = 0
        End If

        Return m_Message(2)
    End Function

    ''' <summary>
    ''' Same scheme for byte 3, using bits 128 down to 1 (total at most 255), and byte 2 is cleared
    ''' unless ResetCommand1 is False.
    ''' </summary>
    Public Function Command2(Optional ByVal FocusFar As Boolean = False, Optional ByVal ZoomWide As Boolean = False, Optional ByVal ZoomTele As Boolean = False, Optional ByVal Down As Boolean = False, Optional ByVal Up As Boolean = False, Optional ByVal Left As Boolean = False, Optional ByVal Right As Boolean = False, Optional ByVal Always0 As Boolean = False, Optional ByVal ResetCommand1 As Boolean = True) As Byte
        m_Message(3) = IIf(FocusFar, 128, 0) + IIf(ZoomWide, 64, 0) + IIf(ZoomTele, 32, 0) + IIf(Down, 16, 0) + IIf(Up, 8, 0) + IIf(Left, 4, 0) + IIf(Right, 2, 0) + IIf(Always0, 1, 0)

        If ResetCommand1 Then
            m_Message(2) = 0
        End If

        Return m_Message(3)
    End Function

    ''' <summary>
    ''' The preset builders differ only in byte 3: 5 here, 7 for GotoPreset, 3 for SetPreset. The
    ''' number goes in byte 5, so values above 255 fail the Byte conversion.
    ''' </summary>
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.ClearPreset
        Dim payload As New ArrayList
        m_Message = New Byte(6) {}

        m_Message(0) = 255 'SYNC
        m_Message(1) = address 'ADDRESS
        m_Message(2) = 0 'DATA 1
        m_Message(3) = 5 'DATA 2
        m_Message(4) = 0 'DATA 3
        m_Message(5) = iPresetNumber 'DATA 4
        'm_Message(6) - checksum

        ReBuildChecksum()
        payload.Add(m_Message)

        Return payload
    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.GotoPreset
        Dim payload As New ArrayList
        m_Message = New Byte(6) {}

        m_Message(0) = 255 'SYNC
        m_Message(1) = address 'ADDRESS
        m_Message(2) = 0 'DATA 1
        m_Message(3) = 7 'DATA 2
        m_Message(4) = 0 'DATA 3
        m_Message(5) = iPresetNumber 'DATA 4
        ReBuildChecksum()
        payload.Add(m_Message)

        Return payload
    End Function

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.SetPreset
        Dim payload As New ArrayList
        m_Message = New Byte(6) {}

        m_Message(0) = 255 'SYNC
        m_Message(1) = address 'ADDRESS
        m_Message(2) = 0 'DATA 1
        m_Message(3) = 3 'DATA 2
        m_Message(4) = 0 'DATA 3
        m_Message(5) = iPresetNumber 'DATA 4
        'm_Message(6) - checksum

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
