''' <summary>
''' Builds binary frames with a header in byte 0 (0x87 for motion, 0x86 for presets), a 14-bit
''' address split into two 7-bit halves in bytes 1 and 2, and the frame length (8 or 7) in byte 3.
''' Data bytes follow, and the last byte holds the sum of all the others modulo 128. The constructor
''' fixes the speed and preset ranges; doPTZOperation scales a 0-100 speed into each range and packs
''' the speed bits beside the command flags from Command1 and Command2. Each builder fills a new
''' m_Message, runs BuildCheckSum and returns that array as the single ArrayList item, except
''' ClearPreset, which returns an empty list.
''' </summary>
Public Class PhilipsProtocol
    Implements IPTZProtocol

    Private m_Motion As Boolean
    Private m_Message As Byte()

    Private MIN_PAN_SPEED As Integer
    Private MAX_PAN_SPEED As Integer

    Private MIN_TILT_SPEED As Integer
    Private MAX_TILT_SPEED As Integer

    Private MIN_ZOOM_SPEED As Integer
    Private MAX_ZOOM_SPEED As Integer

    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer

    ''' <summary>
    ''' The ranges are stored as given and used unchanged by doPTZOperation and MaxPresetNumber.
    ''' </summary>
    Public Sub New(ByVal MinPanSpeed As Integer, ByVal MaxPanSpeed As Integer, _
                   ByVal MinTiltSpeed As Integer, ByVal MaxTiltSpeed As Integer, _
                   ByVal MinZoomSpeed As Integer, ByVal MaxZoomSpeed As Integer, _
                   ByVal MinPresetID As Integer, ByVal MaxPresetID As Integer)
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
    ''' A caller gets no frame at all for clearing a preset with this protocol.
    ''' </summary>
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.ClearPreset
        Return New ArrayList()
    End Function
    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.doPTZOperation
        Dim PanSpeed As Integer
        Dim TiltSpeed As Integer
        Dim ZoomSpeed As Integer

        Dim payload As New ArrayList

        ' The / operator yields a Double that rounds to even on assignment: a pan range of 0..15
        ' at speed 50 gives 7.5, stored as 8.
        PanSpeed = MIN_PAN_SPEED + (speed * (MAX_PAN_SPEED - MIN_PAN_SPEED) / 100)
        TiltSpeed = MIN_TILT_SPEED + (speed * (MAX_TILT_SPEED - MIN_TILT_SPEED) / 100)
        ZoomSpeed = MIN_ZOOM_SPEED + (speed * (MAX_ZOOM_SPEED - MIN_ZOOM_SPEED) / 100)

        m_Message = New Byte(7) {}

        m_Message(0) = &H87
        ' Addresses are 1-based: address 200 becomes 199 = 0xC7, giving byte 1 = 1 and byte 2 =
        ' 71. Address 0 becomes -1, whose set bits make both bytes 127.
        m_Message(1) = HeighOrderAddress(address - 1)
        m_Message(2) = LowOrderAddress(address - 1)

        m_Message(3) = &H8 ' payload length

        'Camera/Lens Mode
        ' 0 = ?
        ' 0 = ?
        ' 0 = Zoom speed high bit
        ' 0 = Zoom speed high bit
        ' - = Zoom speed low bits
        ' - = Zoom speed low bits
        ' - = Zoom speed low bits
        ' - = Zoom speed low bits
        m_Message(4) = ((CheckBit(ZoomSpeed And &H4) * 64) + _
                        (CheckBit(ZoomSpeed And &H2) * 32) + _
                        (CheckBit(ZoomSpeed And &H1) * 16) + _
                        (TiltSpeed And &HF))

        ' Every case packs PanSpeed into byte 5 through Command1, even for zoom, focus and iris,
        ' and the action flag lands either in byte 5's low bits or in byte 6. An unlisted action
        ' leaves both bytes zero.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ' Do a Down PTZ
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, False, False, True, False, False)
            Case PTZActions.Pan_Tilt_DownLeft
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, False, False, True, True, False)
            Case PTZActions.Pan_Tilt_DownRight
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, False, False, True, False, True)
            ' Focus far is a Command1 flag and focus near a Command2 flag, so the two directions
            ' use different bytes.
            Case PTZActions.Focus_Far
                m_Message(5) = Command1(PanSpeed, False, False, True)
                m_Message(6) = Command2(False, False, False, False, False, False, False)
            Case PTZActions.Focus_Near
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(True, False, False, False, False, False, False)
            Case PTZActions.Pan_Tilt_Left
                ' Do a Left PTZ
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, False, False, False, True, False)
            Case PTZActions.Pan_Tilt_Right
                ' Do a Right PTZ
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, False, False, False, False, True)
            Case PTZActions.Pan_Tilt_UpRight
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, False, True, False, False, True)
            ' Command1's positional flags are IrisO then IrisC, so close sets the second and open
            ' sets the first.
            Case PTZActions.Shutter_Close
                m_Message(5) = Command1(PanSpeed, False, True, False)
                m_Message(6) = Command2(False, False, False, False, False, False, False)
            Case PTZActions.Shutter_Open
                m_Message(5) = Command1(PanSpeed, True, False, False)
                m_Message(6) = Command2(False, False, False, False, False, False, False)
            Case PTZActions.Pan_Tilt_UpLeft
                ' Do a UpLeft PTZ
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, False, True, False, True, False)
            Case PTZActions.Pan_Tilt_Up
                ' Do a Up PTZ
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, False, True, False, False, False)
            ' Zoom wide sets ZoomO (16), and zoom tele sets ZoomI (32).
            Case PTZActions.Zoom_Wide
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, False, True, False, False, False, False)
            Case PTZActions.Zoom_Tele
                m_Message(5) = Command1(PanSpeed)
                m_Message(6) = Command2(False, True, False, False, False, False, False)
        End Select

        ' Runs after all data bytes are set, since the check covers bytes 0 to 6.
        BuildCheckSum(m_Message)
        payload.Add(m_Message)
        Return payload
    End Function

    ''' <summary>
    ''' Moves bits 13..7 of the address to bits 6..0; bits above 13 are ignored.
    ''' </summary>
    Private Function HeighOrderAddress(ByVal address As Integer) As Byte
        Dim instr As Byte = &H0
        instr = instr + (CheckBit(address And &H2000) * 64)
        instr = instr + (CheckBit(address And &H1000) * 32)
        instr = instr + (CheckBit(address And &H800) * 16)
        instr = instr + (CheckBit(address And &H400) * 8)
        instr = instr + (CheckBit(address And &H200) * 4)
        instr = instr + (CheckBit(address And &H100) * 2)
        instr = instr + (CheckBit(address And &H80) * 1)
        Return instr
    End Function

    ''' <summary>
    ''' Keeps bits 6..0; together with HeighOrderAddress, values of address - 1 from 0 to 16383 are
    ''' represented exactly.
    ''' </summary>
    Private Function LowOrderAddress(ByVal address As Integer) As Byte
        Return address And &H7F
    End Function

    ''' <summary>
    ''' Pan speed bits 3..0 go to bits 6..3 and the flags to bits 2..0, so the result stays below
    ''' 128; pan speed 16 wraps to 0.
    ''' </summary>
    Private Function Command1(ByVal PanSpeed As Integer, _
                              Optional ByVal IrisO As Boolean = False, _
                              Optional ByVal IrisC As Boolean = False, _
                              Optional ByVal FocF As Boolean = False) As Byte
        Dim instr1 As Byte = &H0
        instr1 = instr1 + (CheckBit(PanSpeed And &H8) * 64)
        instr1 = instr1 + (CheckBit(PanSpeed And &H4) * 32)
        instr1 = instr1 + (CheckBit(PanSpeed And &H2) * 16)
        instr1 = instr1 + (CheckBit(PanSpeed And &H1) * 8)

        instr1 = instr1 + (IIf(IrisO, 1, 0) * 4)
        instr1 = instr1 + (IIf(IrisC, 1, 0) * 2)
        instr1 = instr1 + (IIf(FocF, 1, 0) * 1)

        Return instr1
    End Function

    ''' <summary>
    ''' One flag per bit from 64 down to 1, for a total of at most 127.
    ''' </summary>
    Private Function Command2(Optional ByVal FocN As Boolean = False, _
                              Optional ByVal ZoomI As Boolean = False, _
                              Optional ByVal ZoomO As Boolean = False, _
                              Optional ByVal TiltU As Boolean = False, _
                              Optional ByVal TiltD As Boolean = False, _
                              Optional ByVal PanL As Boolean = False, _
                              Optional ByVal PanR As Boolean = False) As Byte
        Dim instr2 As Byte = &H0

        instr2 = instr2 + (IIf(FocN, 1, 0) * 64)
        instr2 = instr2 + (IIf(ZoomI, 1, 0) * 32)
        instr2 = instr2 + (IIf(ZoomO, 1, 0) * 16)
        instr2 = instr2 + (IIf(TiltU, 1, 0) * 8)
        instr2 = instr2 + (IIf(TiltD, 1, 0) * 4)
        instr2 = instr2 + (IIf(PanL, 1, 0) * 2)
        instr2 = instr2 + (IIf(PanR, 1, 0) * 1)

        Return instr2
    End Function

    ''' <summary>
    ''' Byte 4 selects the preset operation (9 here, 8 in SetPreset), and iPresetNumber is sent as
    ''' given, not offset by MIN_PRESET_ID. At address 1 with preset 3 the sum is 134 + 7 + 9 + 3 =
    ''' 153, giving a check of 25.
    ''' </summary>
    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.GotoPreset
        Dim payload As New ArrayList

        m_Message = New Byte(6) {}

        m_Message(0) = &H86
        m_Message(1) = HeighOrderAddress(address - 1)
        m_Message(2) = LowOrderAddress(address - 1)
        m_Message(3) = &H7
        m_Message(4) = &H9
        m_Message(5) = iPresetNumber

        BuildCheckSum(m_Message)
        payload.Add(m_Message)
        Return payload
    End Function

    ''' <summary>
    ''' Returns a count of IDs rather than the top ID: a range of 1..64 gives 64.
    ''' </summary>
    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET_ID - MIN_PRESET_ID + 1
    End Function
    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property
    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.SetPreset
        Dim payload As New ArrayList

        m_Message = New Byte(6) {}

        m_Message(0) = &H86
        m_Message(1) = HeighOrderAddress(address - 1)
        m_Message(2) = LowOrderAddress(address - 1)
        m_Message(3) = &H7
        m_Message(4) = &H8
        m_Message(5) = iPresetNumber

        BuildCheckSum(m_Message)
        payload.Add(m_Message)

        Return payload
    End Function

    ''' <summary>
    ''' Byte 5 = 0x08 is what Command1 yields for pan speed 1 with no flags, and bytes 4 and 6 carry
    ''' no bits. At address 1 the check is (135 + 8 + 8) mod 128 = 23.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.stopPTZOperation
        Dim payload As New ArrayList

        m_Message = New Byte(7) {}

        m_Message(0) = &H87
        m_Message(1) = HeighOrderAddress(address - 1)
        m_Message(2) = LowOrderAddress(address - 1)
        m_Message(3) = &H8
        m_Message(4) = &H0
        m_Message(5) = &H8
        m_Message(6) = &H0

        BuildCheckSum(m_Message)
        payload.Add(m_Message)

        Return payload
    End Function


    ''' <summary>
    ''' Sums every byte but the last and stores the total modulo 128 there, so the check stays below
    ''' 128 even though the header is counted. Arrays shorter than two bytes are left untouched.
    ''' </summary>
    Private Sub BuildCheckSum(ByRef messages As Byte())
        Dim sum As Integer = 0
        If messages.Length < 2 Then
            Exit Sub
        End If
        For index As Integer = 0 To messages.Length - 2
            sum += messages(index)
        Next
        messages(messages.Length - 1) = sum Mod 128
    End Sub
    ''' <summary>
    ''' Every call passes a masked value, so a result of 1 means the tested bit was set.
    ''' </summary>
    Private Function CheckBit(ByVal x As Integer) As Integer
        Return IIf(x > 0, 1, 0)
    End Function

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property
End Class
