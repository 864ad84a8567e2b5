''' <summary>
''' Builds the raw byte messages that drive pan/tilt/zoom camera heads, in three wire formats behind
''' IPTZProtocol. In each builder method, the class's m_Message field is reallocated, the address
''' and command bytes are filled in, and the class's checksum routine finishes the message. The
''' array then goes into the ArrayList that is returned. Pro9600IRProtocol sends nine bytes with a
''' two-nibble checksum and handles only movement and zoom. SamsungProtocol sends nine bytes with a
''' 0xA0 header, a speed and presets. SensormaticProtocol sends three-byte messages with separate
''' stop codes per axis and presets 1 to 7. The checksum step must run after every payload byte is
''' set, because it reads them all.
''' </summary>
Public Class Pro9600IRProtocol
    Implements IPTZProtocol

    Private m_Motion As Boolean

    ''' <summary>
    ''' Holds nine bytes (indices 0 to 8) after doPTZOperation. stopPTZOperation edits this same
    ''' array after it has been added to the returned list, so the list carries the edited bytes.
    ''' </summary>
    Private m_Message() As Byte

    ''' <summary>
    ''' Fixes the frame bytes 0 and 6 and normalises byte 5, then writes a two-byte checksum. For
    ''' Pan_Tilt_Up at address 1, the bytes F3,53,54,55,01,30,F1 sum to 785. That is 785 mod 256 =
    ''' 0x11, and XOR 0xFF gives 0xEE, so bytes 7 and 8 both become 0x3E.
    ''' </summary>
    Private Sub ReBuildChecksum()
        m_Message(0) = &HF3
        ' Byte 5 is never set by the shown builders, so it is always 0 here and becomes 0x30.
        ' Values 1 to 0x1F are shifted up by 0x30, and anything larger is kept.
        If (m_Message(5) = 0) Then
            m_Message(5) = &H30
        Else
            m_Message(5) = IIf(m_Message(5) <= &H1F, m_Message(5) + &H30, m_Message(5))

        End If

        m_Message(6) = &HF1
        ' The CInt on the first term makes the sum Integer arithmetic, so it cannot overflow Byte
        ' before Mod 256 trims it. XOR 0xFF then gives the ones' complement of the low byte.
        Dim checksum As Byte = ((CInt(m_Message(0)) + m_Message(1) + m_Message(2) + m_Message(3) + m_Message(4) + m_Message(5) + m_Message(6)) Mod (16 * 16)) Xor &HFF
        ' Splits the checksum into its high and low nibbles and ORs each with 0x30, so every
        ' checksum byte falls in the range 0x30 to 0x3F.
        m_Message(7) = (checksum \ 16) Or &H30
        m_Message(8) = (checksum Mod 16) Or &H30
    End Sub

    ''' <summary>
    ''' Returns Nothing rather than an empty list, as GotoPreset and SetPreset do, so callers must
    ''' test for Nothing before iterating.
    ''' </summary>
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.ClearPreset
        Return Nothing
    End Function

    Public Function doPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.doPTZOperation
        ' ReDim allocates a fresh zeroed array each call, so lists returned earlier keep their own
        ' bytes.
        ReDim m_Message(8)
        Dim messages As New ArrayList
        'set fixed values
        m_Message(1) = &H53
        ' The address is narrowed to a Byte here, so it must be 0 to 255 or the assignment throws
        ' OverflowException.
        m_Message(4) = address

        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                m_Message(2) = &H54
                m_Message(3) = &H44
            ' Cases with no statements leave bytes 2 and 3 at zero, and a checksummed message is
            ' still built and returned for them. Visual Basic Select does not fall through to the
            ' next Case.
            Case PTZActions.Pan_Tilt_DownLeft
            Case PTZActions.Pan_Tilt_DownRight
            Case PTZActions.Focus_Far
            Case PTZActions.Focus_Near
            Case PTZActions.Pan_Tilt_Left
                m_Message(2) = &H50
                m_Message(3) = &H4C
            Case PTZActions.Pan_Tilt_Right
                m_Message(2) = &H50
                m_Message(3) = &H42
            Case PTZActions.Pan_Tilt_UpRight
            Case PTZActions.Shutter_Close
            Case PTZActions.Shutter_Open
            Case PTZActions.Pan_Tilt_UpLeft
            Case PTZActions.Pan_Tilt_Up
                m_Message(2) = &H54
                m_Message(3) = &H55
            Case PTZActions.Zoom_Wide
                m_Message(2) = &H5A
                m_Message(3) = &H49
            Case PTZActions.Zoom_Tele
                m_Message(2) = &H5A
                m_Message(3) = &H4F
        End Select

        ' Must run after bytes 1 to 4 are set, because the checksum covers them.
        ReBuildChecksum()

        messages.Add(m_Message)

        Return messages
    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.GotoPreset
        Return Nothing
    End Function

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Assigns no value, so it returns 0, the Integer default.
    ''' </summary>
    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber

    End Function

    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.SetPreset
        Return Nothing
    End Function

    Public Function stopPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.stopPTZOperation
        ' The start message for pAction and address, built afresh, with byte 1 turned into stop.
        Dim messages As ArrayList = doPTZOperation(pAction, address, speed)
        ' 0x45 replaces the start code 0x53 in the array already held by the list. The checksum
        ' must be recomputed because byte 1 is part of its sum.
        m_Message(1) = &H45
        ReBuildChecksum()
        Return messages
    End Function
End Class

'Standard Vendor Protocol
Public Class SamsungProtocol
    Implements IPTZProtocol


    Private m_Motion As Boolean
    Private m_Message() As Byte

    Const MIN_SPEED = 0
    ''' <summary>
    ''' Doubles as the zoom-wide bit value 0x40 in Byte4.
    ''' </summary>
    Const MAX_SPEED = &H40
    ''' <summary>
    ''' Reported through MaxPresetNumber only. The preset builders do not check against it.
    ''' </summary>
    Const MAX_PRESET = &H7F

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET
    End Function

    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.doPTZOperation
        'scale speed from 0-100 --> 0-64
        Dim nSpeed As Integer
        ' The / operator yields a Double, which is rounded to Integer on assignment. For example,
        ' speed 50 gives 32, speed 100 gives 64 (0x40), and speed 30 gives 19.2, which becomes 19.
        nSpeed = MIN_SPEED + speed * MAX_SPEED / 100

        ReDim m_Message(8)
        Dim messages As New ArrayList

        ' Layout: byte 0 is the header 0xA0, byte 1 is 1, byte 2 is the address, byte 3 is 1 for
        ' motion commands, byte 4 holds the lens bits, byte 5 holds the pan/tilt bits, bytes 6 and
        ' 7 hold the speed, and byte 8 is the checksum.
        m_Message(0) = &HA0
        m_Message(1) = &H1
        m_Message(2) = address
        m_Message(3) = &H1
        m_Message(6) = nSpeed
        m_Message(7) = nSpeed
        m_Message(8) = &HFF
        ' Pan/tilt actions set only byte 5 and lens actions set only byte 4. The other byte stays
        ' 0, and any action not listed leaves both at 0.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                m_Message(5) = Byte5(True, False, False, False)
            Case PTZActions.Pan_Tilt_DownLeft
                m_Message(5) = Byte5(True, False, True, False)
            Case PTZActions.Pan_Tilt_DownRight
                m_Message(5) = Byte5(True, False, False, True)
            Case PTZActions.Focus_Far
                m_Message(4) = Byte4(False, False, False, True, False, False)
            Case PTZActions.Focus_Near
                m_Message(4) = Byte4(False, False, True, False, False, False)
            Case PTZActions.Pan_Tilt_Left
                m_Message(5) = Byte5(False, False, True, False)
            Case PTZActions.Pan_Tilt_Right
                m_Message(5) = Byte5(False, False, False, True)
            Case PTZActions.Pan_Tilt_UpRight
                m_Message(5) = Byte5(False, True, False, True)
            Case PTZActions.Shutter_Close
                m_Message(4) = Byte4(True, False, False, False, False, False)
            Case PTZActions.Shutter_Open
                m_Message(4) = Byte4(False, True, False, False, False, False)
            Case PTZActions.Pan_Tilt_UpLeft
                m_Message(5) = Byte5(False, True, True, False)
            Case PTZActions.Pan_Tilt_Up
                m_Message(5) = Byte5(False, True, False, False)
            Case PTZActions.Zoom_Wide
                m_Message(4) = Byte4(False, False, False, False, True, False)
            Case PTZActions.Zoom_Tele
                m_Message(4) = Byte4(False, False, False, False, False, True)
        End Select

        'Checksum should be done last
        ReBuildChecksum()
        messages.Add(m_Message)
        Dim m_Message2(8) As Byte
        m_Message2(0) = &HA0
        m_Message2(1) = &H1
        m_Message2(2) = address
        m_Message2(3) = &H1
        m_Message2(6) = nSpeed
        m_Message2(7) = nSpeed
        m_Message2(8) = &HFF
        messages.Add(m_Message)
        Return messages
    End Function

    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.stopPTZOperation
        Dim messages As New ArrayList

        ' Bytes 4 to 7 stay zero, meaning no motion bits and zero speed, so one stop message
        ' serves every action. pAction and speed are not read.
        ReDim m_Message(8)

        m_Message(0) = &HA0
        m_Message(1) = &H1
        m_Message(2) = address
        m_Message(3) = &H1

        'Checksum should be done last
        ReBuildChecksum()
        messages.Add(m_Message)
        Return messages

    End Function

    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    Private Sub ReBuildChecksum()

        m_Message(0) = &HA0
        Dim checksum As Integer
        ' Bytes 0 and 8 are left out. Because of CInt the sum is an Integer, at most 7 × 255.
        checksum = CInt(m_Message(1)) + m_Message(2) + m_Message(3) + m_Message(4) + m_Message(5) + m_Message(6) + m_Message(7)
        ' Subtracting from 0xFFFF makes the low byte equal 0xFF minus the sum's low byte.
        checksum = &HFFFF - checksum
        ' Keeps only the last two hex digits. For the stop message at address 1, the sum is 1+1+1
        ' = 3, 0xFFFF - 3 = 0xFFFC, and byte 8 becomes 0xFC.
        m_Message(8) = CInt("&H" & Right("00" & Hex(checksum), 2))
    End Sub

    '(0x40 alternate) 1 0 1 0 0 0 0 0
    Function Byte4(Optional ByVal IrisClose As Boolean = False, _
                   Optional ByVal IrisOpen As Boolean = False, _
                   Optional ByVal FocusNear As Boolean = False, _
                   Optional ByVal FocusFar As Boolean = False, _
                   Optional ByVal ZoomWide As Boolean = False, _
                   Optional ByVal ZoomTele As Boolean = False) As Byte
        ' Bit values are: zoom wide 0x40, zoom tele 0x20, iris close 0x10, iris open 0x08, focus
        ' near 0x02, focus far 0x01. Each call from doPTZOperation sets one flag, so one bit is
        ' set. Shutter_Close, for instance, yields 0x10.
        Byte4 = IIf(ZoomWide, MAX_SPEED, 0) + _
                IIf(ZoomTele, &H20, 0) + _
                IIf(IrisClose, &H10, 0) + _
                IIf(IrisOpen, &H8, 0) + _
                IIf(FocusNear, &H2, 0) + _
                IIf(FocusFar, &H1, 0)

    End Function
    'B5 bits 
    ' 1 0 1 1 0 0 0 1
    '*B0 = Pan Left
    '*B1 = Pan Right
    '*B2 = Tilt Up
    '*B3 = Tilt Down
    '*B4 = LED OFF
    '*B5 = LED ON
    '*B6 = FORWARD
    '*B7 = REVERSE
    '*B8 - B15 = P/T/Focus/ Zoom Speed
    Function Byte5(Optional ByVal Down As Boolean = False, Optional ByVal Up As Boolean = False, Optional ByVal Left As Boolean = False, Optional ByVal Right As Boolean = False) As Byte
        ' Bit values are: down 0x08, up 0x04, right 0x02, left 0x01. Diagonals add two bits, so
        ' Pan_Tilt_DownLeft yields 0x08 + 0x01 = 0x09.
        Byte5 = IIf(Down, &H8, 0) + _
            IIf(Up, &H4, 0) + _
            IIf(Right, &H2, 0) + _
            IIf(Left, &H1, 0)

    End Function

    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.ClearPreset
        Dim messages As New ArrayList

        ReDim m_Message(8)

        m_Message(0) = &HA0
        m_Message(1) = &H1
        m_Message(2) = address
        ' Byte 3 is 3 for preset commands and 1 for motion commands. Byte 4 then carries the
        ' preset opcode, here 0x51 for clear.
        m_Message(3) = &H3
        m_Message(4) = &H51
        ' The preset number is narrowed to a Byte, so values outside 0 to 255 throw
        ' OverflowException.
        m_Message(5) = iPresetNumber
        m_Message(6) = &HFF
        m_Message(7) = &HFF

        'Checksum should be done last
        ReBuildChecksum()
        messages.Add(m_Message)
        Return messages
    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.GotoPreset
        Dim messages As New ArrayList

        ReDim m_Message(8)

        m_Message(0) = &HA0
        m_Message(1) = &H1
        m_Message(2) = address
        m_Message(3) = &H3
        ' 0x19 is the opcode for moving to a stored preset.
        m_Message(4) = &H19 '986-1352006-01-W.pdf
        m_Message(5) = iPresetNumber
        m_Message(6) = &HFF
        m_Message(7) = &HFF

        'Checksum should be done last
        ReBuildChecksum()
        messages.Add(m_Message)
        Return messages
    End Function

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.SetPreset
        Dim messages As New ArrayList

        ReDim m_Message(8)

        m_Message(0) = &HA0
        m_Message(1) = &H1
        m_Message(2) = address
        m_Message(3) = &H3
        ' 0x50 is the opcode for storing a preset. For address 1 and preset 1, bytes 1 to 7 sum to
        ' 1+1+3+80+1+255+255 = 596. Then 0xFFFF - 596 = 0xFDAB, so the checksum byte is 0xAB.
        m_Message(4) = &H50
        m_Message(5) = iPresetNumber
        m_Message(6) = &HFF
        m_Message(7) = &HFF

        'Checksum should be done last
        ReBuildChecksum()
        messages.Add(m_Message)
        Return messages
    End Function

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property
End Class

'Standard Vendor Protocol
Public Class SensormaticProtocol
    Implements IPTZProtocol


    Private m_Motion As Boolean
    Private m_Message() As Byte

    ''' <summary>
    ''' Set only by the constructor and read only by MaxPresetNumber. The preset builders accept 1
    ''' to 7 regardless of this range.
    ''' </summary>
    Dim MIN_PRESET_ID As Integer
    Dim MAX_PRESET_ID As Integer

    Public Sub New(ByVal MinPresetID As Integer, ByVal MaxPresetID As Integer)
        MIN_PRESET_ID = MinPresetID
        MAX_PRESET_ID = MaxPresetID
    End Sub

    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.ClearPreset
        Return New ArrayList()
    End Function

    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.doPTZOperation
        Dim messages As New ArrayList

        ' Every handled action yields one three-byte message: address, command code, checksum.
        ' Diagonal actions have empty Case bodies and drop out to the final return with an empty
        ' list.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ' Index 2 is the checksum slot that BuildCheckSum fills.
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H85 '133
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Pan_Tilt_DownLeft
            Case PTZActions.Pan_Tilt_DownRight
            Case PTZActions.Focus_Far
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H88 '136
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Focus_Near
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H87 '135
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Pan_Tilt_Left
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H81 '129
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Pan_Tilt_Right
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H82 '130
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Pan_Tilt_UpRight
            Case PTZActions.Shutter_Close
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H91 '145
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Shutter_Open
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H90 '144 
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Pan_Tilt_UpLeft
            Case PTZActions.Pan_Tilt_Up
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H84 '132
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Zoom_Wide
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H8B '139
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Zoom_Tele
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H8A '138
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages

        End Select



        ' Reached for the diagonal actions and for any action value not listed, returning an empty
        ' list.
        Return messages
    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.GotoPreset
        Dim messages As New ArrayList
        ReDim m_Message(2)
        m_Message(0) = address
        Select Case iPresetNumber
            Case 1, 2, 3, 4
                ' Presets 1 to 4 map to consecutive codes 0xB4 to 0xB7.
                m_Message(1) = &HB4 + (iPresetNumber - 1) '180 = 0xB4 Preset 1  +  (iPresetNumber - 1)
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case 5, 6, 7
                ' Presets 5 to 7 map to 0xBC to 0xBE, so preset 6 sends 0xBD.
                m_Message(1) = &HBC + (iPresetNumber - 5) '188 = 0xBC Preset 5  + (iPresetNumber - 5)
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
        End Select
        ' Any other preset number returns an empty list and sends nothing.
        Return messages
    End Function

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        ' Counts the inclusive range, so a constructor range of 1 to 7 gives 7.
        Return (MAX_PRESET_ID - MIN_PRESET_ID) + 1
    End Function

    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.SetPreset
        Dim messages As New ArrayList
        ReDim m_Message(2)
        m_Message(0) = address
        Select Case iPresetNumber
            Case 1, 2, 3, 4
                ' Presets 1 to 4 map to 0x8A to 0x8D, and presets 5 to 7 map to 0xB9 to 0xBB.
                m_Message(1) = &H8A + (iPresetNumber - 1) '138 = 0x8A Set 1  +  (iPresetNumber - 1)
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case 5, 6, 7
                m_Message(1) = &HB9 + (iPresetNumber - 5) '185 = 0xB9 Set 5  +  (iPresetNumber - 5)
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
        End Select
        Return messages
    End Function

    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.stopPTZOperation
        Dim messages As New ArrayList

        Select Case pAction
            ' Diagonal stops produce no message, matching doPTZOperation, which builds none for
            ' diagonals.
            Case PTZActions.Pan_Tilt_UpLeft, PTZActions.Pan_Tilt_UpRight, PTZActions.Pan_Tilt_DownLeft, PTZActions.Pan_Tilt_DownRight
            ' Stop codes are per axis, not per direction. Both pan directions stop with 0x83 and
            ' both tilt directions with 0x86.
            Case PTZActions.Pan_Tilt_Left, PTZActions.Pan_Tilt_Right
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H83 '131
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Pan_Tilt_Up, PTZActions.Pan_Tilt_Down
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H86 '134
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Focus_Far, PTZActions.Focus_Near
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H89 '137
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Shutter_Open, PTZActions.Shutter_Close
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H92 '146
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
            Case PTZActions.Zoom_Tele, PTZActions.Zoom_Wide
                ReDim m_Message(2)
                m_Message(0) = address
                m_Message(1) = &H8C '140
                BuildCheckSum(m_Message)
                messages.Add(m_Message)
                Return messages
        End Select
        Return messages
    End Function

    ''' <summary>
    ''' Writes into the last byte the value that makes all bytes sum to 0 mod 256. An array shorter
    ''' than two bytes is left untouched.
    ''' </summary>
    Private Sub BuildCheckSum(ByRef messages() As Byte)

        Dim i As Integer
        Dim checksum As Integer

        checksum = 0
        If messages.Length < 2 Then Exit Sub

        For i = 0 To messages.Length - 2
            checksum = checksum + messages(i)
        Next
        ' The result is negative once the sum exceeds 256. For address 1 and Pan_Tilt_Up (0x84),
        ' 256 - 133 = 123 (0x7B). For address 200 and 0x85, 256 - 333 = -77.
        checksum = 256 - checksum
        ' Masking with 0xFF turns a negative result into its two's-complement byte, so -77 becomes
        ' 179. The three bytes 200+133+179 then sum to 512, which is 0 mod 256.
        messages(messages.Length - 1) = checksum And &HFF

    End Sub

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property
End Class
