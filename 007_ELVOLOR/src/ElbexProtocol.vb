''' <summary>
''' Builds short binary frames that start with the two bytes written by getPreValue and carry a
''' command in bytes 2 and 3, with no checksum. doPTZOperation can return several frames in order: a
''' tilt speed frame, then a pan speed frame, then the motion frame. A speed frame is added only
''' when that speed differs from the last one this instance sent. m_LastPanSpeed and m_LastTiltSpeed
''' hold that state for the whole instance, not for each address. Every frame queued is a separate
''' array, because m_Message is reallocated after each speed frame.
''' </summary>
Public Class ElbexProtocol
    Implements IPTZProtocol

    Private m_Motion As Boolean
    Private m_Message As Byte()

    Private m_LastPanSpeed As Integer
    Private m_LastTiltSpeed As Integer
    'Pan Speed and Tilt Speed
    Private MIN_PAN_SPEED As Integer
    Private MAX_PAN_SPEED As Integer

    Private MIN_TILT_SPEED As Integer
    Private MAX_TILT_SPEED As Integer

    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer

    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.ClearPreset
        ' This frame is six bytes, unlike the five-byte frames elsewhere. Neither address nor
        ' iPresetNumber goes into it, so every call returns the same bytes.
        ReDim m_Message(5)
        Dim arrList As New ArrayList
        getPreValue()
        m_Message(2) = &HF0
        m_Message(3) = &H40
        m_Message(4) = &HFE
        m_Message(5) = &H40
        arrList.Add(m_Message)
        Return arrList
    End Function

    Public Function doPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.doPTZOperation
        'Only use pan, tilt speed
        ReDim m_Message(4)
        Dim iPanSpeed As Integer
        Dim iTiltSpeed As Integer
        Dim arrList As New ArrayList
        ' Pan maps into 1 to 8 and tilt into 17 to 24. Speed 50 gives 1 + 3.5 = 4.5 and 17 + 3.5 =
        ' 20.5, which CType rounds half to even to 4 and 20. Byte 4 is never written and goes out
        ' as zero.
        iPanSpeed = CType(MIN_PAN_SPEED + CDbl(speed * (MAX_PAN_SPEED - MIN_PAN_SPEED)) / 100, Integer)
        iTiltSpeed = CType(MIN_TILT_SPEED + CDbl(speed * (MAX_TILT_SPEED - MIN_TILT_SPEED)) / 100, Integer)
        ' Must follow the ReDim, because the new array starts at all zeros.
        getPreValue()

        Select Case pAction
            Case ELVOLOR.PTZActions.Pan_Tilt_Down
                ' Speed frames are queued before the motion bytes are written. Each speed routine
                ' fills bytes 2 and 3 of the current m_Message and then replaces the array, so the
                ' motion command lands in a fresh frame.
                GetNewTiltSpeed(iTiltSpeed, arrList)
                m_Message(2) = 0
                m_Message(3) = 36
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_DownLeft
                ' A diagonal sets both direction bits of its moves: down 4 and left 16 here.
                GetNewTiltSpeed(iTiltSpeed, arrList)
                GetNewPanSpeed(iPanSpeed, arrList)
                m_Message(2) = 0
                m_Message(3) = 52
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_DownRight
                GetNewTiltSpeed(iTiltSpeed, arrList)
                GetNewPanSpeed(iPanSpeed, arrList)
                m_Message(2) = 0
                m_Message(3) = 44
                Exit Select
            ' Focus, shutter and zoom-wide frames put a value in byte 2 with 32 in byte 3 and
            ' queue no speed frame.
            Case ELVOLOR.PTZActions.Focus_Far
                m_Message(2) = 32
                m_Message(3) = 32
                Exit Select
            Case ELVOLOR.PTZActions.Focus_Near
                m_Message(2) = 64
                m_Message(3) = 32
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Left
                GetNewPanSpeed(iPanSpeed, arrList)
                m_Message(2) = 0
                m_Message(3) = 48
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Right
                GetNewPanSpeed(iPanSpeed, arrList)
                m_Message(2) = 0
                m_Message(3) = 40
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_UpRight
                GetNewTiltSpeed(iTiltSpeed, arrList)
                GetNewPanSpeed(iPanSpeed, arrList)
                m_Message(2) = 0
                m_Message(3) = 42
                Exit Select
            Case ELVOLOR.PTZActions.Shutter_Close
                m_Message(2) = 16
                m_Message(3) = 32
                Exit Select
            Case ELVOLOR.PTZActions.Shutter_Open
                m_Message(2) = 8
                m_Message(3) = 32
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_UpLeft
                GetNewTiltSpeed(iTiltSpeed, arrList)
                GetNewPanSpeed(iPanSpeed, arrList)
                m_Message(2) = 0
                m_Message(3) = 50
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Up
                GetNewTiltSpeed(iTiltSpeed, arrList)
                m_Message(2) = 0
                m_Message(3) = 34
                Exit Select
            Case ELVOLOR.PTZActions.Zoom_Wide
                m_Message(2) = 128
                m_Message(3) = 32
                Exit Select
            Case ELVOLOR.PTZActions.Zoom_Tele
                m_Message(2) = 0
                m_Message(3) = 48
                Exit Select
        End Select
        arrList.Add(m_Message)
        Return arrList
    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.GotoPreset
        'No Implemt
        Return Nothing
    End Function

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' With the constructor's preset codes, 191 - 128 + 1 = 64.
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

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.SetPreset
        Dim arrList As New ArrayList
        ' The address does not go into this frame.
        ReDim m_Message(4)
        getPreValue()
        ' Preset numbers are 1-based: preset 1 sends 128 and preset 64 sends 191.
        m_Message(2) = CType(MIN_PRESET_ID + iPresetNumber - 1, Byte)
        m_Message(3) = &H42
        arrList.Add(m_Message)
        Return arrList
    End Function

    Public Function stopPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.stopPTZOperation
        '// not implemen
        Return Nothing
    End Function

#Region "Private function"
    ''' <summary>
    ''' Writes the fixed first two bytes. Every builder calls it after each ReDim, because a
    ''' reallocated array starts at zero.
    ''' </summary>
    Private Sub getPreValue()
        m_Message(0) = &HF8
        m_Message(1) = &H1F
    End Sub
    ''' <summary>
    ''' For example, the first pan at speed 50 queues a frame with byte 2 = 4 and byte 3 = &amp;H40.
    ''' A second pan at speed 50 returns only the motion frame.
    ''' </summary>
    Private Sub GetNewPanSpeed(ByVal currentSpeed As Integer, ByRef arrList As System.Collections.ArrayList)
        If m_LastPanSpeed <> currentSpeed Then
            ' A speed is recorded only when its frame goes out. Both start at 0, below either
            ' default range.
            m_LastPanSpeed = currentSpeed
            m_Message(2) = CType(currentSpeed, Byte)
            m_Message(3) = &H40
            arrList.Add(m_Message)
            ' arrList still holds the array just queued. Writing the motion bytes into it instead
            ' of a new array would overwrite that speed frame.
            ReDim m_Message(4)
            getPreValue()
        End If

    End Sub
    Private Sub GetNewTiltSpeed(ByVal currentSpeed As Integer, ByRef arrList As System.Collections.ArrayList)
        If m_LastTiltSpeed <> currentSpeed Then
            m_LastTiltSpeed = currentSpeed
            m_Message(2) = CType(currentSpeed, Byte)
            m_Message(3) = &H40
            arrList.Add(m_Message)
            ReDim m_Message(4)
            getPreValue()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The only constructor. It has no zoom range, since no frame here carries a zoom speed.
    ''' </summary>
    Public Sub New()
        MIN_PAN_SPEED = 1
        MAX_PAN_SPEED = 8
        MIN_TILT_SPEED = 17
        MAX_TILT_SPEED = 24
        MIN_PRESET_ID = 128
        MAX_PRESET_ID = 191
    End Sub
End Class
