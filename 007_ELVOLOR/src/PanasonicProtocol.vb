''' <summary>
''' Two classes implement IPTZProtocol by turning a camera action, a 0–100 speed and a bus address
''' into ASCII command frames, each a byte array that starts with STX (&amp;H2) and ends with ETX
''' (&amp;H3), returned inside an ArrayList. A public builder allocates a fresh array into
''' m_Message, has a private Fill helper write the fixed prefix and the hex-digit fields, and adds
''' the array to the list. The first class then passes the list through HandleAddress, which splices
''' an address prefix into every frame when the address is not 0. The second class ignores the
''' address, uses a longer two-part pan/tilt frame and fixed seven-character commands for lens and
''' iris. In both classes, stopPTZOperation maps the same action values to the frames that halt that
''' movement.
''' </summary>
Public Class PanasonicNewProtocol
    Implements IPTZProtocol
    Private m_Motion As Boolean
    ''' <summary>
    ''' Scratch slot for the frame being built. Every builder ReDims it before filling, which
    ''' allocates a new array, so frames already placed in an earlier returned list are not
    ''' overwritten by a later call.
    ''' </summary>
    Private m_Message() As Byte

    Const MIN_SPEED = 0
    ''' <summary>
    ''' Pan and tilt speeds are each written as one hex character, so a scaled value must stay
    ''' within 0..15.
    ''' </summary>
    Const MAX_SPEED = 15
    Const MIN_ZOOMSPEED = 0
    ''' <summary>
    ''' Zoom speed shares one hex digit with the zoom direction in FillZoom, so it must stay within
    ''' 0..3 to keep clear of the direction's weight of 4.
    ''' </summary>
    Const MAX_ZOOMSPEED = 3
    Const MIN_FOCUSSPEED = 0
    ''' <summary>
    ''' Focus speed sits below the direction (weight 4) and action (weight 8) in FillFocus's single
    ''' digit, hence the 0..3 limit.
    ''' </summary>
    Const MAX_FOCUSSPEED = 3
    ''' <summary>
    ''' Reported to callers through MaxPresetNumber; the preset builders do not check numbers
    ''' against it.
    ''' </summary>
    Const MAX_PRESET = 63

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET
    End Function

    ''' <summary>
    ''' Expects a 13-byte array (ReDim 12): STX, the fixed prefix in 1..8, then direction, pan speed
    ''' and tilt speed as one hex character each in 9..11, and ETX at 12. Asc keeps only the first
    ''' character of Hex, so each value must be 0..15; for example, direction &amp;HE gives "E" and
    ''' speed 8 gives "8".
    ''' </summary>
    Private Sub FillFixedPanTilt(ByRef CommandBytes() As Byte, ByVal PTZDirection As Byte, _
                                 ByVal XSpeed As Byte, ByVal Yspeed As Byte)
        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H37 '7
        CommandBytes(4) = &H3A ':
        CommandBytes(5) = &H39 '9
        CommandBytes(6) = &H30 '0
        CommandBytes(7) = &H32 '2
        CommandBytes(8) = &H38 '8
        'hcp F N I (F=PTZ direction, N=pan speed, I=tilt speed)
        CommandBytes(9) = Asc(Hex(PTZDirection))
        CommandBytes(10) = Asc(Hex(XSpeed))
        CommandBytes(11) = Asc(Hex(Yspeed))
        ' ETX goes to the last slot, which is index 12 only for a 13-byte array; a longer array
        ' would leave zero bytes between the payload and ETX.
        CommandBytes(CommandBytes.Length - 1) = &H3
    End Sub

    ''' <summary>
    ''' Packs the direction and speed into one hex digit at index 8 as direction*4+speed. Zoom_Wide
    ''' (1) at speed 2 gives 6, which is written as "6"; Zoom_Tele (0) at speed 3 gives "3".
    ''' </summary>
    Private Sub FillZoom(ByRef CommandBytes() As Byte, ByVal ZoomDirection As Byte, ByVal ZoomSpeed As Byte)
        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H37 '7
        CommandBytes(4) = &H3A ':
        CommandBytes(5) = &H39 '9
        CommandBytes(6) = &H30 '0
        CommandBytes(7) = &H32 '2
        'hcp FF NN NN NN (FF=Zoom direction, NN = lens speed, NN = 0, NN = 0)
        CommandBytes(8) = Asc(Hex(ZoomDirection * 4 + ZoomSpeed))
        CommandBytes(9) = &H30 '0
        CommandBytes(10) = &H30 '0
        CommandBytes(11) = &H30 '0
        CommandBytes(CommandBytes.Length - 1) = &H3
    End Sub

    ''' <summary>
    ''' The prefix differs from the pan/tilt frame at indices 7–8, and the payload is one digit at
    ''' index 11 equal to action*8+direction*4+speed. Focus_Far at speed 2 gives 0+4+2=6 ("6"); the
    ''' stop form (action 1, direction 0, speed 0) gives 8 ("8").
    ''' </summary>
    Private Sub FillFocus(ByRef CommandBytes() As Byte, ByVal FocusAction As Byte, _
                          ByVal FocusDirection As Byte, ByVal FocusSpeed As Byte)
        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H37 '7
        CommandBytes(4) = &H3A ':
        CommandBytes(5) = &H39 '9
        CommandBytes(6) = &H30 '0
        CommandBytes(7) = &H33 '3
        CommandBytes(8) = &H34 '4
        CommandBytes(9) = &H30 '0
        CommandBytes(10) = &H30 '0
        CommandBytes(11) = Asc(Hex(FocusAction * 8 + FocusDirection * 4 + FocusSpeed))
        CommandBytes(CommandBytes.Length - 1) = &H3
    End Sub

    ''' <summary>
    ''' Shares the prefix of the preset frames through index 9. Opening and closing differ only in
    ''' the last payload character at index 11.
    ''' </summary>
    Private Sub FillIrisOpen(ByRef CommandBytes() As Byte, ByVal isOpen As Boolean)
        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H37 '7
        CommandBytes(4) = &H3A ':
        CommandBytes(5) = &H39 '9
        CommandBytes(6) = &H30 '0
        CommandBytes(7) = &H33 '3
        CommandBytes(8) = &H30 '0
        CommandBytes(9) = &H30 '0
        CommandBytes(10) = &H41

        If isOpen Then
            CommandBytes(11) = &H38
        Else
            CommandBytes(11) = &H39
        End If

        CommandBytes(CommandBytes.Length - 1) = &H3
    End Sub

    ''' <summary>
    ''' Writes the preset as two hex characters at 10–11, left-padded with "0": preset 5 gives "05"
    ''' and 63 gives "3F". The parameter is a Byte, so values above 255 fail when the caller
    ''' converts them.
    ''' </summary>
    Private Sub FillGotoPreset(ByRef CommandBytes() As Byte, ByVal preset As Byte)
        Dim ahex As String
        ahex = Hex(preset)
        If Len(ahex) = 1 Then ahex = "0" & ahex

        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H37 '7
        CommandBytes(4) = &H3A ':
        CommandBytes(5) = &H39 '9
        CommandBytes(6) = &H30 '0
        CommandBytes(7) = &H33 '3
        CommandBytes(8) = &H30 '0
        CommandBytes(9) = &H30 '0
        CommandBytes(10) = Asc(ahex.Substring(0, 1))
        CommandBytes(11) = Asc(ahex.Substring(1, 1))
        CommandBytes(CommandBytes.Length - 1) = &H3

    End Sub

    ''' <summary>
    ''' Uses the same frame as FillGotoPreset with the number offset by 100: preset 5 gives 105,
    ''' written "69", and preset 0 gives "64". The sum always has at least two hex digits, so the
    ''' padding never applies; from preset 156 up, Hex yields three characters and only the first
    ''' two are written.
    ''' </summary>
    Private Sub FillSetPreset(ByRef CommandBytes() As Byte, ByVal preset As Byte)
        Dim ahex As String
        ahex = Hex(100 + preset)
        If Len(ahex) = 1 Then ahex = "0" & ahex

        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H37 '7
        CommandBytes(4) = &H3A ':
        CommandBytes(5) = &H39 '9
        CommandBytes(6) = &H30 '0
        CommandBytes(7) = &H33 '3
        CommandBytes(8) = &H30 '0
        CommandBytes(9) = &H30 '0
        CommandBytes(10) = Asc(ahex.Substring(0, 1))
        CommandBytes(11) = Asc(ahex.Substring(1, 1))
        CommandBytes(CommandBytes.Length - 1) = &H3

    End Sub

    ''' <summary>
    ''' Builds the start frame for one action. An action that has no Case returns an empty list, and
    ''' HandleAddress leaves that list unchanged. The speed argument is expected in 0..100.
    ''' </summary>
    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.doPTZOperation
        Dim cSpeed As Integer
        Dim cZoomSpeed As Integer
        Dim cFocusSpeed As Integer

        ' "/" divides as floating point, and assigning the result to an Integer rounds half to
        ' even: speed 50 gives 7.5, stored as 8; speed 30 gives 4.5, stored as 4; speed 100 gives
        ' 15.
        cSpeed = MIN_SPEED + (speed * MAX_SPEED) / 100
        ' With a maximum of 3, speed 50 gives 1.5, which rounds to 2; focus speed is scaled the
        ' same way.
        cZoomSpeed = MIN_ZOOMSPEED + (speed * MAX_ZOOMSPEED) / 100
        cFocusSpeed = MIN_FOCUSSPEED + (speed * MAX_FOCUSSPEED) / 100

        Dim aryList As New System.Collections.ArrayList

        ' Direction digits: Up A, Down E, Left 8, Right C, UpLeft 9, UpRight B, DownLeft F,
        ' DownRight D. Pan and tilt always receive the same scaled speed.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &HE, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_DownLeft
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &HF, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &HD, cSpeed, cSpeed)
                aryList.Add(m_Message)

            ' Action 0 means move. Focus_Far passes direction 1 and Focus_Near passes 0.
            Case PTZActions.Focus_Far
                ReDim m_Message(12)
                FillFocus(m_Message, &H0, &H1, cFocusSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Focus_Near
                ReDim m_Message(12)
                FillFocus(m_Message, &H0, &H0, cFocusSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_Left
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H8, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_Right
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &HC, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_UpRight
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &HB, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Shutter_Close 'move Iris close
                ReDim m_Message(12)
                FillIrisOpen(m_Message, False)
                aryList.Add(m_Message)
            Case PTZActions.Shutter_Open 'move Iris Open
                ReDim m_Message(12)
                FillIrisOpen(m_Message, True)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_UpLeft
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H9, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_Up
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &HA, cSpeed, cSpeed)
                aryList.Add(m_Message)
            ' Zoom_Wide passes direction 1 and Zoom_Tele passes 0; FillZoom combines each with the
            ' speed as shown there.
            Case PTZActions.Zoom_Wide
                ReDim m_Message(12)
                FillZoom(m_Message, 1, cZoomSpeed)
                aryList.Add(m_Message)
            Case PTZActions.Zoom_Tele
                ReDim m_Message(12)
                FillZoom(m_Message, 0, cZoomSpeed)
                aryList.Add(m_Message)
        End Select
        'Cater for address on BUS
        HandleAddress(address, aryList)
        Return aryList
    End Function

    ''' <summary>
    ''' The speed argument is not used. Pan/tilt and zoom actions send a pan/tilt frame with
    ''' direction 1 and both speeds 0 ("100"). Focus actions send the action-1 focus frame (digit
    ''' "8"), and the two shutter actions add nothing.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.stopPTZOperation
        Dim aryList As New System.Collections.ArrayList
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_DownLeft
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)

            Case PTZActions.Focus_Far
                ReDim m_Message(12)
                FillFocus(m_Message, &H1, &H0, 0)
                aryList.Add(m_Message)
            Case PTZActions.Focus_Near
                ReDim m_Message(12)
                FillFocus(m_Message, &H1, &H0, 0)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_Left
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_Right
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_UpRight
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
            ' Visual Basic Select Case does not fall through, so Shutter_Close runs this empty
            ' branch. Both shutter actions therefore return an empty list.
            Case PTZActions.Shutter_Close
            Case PTZActions.Shutter_Open
            Case PTZActions.Pan_Tilt_UpLeft
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
            Case PTZActions.Pan_Tilt_Up
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
            ' Zoom stops reuse the pan/tilt halt frame rather than a FillZoom frame.
            Case PTZActions.Zoom_Wide
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
            Case PTZActions.Zoom_Tele
                ReDim m_Message(12)
                FillFixedPanTilt(m_Message, &H1, 0, 0)
                aryList.Add(m_Message)
        End Select
        HandleAddress(address, aryList)
        Return aryList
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
    ''' Builds no frame, so the result is an empty list, which HandleAddress leaves as it is.
    ''' </summary>
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.ClearPreset
        Dim aryList As New System.Collections.ArrayList
        HandleAddress(address, aryList)
        Return aryList
    End Function

    ''' <summary>
    ''' iPresetNumber is narrowed to Byte for FillGotoPreset; for example, 12 becomes "0C" in the
    ''' frame.
    ''' </summary>
    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.GotoPreset
        Dim aryList As New System.Collections.ArrayList
        ReDim m_Message(12)
        FillGotoPreset(m_Message, iPresetNumber)
        aryList.Add(m_Message)
        HandleAddress(address, aryList)
        Return aryList
    End Function

    ''' <summary>
    ''' Produces the same frame as GotoPreset, but with the preset number offset by 100 (preset 5
    ''' gives "69").
    ''' </summary>
    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.SetPreset
        Dim aryList As New System.Collections.ArrayList
        ReDim m_Message(12)
        FillSetPreset(m_Message, iPresetNumber)
        aryList.Add(m_Message)
        HandleAddress(address, aryList)
        Return aryList
    End Function

    ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Inserts five bytes after the leading STX: "A", "D", two hex characters of the address and
    ''' ";". Address 3 on a 13-byte frame gives 18 bytes: STX A D 0 3 ; G C 7 … ETX. Address 0 and
    ''' arrays of two bytes or fewer are left as they are. Addresses above 255 have three or more
    ''' hex digits, and only the first two are kept.
    ''' </summary>
    Private Sub FillInAddress(ByVal adr As Integer, ByRef old() As Byte)
        If adr = 0 Then Exit Sub
        If old.Length <= 2 Then Exit Sub

        Dim newArray() As Byte, ahex As String
        ReDim newArray(old.Length - 1 + 5)
        ahex = Hex(adr)
        If Len(ahex) = 1 Then ahex = "0" & ahex

        newArray(0) = old(0)
        newArray(1) = &H41
        newArray(2) = &H44
        newArray(3) = Asc(ahex.Substring(0, 1))
        newArray(4) = Asc(ahex.Substring(1, 1))
        newArray(5) = &H3B

        ' Copies everything after the old STX, including ETX, to start at index 6, so the new
        ' array is exactly five bytes longer. Assigning the result to the ByRef parameter replaces
        ' the caller's array.
        Array.Copy(old, 1, newArray, 6, old.Length - 1)

        'copy back
        old = newArray
    End Sub

    ''' <summary>
    ''' oldList(i) is passed ByRef to FillInAddress, so Visual Basic writes the replaced array back
    ''' through the list's Item property and each entry becomes its addressed frame. If an exception
    ''' occurs, the loop ends with no report: entries already handled keep the prefix, later ones
    ''' stay unchanged, and the caller still returns the list.
    ''' </summary>
    Private Sub HandleAddress(ByVal adr As Integer, ByRef oldList As System.Collections.ArrayList)

        If oldList Is Nothing Then Exit Sub
        If oldList.Count = 0 Then Exit Sub
        Try
            For i As Integer = 0 To oldList.Count - 1
                FillInAddress(adr, oldList(i))
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class

''' <summary>
''' Implements the same interface with different frames. Pan/tilt uses a 21-byte two-part frame,
''' while lens and iris commands are fixed seven-character strings that ignore speed. No method here
''' uses the address argument.
''' </summary>
Public Class PanasonicProtocol
    Implements IPTZProtocol

    Private m_Motion As Boolean
    ''' <summary>
    ''' Each builder re-allocates this slot before filling, either by ReDim or inside FillCommand,
    ''' so lists returned earlier keep their own arrays.
    ''' </summary>
    Private m_Message() As Byte

    Const MIN_SPEED = 0
    ''' <summary>
    ''' Speed is one hex character here, so the scaled range is 0..7.
    ''' </summary>
    Const MAX_SPEED = 7
    Const MAX_PRESET = 63

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET
    End Function


    ''' <summary>
    ''' Expects a 21-byte array (ReDim 20). The direction digit is at index 11, after the first
    ''' colon-separated part, and the pan and tilt speeds are at 17 and 18, followed by a fixed "0"
    ''' and ETX at 20. The direction codes match those of the first class.
    ''' </summary>
    Private Sub FillFixedPanTilt(ByRef CommandBytes() As Byte, ByVal PTZCode As Byte, ByVal XSpeed As Byte, _
                                 ByVal Yspeed As Byte)
        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H46 'F
        CommandBytes(4) = &H3A ':
        CommandBytes(5) = &H32 '2
        CommandBytes(6) = &H30 '0
        CommandBytes(7) = &H32 '2
        CommandBytes(8) = &H31 '1
        CommandBytes(9) = &H33 '3
        CommandBytes(10) = &H36 '6
        CommandBytes(11) = Asc(Hex(PTZCode))
        CommandBytes(12) = &H3A ':
        CommandBytes(13) = &H32 '2
        CommandBytes(14) = &H30 '0
        CommandBytes(15) = &H32 '2
        CommandBytes(16) = &H32 '2
        CommandBytes(17) = Asc(Hex(XSpeed))
        CommandBytes(18) = Asc(Hex(Yspeed))
        CommandBytes(19) = &H30 '0
        CommandBytes(CommandBytes.Length - 1) = &H3
    End Sub

    ''' <summary>
    ''' Same layout as FillFixedPanTilt, with "4" in the direction slot and "0" for both speeds.
    ''' Every pan/tilt stop uses this frame.
    ''' </summary>
    Private Sub FillStopPanTilt(ByRef CommandBytes() As Byte)
        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H46 'F
        CommandBytes(4) = &H3A ':
        CommandBytes(5) = &H32 '2
        CommandBytes(6) = &H30 '0
        CommandBytes(7) = &H32 '2
        CommandBytes(8) = &H31 '1
        CommandBytes(9) = &H33 '3
        CommandBytes(10) = &H36 '6
        CommandBytes(11) = &H34 '4
        CommandBytes(12) = &H3A ':
        CommandBytes(13) = &H32 '2
        CommandBytes(14) = &H30 '0
        CommandBytes(15) = &H32 '2
        CommandBytes(16) = &H32 '2
        CommandBytes(17) = &H30 '0
        CommandBytes(18) = &H30 '0
        CommandBytes(19) = &H30 '0
        CommandBytes(CommandBytes.Length - 1) = &H3
    End Sub

    ''' <summary>
    ''' Writes the "GC7:" prefix, then exactly the first seven characters of CommandString into
    ''' 5..11, then ETX. It needs a 13-byte array and a string of at least seven characters; any
    ''' further characters are ignored.
    ''' </summary>
    Private Sub FillSingleCommand(ByRef CommandBytes() As Byte, ByVal CommandString As String)
        CommandBytes(0) = &H2
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H37 '7
        CommandBytes(4) = &H3A ':
        For i As Integer = 0 To 6
            CommandBytes(5 + i) = Asc(CommandString.Substring(i, 1))
        Next
        CommandBytes(CommandBytes.Length - 1) = &H3
    End Sub

    ''' <summary>
    ''' Re-allocates the ByRef array to Len+2 bytes, so the frame is sized exactly to the string:
    ''' STX, one byte per character, then ETX. An 11-character string gives a 13-byte frame.
    ''' </summary>
    Private Sub FillCommand(ByRef CommandBytes() As Byte, ByVal CommandString As String)
        ReDim CommandBytes(Len(CommandString) + 1)
        CommandBytes(0) = &H2
        For i As Integer = 0 To Len(CommandString) - 1
            CommandBytes(1 + i) = Asc(CommandString.Substring(i, 1))
        Next
        CommandBytes(CommandBytes.Length - 1) = &H3
    End Sub

    Public Function doPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.doPTZOperation
        ' Speed 50 scales to 3.5, which rounds half to even to 4; speed 100 gives 7.
        Dim cSpeed As Integer
        ' hex 0 to 7
        cSpeed = MIN_SPEED + (speed * MAX_SPEED) / 100
        Dim aryList As New System.Collections.ArrayList

        ' The pan/tilt direction digits are the same as in the first class. Focus, zoom and
        ' shutter actions send fixed strings, so their frames do not depend on speed.
        Select Case pAction
            Case ELVOLOR.PTZActions.Pan_Tilt_Down
                ReDim m_Message(20)
                FillFixedPanTilt(m_Message, &HE, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_DownLeft
                ReDim m_Message(20)
                FillFixedPanTilt(m_Message, &HF, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(20)
                FillFixedPanTilt(m_Message, &HD, cSpeed, cSpeed)
                aryList.Add(m_Message)

            Case ELVOLOR.PTZActions.Focus_Far
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "202122A")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Focus_Near
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "202122E")
                aryList.Add(m_Message)

            Case ELVOLOR.PTZActions.Pan_Tilt_Left
                ReDim m_Message(20)
                FillFixedPanTilt(m_Message, &H8, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_Right
                ReDim m_Message(20)
                FillFixedPanTilt(m_Message, &HC, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_UpRight
                ReDim m_Message(20)
                FillFixedPanTilt(m_Message, &HB, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Shutter_Close
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "0021003")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Shutter_Open
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "0021002")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_UpLeft
                ReDim m_Message(20)
                FillFixedPanTilt(m_Message, &H9, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_Up
                ReDim m_Message(20)
                FillFixedPanTilt(m_Message, &HA, cSpeed, cSpeed)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Zoom_Wide
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "202122C")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Zoom_Tele
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "2021228")
                aryList.Add(m_Message)
        End Select
        ' Unlike the first class, the frames are returned without an address prefix.
        Return aryList
    End Function

    ''' <summary>
    ''' Every pan/tilt action sends the same FillStopPanTilt frame. All focus and zoom actions share
    ''' "2021224", and both shutter actions share "0021004".
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.stopPTZOperation
        Dim aryList As New System.Collections.ArrayList
        Select Case pAction
            Case ELVOLOR.PTZActions.Pan_Tilt_Down
                ReDim m_Message(20)
                FillStopPanTilt(m_Message)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_DownLeft
                ReDim m_Message(20)
                FillStopPanTilt(m_Message)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(20)
                FillStopPanTilt(m_Message)
                aryList.Add(m_Message)

            Case ELVOLOR.PTZActions.Focus_Far
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "2021224")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Focus_Near
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "2021224")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_Left
                ReDim m_Message(20)
                FillStopPanTilt(m_Message)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_Right
                ReDim m_Message(20)
                FillStopPanTilt(m_Message)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_UpRight
                ReDim m_Message(20)
                FillStopPanTilt(m_Message)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Shutter_Close
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "0021004")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Shutter_Open
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "0021004")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_UpLeft
                ReDim m_Message(20)
                FillStopPanTilt(m_Message)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Pan_Tilt_Up
                ReDim m_Message(20)
                FillStopPanTilt(m_Message)
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Zoom_Wide
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "2021224")
                aryList.Add(m_Message)
            Case ELVOLOR.PTZActions.Zoom_Tele
                ReDim m_Message(12)
                FillSingleCommand(m_Message, "2021224")
                aryList.Add(m_Message)
        End Select
        Return aryList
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
    ''' No frame is built for clearing, so callers always get an empty list.
    ''' </summary>
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.ClearPreset
        Return New System.Collections.ArrayList()
    End Function

    ''' <summary>
    ''' The frame holds "GC7:90300" plus the last two characters of "0"&amp;Hex(n), so 5 gives "05".
    ''' For 0..255 this yields the same 13 bytes as the first class's preset frame, without the
    ''' address prefix.
    ''' </summary>
    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.GotoPreset
        Dim aryList As New System.Collections.ArrayList
        FillCommand(m_Message, "GC7:90300" & Right("0" & Hex(iPresetNumber), 2))
        aryList.Add(m_Message)
        Return aryList

    End Function

    ''' <summary>
    ''' Offsets the number by 100 before encoding (5 gives "69"). Right keeps the last two hex
    ''' characters, so from 156 up a three-digit value such as "100" becomes "00", whereas the first
    ''' class keeps the first two.
    ''' </summary>
    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.SetPreset
        Dim aryList As New System.Collections.ArrayList
        FillCommand(m_Message, "GC7:90300" & Right("0" & Hex(100 + iPresetNumber), 2))
        aryList.Add(m_Message)
        Return aryList

    End Function

    ReadOnly Property IsASCII() As Boolean Implements ELVOLOR.IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Converts a framed array to text, one character per byte with STX and ETX included, but only
    ''' when the first byte is STX and the last is ETX; any other array gives an empty string. The
    ''' array must be non-empty, because index 0 is read, and And evaluates both checks.
    ''' </summary>
    Public Shared Function Bytes2String(ByVal abyte As Byte()) As String
        Dim len As Integer = abyte.Length
        Dim rVal As String = String.Empty

        If abyte(0) = &H2 And abyte(len - 1) = &H3 Then
            For i As Integer = 0 To abyte.Length - 1
                rVal &= Chr(abyte(i))
            Next
            Return rVal
        End If
        Return System.String.Empty
    End Function

End Class
