''' <summary>
''' Builds the binary command frames for pan, tilt, zoom, focus, shutter and preset requests, and
''' returns each request as an ArrayList of byte arrays in sending order. Every frame begins with
''' 128 plus the camera address and ends with &amp;HFF. doPTZOperation starts an action and
''' stopPTZOperation ends it. Between calls, m_CurrentAE and m_CurrentFocus hold the exposure and
''' focus mode this instance last set, and doPTZOperation puts mode-change frames first when the new
''' action needs a different mode. That mode state belongs to the instance, not to an address, and
''' stopPTZOperation never changes it.
''' </summary>
Public Class SonyEVIProtocol
    Implements IPTZProtocol

#Region "Private Properties"
    Dim m_Motion As Boolean
    ''' <summary>
    ''' Scratch buffer for the frame being built. Each ReDim allocates a fresh array, so arrays
    ''' already added to a result list are not overwritten by the next frame.
    ''' </summary>
    Dim m_Message() As Byte
    ''' <summary>
    ''' These limits are set once by the constructor. A caller speed of 0 to 100 is scaled linearly
    ''' into each MIN..MAX range.
    ''' </summary>
    Private MIN_PAN_SPEED As Integer
    Private MAX_PAN_SPEED As Integer
    Private MIN_TILT_SPEED As Integer
    Private MAX_TILT_SPEED As Integer
    Private MIN_ZOOM_SPEED As Integer
    Private MAX_ZOOM_SPEED As Integer
    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer
    ''' <summary>
    ''' Exposure mode this instance last switched the camera to. It starts as Auto_AE, so the first
    ''' shutter action always adds a switch-to-manual frame.
    ''' </summary>
    Private m_CurrentAE As PTZActions = PTZActions.Auto_AE
    ''' <summary>
    ''' Focus mode this instance last switched the camera to. It starts as Auto_Focus, so the first
    ''' Focus_Far or Focus_Near adds a switch-to-manual frame.
    ''' </summary>
    Private m_CurrentFocus As PTZActions = PTZActions.Auto_Focus
#End Region



#Region "Public Functions"
    ''' <summary>
    ''' Stores the limits unchanged. The preset bounds feed only MaxPresetNumber, because GotoPreset
    ''' and SetPreset take the preset number directly.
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

    Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        ' Counts the IDs in the inclusive range: MinPresetID 1 and MaxPresetID 16 give 16.
        Return (MAX_PRESET_ID - MIN_PRESET_ID + 1)
    End Function


    Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.doPTZOperation
        Dim PanSpeed As Integer
        Dim TiltSpeed As Integer
        Dim temp As New ArrayList

        ' With MIN_PAN_SPEED 1, MAX_PAN_SPEED 24 and speed 50 this is 1 + 50*23/100 = 12.5.
        ' Storing that Double in an Integer rounds to even, giving 12. Speed 100 yields the
        ' maximum and 0 the minimum.
        PanSpeed = MIN_PAN_SPEED + (speed * (MAX_PAN_SPEED - MIN_PAN_SPEED) / 100)
        TiltSpeed = MIN_TILT_SPEED + (speed * (MAX_TILT_SPEED - MIN_TILT_SPEED) / 100)

        ' Leaving manual exposure: any action other than the two shutter ones first gets a frame
        ' that returns exposure to automatic, and the state flips back to Auto_AE.
        If m_CurrentAE = PTZActions.Manual_AE And pAction <> PTZActions.Shutter_Close And pAction <> PTZActions.Shutter_Open Then
            ' going to reset
            ReDim m_Message(5)
            ' 128 plus the address, so address 1 gives 129. The sum must stay within 0 to 255 to
            ' fit the Byte element.
            m_Message(0) = 128 + address
            m_Message(1) = &H1
            m_Message(2) = &H4
            m_Message(3) = &H39
            m_Message(4) = 0
            m_Message(5) = &HFF
            temp.Add(m_Message)
            m_CurrentAE = PTZActions.Auto_AE
        ElseIf m_CurrentAE = PTZActions.Auto_AE And (pAction = PTZActions.Shutter_Close Or pAction = PTZActions.Shutter_Open) Then
            ' switch to manual exposure
            ReDim m_Message(5)
            ' Entered on the first shutter action while exposure is automatic. This frame differs
            ' from the reset above only in byte 4, which is 3 instead of 0.
            m_Message(0) = 128 + address
            m_Message(1) = &H1
            m_Message(2) = &H4
            m_Message(3) = &H39
            m_Message(4) = &H3
            m_Message(5) = &HFF
            temp.Add(m_Message)
            m_CurrentAE = PTZActions.Manual_AE
        End If

        ' Focus follows the same rule as exposure, and it is checked after exposure, so a list can
        ' hold an exposure frame, a focus frame and then the action frame. For example, a
        ' Shutter_Open right after a Focus_Near returns three frames: manual exposure, focus reset
        ' and shutter.
        If m_CurrentFocus = PTZActions.Manual_Focus And pAction <> PTZActions.Focus_Far And pAction <> PTZActions.Focus_Near Then
            ' do the autofocus reset
            ReDim m_Message(5)

            m_Message(0) = 128 + address
            m_Message(1) = &H1
            m_Message(2) = &H4
            m_Message(3) = &H38
            m_Message(4) = &H2
            m_Message(5) = &HFF
            temp.Add(m_Message)
            m_CurrentFocus = PTZActions.Auto_Focus
        ElseIf m_CurrentFocus = PTZActions.Auto_Focus And (pAction = PTZActions.Focus_Far Or pAction = PTZActions.Focus_Near) Then
            ' switch to manual focus
            ReDim m_Message(5)
            ' Reached on the first Focus_Far or Focus_Near while focus is automatic. Byte 4 is 3
            ' here and 2 in the reset.
            m_Message(0) = 128 + address
            m_Message(1) = &H1
            m_Message(2) = &H4
            m_Message(3) = &H38
            m_Message(4) = &H3
            m_Message(5) = &HFF
            temp.Add(m_Message)
            m_CurrentFocus = PTZActions.Manual_Focus
        End If
        ' The action frame comes last. Pan-tilt frames are nine bytes. Byte 6 is 1 for left, 2 for
        ' right and 3 for no pan, and byte 7 is 1 for up, 2 for down and 3 for no tilt. An action
        ' not listed adds no frame of its own, so the list may hold only mode frames or be empty.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                ' PanSpeed and TiltSpeed go straight into Byte elements, so the configured ranges
                ' must keep them between 0 and 255.
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                m_Message(6) = &H3
                m_Message(7) = &H2
                m_Message(8) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Pan_Tilt_DownLeft
                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                m_Message(6) = &H1
                m_Message(7) = &H2
                m_Message(8) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                m_Message(6) = &H2
                m_Message(7) = &H2
                m_Message(8) = &HFF
                temp.Add(m_Message)


            ' Follows any switch to manual focus added above. Byte 4 tells far (2) from near (3).
            Case PTZActions.Focus_Far
                ReDim m_Message(5)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H4
                m_Message(3) = &H8
                m_Message(4) = &H2
                m_Message(5) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Focus_Near
                ReDim m_Message(5)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H4
                m_Message(3) = &H8
                m_Message(4) = &H3
                m_Message(5) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Pan_Tilt_Left
                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                m_Message(6) = &H1
                m_Message(7) = &H3
                m_Message(8) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Pan_Tilt_Right
                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                m_Message(6) = &H2
                m_Message(7) = &H3
                m_Message(8) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Pan_Tilt_UpRight
                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                m_Message(6) = &H2
                m_Message(7) = &H1
                m_Message(8) = &HFF
                temp.Add(m_Message)

            ' Follows any switch to manual exposure added above. Byte 4 is 3 for close and 2 for
            ' open.
            Case PTZActions.Shutter_Close

                ReDim m_Message(5)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H4
                m_Message(3) = &HB
                m_Message(4) = &H3
                m_Message(5) = &HFF
                temp.Add(m_Message)
            Case PTZActions.Shutter_Open


                ReDim m_Message(5)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H4
                m_Message(3) = &HB
                m_Message(4) = &H2
                m_Message(5) = &HFF
                temp.Add(m_Message)


            Case PTZActions.Pan_Tilt_UpLeft
                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                m_Message(6) = &H1
                m_Message(7) = &H1
                m_Message(8) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Pan_Tilt_Up
                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                m_Message(6) = &H3
                m_Message(7) = &H1
                m_Message(8) = &HFF
                temp.Add(m_Message)


            ' One byte carries both direction and speed: 48 for wide or 32 for tele, plus the
            ' scaled zoom speed. With MIN_ZOOM_SPEED 0, MAX_ZOOM_SPEED 7 and speed 100, wide gives
            ' 55 (&H37) and tele gives 39 (&H27). The scaled speed must stay below 16 so that the
            ' upper nibble of 3 or 2 is kept.
            Case PTZActions.Zoom_Wide
                ReDim m_Message(5)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H4
                m_Message(3) = &H7
                m_Message(4) = 48 + MIN_ZOOM_SPEED + (speed * (MAX_ZOOM_SPEED - MIN_ZOOM_SPEED) / 100)
                m_Message(5) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Zoom_Tele
                ReDim m_Message(5)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H4
                m_Message(3) = &H7
                m_Message(4) = 32 + MIN_ZOOM_SPEED + (speed * (MAX_ZOOM_SPEED - MIN_ZOOM_SPEED) / 100)
                m_Message(5) = &HFF
                temp.Add(m_Message)

        End Select

        Return temp
    End Function
    ''' <summary>
    ''' Builds the frame that halts what doPTZOperation started for the same action. No mode frames
    ''' are added, so manual exposure or focus stays in effect until a later action resets it.
    ''' </summary>
    Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.stopPTZOperation
        Dim PanSpeed As Integer
        Dim TiltSpeed As Integer
        Dim temp As New ArrayList

        ' The pan-tilt stop frame still carries speeds, scaled the same way as in doPTZOperation.
        PanSpeed = MIN_PAN_SPEED + (speed * (MAX_PAN_SPEED - MIN_PAN_SPEED) / 100)
        TiltSpeed = MIN_TILT_SPEED + (speed * (MAX_TILT_SPEED - MIN_TILT_SPEED) / 100)

        Select Case pAction
            Case PTZActions.Pan_Tilt_Up, PTZActions.Pan_Tilt_Down, PTZActions.Pan_Tilt_Left, PTZActions.Pan_Tilt_Right, PTZActions.Pan_Tilt_UpLeft, PTZActions.Pan_Tilt_UpRight, PTZActions.Pan_Tilt_DownLeft, PTZActions.Pan_Tilt_DownRight

                ReDim m_Message(8)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H6
                m_Message(3) = &H1
                m_Message(4) = PanSpeed
                m_Message(5) = TiltSpeed
                ' 3 in both direction bytes means no pan and no tilt, whichever direction the
                ' motion had.
                m_Message(6) = &H3
                m_Message(7) = &H3
                m_Message(8) = &HFF
                temp.Add(m_Message)

            Case PTZActions.Focus_Near, PTZActions.Focus_Far

                ReDim m_Message(5)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H4
                m_Message(3) = &H8
                ' Same frame as the focus start, with byte 4 set to zero.
                m_Message(4) = &H0
                m_Message(5) = &HFF
                temp.Add(m_Message)

            ' No stop frame exists for either shutter action, so the returned list is empty.
            Case PTZActions.Shutter_Close

            Case PTZActions.Shutter_Open


            Case PTZActions.Zoom_Tele, PTZActions.Zoom_Wide

                ReDim m_Message(5)
                m_Message(0) = 128 + address
                m_Message(1) = &H1
                m_Message(2) = &H4
                m_Message(3) = &H7
                ' Zero in byte 4 ends zoom in either direction.
                m_Message(4) = &H0
                m_Message(5) = &HFF
                temp.Add(m_Message)

        End Select

        Return temp

    End Function

    Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns an empty list, so callers get nothing to send for a clear.
    ''' </summary>
    Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.ClearPreset
        Return New ArrayList()
    End Function
    ''' <summary>
    ''' Seven-byte frame. SetPreset builds the same frame with byte 4 set to 1 instead of 2.
    ''' </summary>
    Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.GotoPreset
        Dim temp As New ArrayList
        ReDim m_Message(6)
        m_Message(0) = 128 + address
        m_Message(1) = &H1
        m_Message(2) = &H4
        m_Message(3) = &H3F
        m_Message(4) = &H2
        ' Preset numbers arrive 1-based and are sent 0-based, so preset 1 becomes 0. A number of 0
        ' or less, or above 256, does not fit the Byte element.
        m_Message(5) = iPresetNumber - 1
        m_Message(6) = &HFF
        temp.Add(m_Message)
        Return temp
    End Function

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.SetPreset
        Dim temp As New ArrayList
        ReDim m_Message(6)
        m_Message(0) = 128 + address
        m_Message(1) = &H1
        m_Message(2) = &H4
        m_Message(3) = &H3F
        m_Message(4) = &H1
        ' Same shift as GotoPreset, so a preset stored by SetPreset(address, 5) is recalled by
        ' GotoPreset(address, 5).
        m_Message(5) = iPresetNumber - 1
        m_Message(6) = &HFF
        temp.Add(m_Message)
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
