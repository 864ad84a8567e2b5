''' <summary>
''' Builds eleven-byte binary command frames for pan, tilt, zoom, focus and presets, and returns
''' each one alone in an ArrayList. Every builder reallocates m_Message and writes &amp;H55 at byte
''' 0, the address at byte 2 and &amp;HAA at byte 9. It then calls BuildCheckSum, which writes byte
''' 10 last, so any byte changed after that call leaves the checksum stale. Speeds and preset
''' numbers are mapped into byte ranges held in fields that one of the two constructors sets. ReDim
''' allocates a new array on each call, so later calls never change a frame already returned.
''' </summary>
Public Class DONGYANGProtocol
    Implements IPTZProtocol

    Private m_Motion As Boolean
    Private m_Message As Byte()

    'Pan Speed and Tilt Speed
    Private MIN_PAN_SPEED As Integer
    Private MAX_PAN_SPEED As Integer

    Private MIN_TILT_SPEED As Integer
    Private MAX_TILT_SPEED As Integer

    'Zoom Speed
    Private MIN_ZOOM_SPEED As Integer
    Private MAX_ZOOM_SPEED As Integer

    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer

    ''' <summary>
    ''' Takes the byte ranges the device accepts. doPTZOperation maps speed 0 to each minimum and
    ''' speed 100 to each maximum, and preset number 1 maps to MinPresetID.
    ''' </summary>
    Public Sub New(ByVal MinPanSpeed As Integer, ByVal MaxPanSpeed As Integer, ByVal MinTiltSpeed As Integer, ByVal MaxTiltSpeed As Integer, ByVal MinZoomSpeed As Integer, ByVal MaxZoomSpeed As Integer, ByVal MinPresetID As Integer, ByVal MaxPresetID As Integer)
        MIN_PAN_SPEED = MinPanSpeed
        MAX_PAN_SPEED = MaxPanSpeed

        MIN_TILT_SPEED = MinTiltSpeed
        MAX_TILT_SPEED = MaxTiltSpeed

        MIN_ZOOM_SPEED = MinZoomSpeed
        MAX_ZOOM_SPEED = MaxZoomSpeed

        MIN_PRESET_ID = MinPresetID
        MAX_PRESET_ID = MaxPresetID
    End Sub

    '========================================================= 07/10/2008 BUGS#7517 SetPreset Parameter
    Public Sub New()
        MIN_PAN_SPEED = 129
        MAX_PAN_SPEED = 191

        MIN_TILT_SPEED = 129
        MAX_TILT_SPEED = 191

        MIN_ZOOM_SPEED = 5
        MAX_ZOOM_SPEED = 13

        MIN_PRESET_ID = 128
        MAX_PRESET_ID = 191
    End Sub
    '18/12/2008 add intPresetNumber param --- BUGS#7527
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.ClearPreset
        Dim arrList As New ArrayList
        ReDim m_Message(10)
        'Header
        m_Message(0) = &H55
        'address
        m_Message(2) = CType(address, Byte)
        'Ctrl
        m_Message(4) = 5

        ' Preset 1 becomes MIN_PRESET_ID, so with the defaults preset 1 sends 128 and preset 64
        ' sends 191. Nothing here limits iPresetNumber to the range 1 to MaxPresetNumber.
        m_Message(7) = CType(MIN_PRESET_ID + iPresetNumber - 1, Byte)
        'Ender
        m_Message(9) = &HAA
        'Check Sum
        BuildCheckSum(m_Message)

        arrList.Add(m_Message)
        Return arrList
    End Function

    Public Function doPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.doPTZOperation
        Dim iPanSpeed As Integer
        Dim iTiltSpeed As Integer
        Dim iZoomSpeed As Integer
        Dim arrList As New ArrayList

        ' The division binds before the addition, and CType rounds half to even. With the
        ' defaults, speed 50 gives 129 + 3100/100 = 160, and speed 25 gives 129 + 15.5 = 144.5,
        ' which rounds to 144.
        iPanSpeed = CType(MIN_PAN_SPEED + CDbl(speed * (MAX_PAN_SPEED - MIN_PAN_SPEED)) / 100, Integer)
        iTiltSpeed = CType(MIN_TILT_SPEED + CDbl(speed * (MAX_TILT_SPEED - MIN_TILT_SPEED)) / 100, Integer)
        ' With the default zoom range, speed 50 gives 5 + 400/100 = 9.
        iZoomSpeed = CType(MIN_ZOOM_SPEED + CDbl(speed * (MAX_ZOOM_SPEED - MIN_ZOOM_SPEED)) / 100, Integer)

        'Init message 11
        ReDim m_Message(10)
        'Header
        m_Message(0) = &H55
        'None
        m_Message(1) = 0
        'address
        m_Message(2) = CType(address, Byte)
        'Ctrl
        m_Message(3) = 0
        'Move
        m_Message(4) = 0
        'Ender
        m_Message(9) = &HAA
        ' Byte 4 holds direction bits: up 8, down &H10, left 4 and right 2. A diagonal is the sum
        ' of its two bits, so down-left is &H14. Byte 5 gets the pan speed and byte 6 the tilt
        ' speed. An action that no Case matches leaves bytes 3 and 4 at zero, which gives the same
        ' frame as stopPTZOperation.
        Select Case pAction
            Case ELVOLOR.PTZActions.Pan_Tilt_Down
                m_Message(4) = &H10
                m_Message(6) = CType(iTiltSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_DownLeft
                m_Message(4) = &H14
                m_Message(5) = CType(iPanSpeed, Byte)
                m_Message(6) = CType(iTiltSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_DownRight
                m_Message(4) = &H12
                m_Message(5) = CType(iPanSpeed, Byte)
                m_Message(6) = CType(iTiltSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Focus_Far
                m_Message(3) = 1
                ' Appending a hex zero moves the zoom speed into the high nibble of byte 7, so
                ' speed 9 becomes "&H90", which is 144. The largest default value, &HD0 (208),
                ' still fits in a byte. Focus sets byte 3 and leaves byte 4 at zero.
                m_Message(7) = CType("&H" & Hex(iZoomSpeed) & "0", Integer)
                Exit Select
            Case ELVOLOR.PTZActions.Focus_Near
                m_Message(3) = 2
                m_Message(7) = CType("&H" & Hex(iZoomSpeed) & "0", Integer)
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Left
                m_Message(4) = 4
                m_Message(5) = CType(iPanSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Right
                m_Message(4) = 2
                m_Message(5) = CType(iPanSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_UpRight
                m_Message(4) = &HA
                m_Message(5) = CType(iPanSpeed, Byte)
                m_Message(6) = CType(iTiltSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Shutter_Close
                ' Shutter actions return an empty list, so nothing is sent for them.
                Return arrList
            Case ELVOLOR.PTZActions.Shutter_Open
                Return arrList
            Case ELVOLOR.PTZActions.Pan_Tilt_UpLeft
                m_Message(4) = &HC
                m_Message(5) = CType(iPanSpeed, Byte)
                m_Message(6) = CType(iTiltSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Up
                m_Message(4) = 8
                m_Message(6) = CType(iTiltSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Zoom_Wide
                m_Message(4) = &H40
                m_Message(7) = CType(iZoomSpeed, Byte)
                Exit Select
            Case ELVOLOR.PTZActions.Zoom_Tele
                m_Message(4) = &H20
                m_Message(7) = CType(iZoomSpeed, Byte)
                Exit Select
        End Select
        BuildCheckSum(m_Message)
        arrList.Add(m_Message)
        Return arrList
    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.GotoPreset
        Dim arrList As New ArrayList
        ReDim m_Message(10)
        'Header
        m_Message(0) = &H55
        'address
        m_Message(2) = CType(address, Byte)
        'Ctrl
        m_Message(4) = 7

        m_Message(7) = CType(MIN_PRESET_ID + iPresetNumber - 1, Byte)
        'Ender
        m_Message(9) = &HAA
        'Check Sum
        BuildCheckSum(m_Message)

        arrList.Add(m_Message)
        Return arrList
    End Function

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

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.SetPreset
        Dim arrList As New ArrayList
        ReDim m_Message(10)
        'Header
        m_Message(0) = &H55
        'address
        m_Message(2) = CType(address, Byte)
        'Ctrl
        m_Message(4) = 3

        m_Message(7) = CType(MIN_PRESET_ID + iPresetNumber - 1, Byte)
        'Ender
        m_Message(9) = &HAA
        'Check Sum
        BuildCheckSum(m_Message)

        arrList.Add(m_Message)
        Return arrList
    End Function

    ''' <summary>
    ''' Ignores pAction and speed and builds the same frame for every action, with all control, move
    ''' and speed bytes at zero.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.stopPTZOperation
        Dim arrList As New ArrayList
        'Init message 11
        ReDim m_Message(10)
        'Header
        m_Message(0) = &H55
        'address
        m_Message(2) = CType(address, Byte)
        'Ender
        m_Message(9) = &HAA
        'Check Sum
        BuildCheckSum(m_Message)
        arrList.Add(m_Message)

        Return arrList
    End Function

#Region "Private function"
    ' CheckSum: add all parameters from message(0) to n.
    Private Sub BuildCheckSum(ByRef messages As Byte())
        Dim checksum As Integer = 0
        ' Any other length returns without writing the last byte. Every builder in this class
        ' allocates eleven bytes.
        If (messages.Length <> 11) Then
            Return
        End If
        For i As Integer = 0 To messages.Length - 2
            checksum += messages(i)
        Next
        ' Ten bytes sum to at most 2550, which is below &H2020, so the result stays positive and
        ' only its low byte is kept. For a stop frame to address 1 the sum is &H55 + 1 + &HAA =
        ' &H100, and &H2020 - &H100 = &H1F20, so byte 10 is &H20.
        checksum = &H2020 + &H0000 - checksum
        messages(messages.Length - 1) = CType(checksum And &HFF, Byte)
    End Sub

    ''' <summary>
    ''' False matches the Byte-array frames. KalatelProtocol builds strings and returns True.
    ''' </summary>
    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property

#End Region


End Class
