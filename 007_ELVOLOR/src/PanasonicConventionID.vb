''' <summary>
''' Messages are ASCII text framed by STX (02h) and ETX (03h) and handed out as byte arrays. Every
''' message goes through HandleAddress before it is returned.
''' </summary>
Public Class PanasonicConventionID
    Implements IPTZProtocol

    Private m_Motion As Boolean
    Private m_Message() As Byte

    Const MIN_SPEED As Integer = 0
    Const MAX_SPEED As Integer = 7
    Const MAX_PRESET As Integer = 63

    Function MaxPresetNumber() As Integer Implements ELVOLOR.IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET
    End Function

    'for each cmaera in the list of the port, dqd the camera string command to the byte array
    Private Sub FillFixedPanTilt(ByRef CommandBytes() As Byte, ByVal PTZCode As Byte, ByVal XSpeed As Byte, ByVal Yspeed As Byte)
        'set date according to this description
        'Address1   byte        = STX  02h
        'Address2...Address5(4 byte)      = precommand part "GC7P:"
        'Address6...Address9(4 byte)      = ID part "2021" (Null-pad by 2 hex char each, FF is unused)
        'Address10...Address11(2 byte)    = Message class "36" (fixed)
        'Address12 ...Address22(11 byte) = message ":29xyWXXYYP" 
        'Address23 ...Address24(2 byt)  = End pust information Null 0
        'Address25 byte            = ETX  03h

        'define Byte for this comand, we need to convert ascii into correct digit and number for this case code
        '":29xyWXXYYP"    
        'x   bit 7 = INCH, bit 6 to 4 = 0, bit 2 to 0 = Tilt speed; FF0 to FF7 1100 0000 = C0, C1, C2,...C7
        'y   bit 7 =0, bit 6 to 4 = 0, bit 2 to 0 = Pan speed; FF0 to FF7      1100 0000           = C0, C1, C2,...C7
        'W   GCR code                           FX0 to FXF      0000 0001 to F  = 1,2,3,4,5,6,7,8,9,A,B,C,D,E,F(In Pan,Tilt)
        'XX  ASCII code                             2100 to AF11     0000 0001 to FF = 1,2,3,4,5,6,7,8,9,A,B,C,D,E,F(In Pan,Tilt)
        'YY  ASCII code                             2100 to AF11     0000 0001 to FF = 1,2,3,4,5,6,7,8,9,A,B,C,D,E,F(In Pan,Tilt)
        'P   0 (fixed)

        '2 1 32 0F 9 30
        '2 1 32 0 F 9 48 50 48 48 31 51 54 58 31 FF FF 48 48 3
        CommandBytes(0) = &H2 'STX
        ' The frame written here is STX, "GCF:", "202136", the direction digit, ":", "2022", the
        ' pan digit, the tilt digit, "0", then ETX. The caller must size the array to 21 bytes (0
        ' To 20) so that ETX follows byte 19 directly; a shorter array throws
        ' IndexOutOfRangeException.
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
        'this code inch + tilt speed

        CommandBytes(11) = Asc(Hex(PTZCode))   'XXX0 - FXF
        CommandBytes(12) = &H3A ':

        CommandBytes(13) = &H32 '2
        CommandBytes(14) = &H30 '0
        CommandBytes(15) = &H32 '2
        CommandBytes(16) = &H32 '2
        ' Hex gives one digit only for values under 16, and Asc keeps just the first character of
        ' a longer result. Direction codes &H8..&HF and speeds 0..7 stay within one digit.
        CommandBytes(17) = Asc(Hex(XSpeed)) 'pan speed   auto
        CommandBytes(18) = Asc(Hex(Yspeed)) 'Tilt speed   auto
        CommandBytes(19) = &H30 '0

        CommandBytes(CommandBytes.Length - 1) = &H3 'ETX B1
    End Sub
    Private Sub FillStopPanTilt(ByRef CommandBytes() As Byte)
        'set date according to this description
        'Address1   byte        = STX  02h
        'Address2...Address5(4 byte)      = precommand part "GC7P:"
        'Address6...Address9(4 byte)      = ID part "2021" (Null-pad by 2 hex char each, FF is unused)
        'Address10...Address11(2 byte)    = Message class "36" (fixed)
        'Address12 ...Address22(11 byte) = message ":29xyWXXYYP" 
        'Address23 ...Address24(2 byt)  = End pust information Null 0
        'Address25 byte            = ETX  03h

        'define Byte for this comand, we need to convert ascii into correct digit and number for this case code
        '":29xyWXXYYP"    
        'x   bit 7 = INCH, bit 6 to 4 = 0, bit 2 to 0 = Tilt speed; FF0 to FF7 1100 0000 = C0, C1, C2,...C7
        'y   bit 7 =0, bit 6 to 4 = 0, bit 2 to 0 = Pan speed; FF0 to FF7      1100 0000           = C0, C1, C2,...C7
        'W   GCR code                           FX0 to FXF      0000 0001 to F  = 1,2,3,4,5,6,7,8,9,A,B,C,D,E,F(In Pan,Tilt)
        'XX  ASCII code                             2100 to AF11     0000 0001 to FF = 1,2,3,4,5,6,7,8,9,A,B,C,D,E,F(In Pan,Tilt)
        'YY  ASCII code                             2100 to AF11     0000 0001 to FF = 1,2,3,4,5,6,7,8,9,A,B,C,D,E,F(In Pan,Tilt)
        'P   0 (fixed)

        '2 1 32 0F 9 30
        '2 1 32 0 F 9 48 50 48 48 31 51 54 58 31 FF FF 48 48 3
        CommandBytes(0) = &H2 'STX
        ' This is the same 21-byte frame as a moving command, with direction digit '4' and both
        ' speeds '0'.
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
        'this code inch + tilt speed

        CommandBytes(11) = &H34 '4

        CommandBytes(12) = &H3A ':

        CommandBytes(13) = &H32 '2
        CommandBytes(14) = &H30 '0
        CommandBytes(15) = &H32 '2
        CommandBytes(16) = &H32 '2
        CommandBytes(17) = &H30 'pan speed   auto
        CommandBytes(18) = &H30 'Tilt speed   auto
        CommandBytes(19) = &H30 '0

        CommandBytes(CommandBytes.Length - 1) = &H3 'ETX B1
    End Sub

    Private Sub FillSingleCommand(ByRef CommandBytes() As Byte, ByVal CommandString As String)
        'set date according to this description
        'address   code
        'first byte        = STX  02h
        'second to 6th byte      = precommand part "GC7:"
        'then after precommand, need to add  STX CommandString EIX in ASCII
        'last byte        

        CommandBytes(0) = &H2 'STX
        ' Expects a 13-byte array (0 To 12): STX, "GC7:" at 1..4, seven command characters at
        ' 5..11, and ETX at 12.
        CommandBytes(1) = &H47 'G
        CommandBytes(2) = &H43 'C
        CommandBytes(3) = &H37 '7
        CommandBytes(4) = &H3A ':
        Dim iCounter As Integer
        ' CommandString needs at least seven characters or Substring throws. Characters past the
        ' seventh are dropped.
        For iCounter = 0 To 6
            CommandBytes(5 + iCounter) = Asc(CommandString.Substring(iCounter, 1))
        Next

        CommandBytes(CommandBytes.Length - 1) = &H3 'ETX
    End Sub

    ''' <summary>
    ''' Replaces the caller's array with one of Len(CommandString) + 2 bytes: STX, the text, then
    ''' ETX. An empty string yields just STX ETX, which FillInAddress leaves without an address.
    ''' </summary>
    Private Sub FillCommand(ByRef CommandBytes() As Byte, ByVal CommandString As String)
        'set date according to this description
        'address   code
        'first byte        = STX  02h
        'second to 6th byte      = precommand part "GC7:"
        'then after precommand, need to add  STX CommandString EIX in ASCII
        'last byte        
        ReDim CommandBytes(Len(CommandString) + 1)
        CommandBytes(0) = &H2 'STX
        Dim iCounter As Integer
        For iCounter = 0 To Len(CommandString) - 1
            CommandBytes(1 + iCounter) = Asc(CommandString.Substring(iCounter, 1))
        Next

        CommandBytes(CommandBytes.Length - 1) = &H3 'ETX
    End Sub

    Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.doPTZOperation
        ' Percentage scaled to 0..7 with round-to-even, so speed 50 gives 3.5, stored as 4. Pan
        ' and tilt get the same value.
        Dim SpeedPTZ As Integer = MIN_SPEED + ((speed * (MAX_SPEED - MIN_SPEED)) / 100)
        Dim list As New ArrayList
        Select Case pAction
            ' Direction digits run clockwise from left: 8 left, 9 up-left, A up, B up-right, C
            ' right, D down-right, E down, F down-left.
            Case PTZActions.Pan_Tilt_Down
                ReDim m_Message(0 To 20)
                FillFixedPanTilt(m_Message, &HE, SpeedPTZ, SpeedPTZ)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_DownLeft
                ReDim m_Message(0 To 20)
                FillFixedPanTilt(m_Message, &HF, SpeedPTZ, SpeedPTZ)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(0 To 20)
                FillFixedPanTilt(m_Message, &HD, SpeedPTZ, SpeedPTZ)
                list.Add(m_Message)
            Case PTZActions.Focus_Far
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "202122A")
                list.Add(m_Message)
            Case PTZActions.Focus_Near
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "202122E")
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_Left
                ReDim m_Message(0 To 20)
                FillFixedPanTilt(m_Message, &H8, SpeedPTZ, SpeedPTZ)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_Right
                ReDim m_Message(0 To 20)
                FillFixedPanTilt(m_Message, &HC, SpeedPTZ, SpeedPTZ)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_UpRight
                ReDim m_Message(0 To 20)
                FillFixedPanTilt(m_Message, &HB, SpeedPTZ, SpeedPTZ)
                list.Add(m_Message)
            Case PTZActions.Shutter_Close
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "0021003") 'only this command
                list.Add(m_Message)
            Case PTZActions.Shutter_Open
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "0021002") 'only this command
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_UpLeft
                ReDim m_Message(0 To 20)
                FillFixedPanTilt(m_Message, &H9, SpeedPTZ, SpeedPTZ)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_Up
                ReDim m_Message(0 To 20)
                FillFixedPanTilt(m_Message, &HA, SpeedPTZ, SpeedPTZ)
                list.Add(m_Message)

            Case PTZActions.Zoom_Wide
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "202122C")
                list.Add(m_Message)
            Case PTZActions.Zoom_Tele
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "2021228")
                list.Add(m_Message)
        End Select
        ' An action with no case leaves the list empty, and the empty list is returned unchanged.
        Me.HandleAddress(address, list)
        Return list
    End Function

    Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.stopPTZOperation
        Dim list As New ArrayList

        ' Every pan/tilt direction stops with the same frame. Zoom and focus share "2021224", and
        ' both shutter actions share "0021004".
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ReDim m_Message(0 To 20)
                FillStopPanTilt(m_Message)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_DownLeft
                ReDim m_Message(0 To 20)
                FillStopPanTilt(m_Message)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(0 To 20)
                FillStopPanTilt(m_Message)
                list.Add(m_Message)
            Case PTZActions.Focus_Far
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "2021224")
                list.Add(m_Message)
            Case PTZActions.Focus_Near
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "2021224")
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_Left
                ReDim m_Message(0 To 20)
                FillStopPanTilt(m_Message)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_Right
                ReDim m_Message(0 To 20)
                FillStopPanTilt(m_Message)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_UpRight
                ReDim m_Message(0 To 20)
                FillStopPanTilt(m_Message)
                list.Add(m_Message)
            Case PTZActions.Shutter_Close
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "0021004")
                list.Add(m_Message)
            Case PTZActions.Shutter_Open
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "0021004")
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_UpLeft
                ReDim m_Message(0 To 20)
                FillStopPanTilt(m_Message)
                list.Add(m_Message)
            Case PTZActions.Pan_Tilt_Up
                ReDim m_Message(0 To 20)
                FillStopPanTilt(m_Message)
                list.Add(m_Message)
            Case PTZActions.Zoom_Wide
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "2021224")
                list.Add(m_Message)
            Case PTZActions.Zoom_Tele
                ReDim m_Message(0 To 12)
                FillSingleCommand(m_Message, "2021224")
                list.Add(m_Message)
        End Select
        Me.HandleAddress(address, list)

        Return list
    End Function
    Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal value As Boolean)
            m_Motion = value
        End Set
    End Property
    Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.ClearPreset
        Dim list As New ArrayList

        ' No command is built, so an empty list comes back and HandleAddress returns at once.
        HandleAddress(address, list)
        Return list
    End Function

    Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.GotoPreset
        Dim list As New ArrayList

        ' The preset number goes as two hex digits: 5 gives "05" and 63 gives "3F". Numbers above
        ' 255 keep only the low two digits, and the finished message is 13 bytes.
        FillCommand(m_Message, "GC7:" + "90300" & Microsoft.VisualBasic.Right("0" + Hex(iPresetNumber), 2))
        list.Add(m_Message)
        HandleAddress(address, list)
        Return list


    End Function

    Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.SetPreset
        Dim list As New ArrayList

        ' Storing offsets the number by 100, so preset 0 sends "64" and preset 63 sends "A3". This
        ' keeps it apart from the recall range 00..3F for presets up to MAX_PRESET.
        FillCommand(m_Message, "GC7:" + "90300" & Microsoft.VisualBasic.Right("0" + Hex(100 + iPresetNumber), 2))
        list.Add(m_Message)
        HandleAddress(address, list)
        Return list
    End Function

    ReadOnly Property IsASCII() As Boolean Implements ELVOLOR.IPTZProtocol.IsASCII
        Get
            Return False

        End Get
    End Property

    Private Sub FillInAddress(ByVal adr As Integer, ByRef old() As Byte)
        ' Address 0 means messages go out without an address prefix.
        If adr = 0 Then Return

        ' A message of two bytes or fewer, such as STX ETX, has no body and is left alone.
        If old.Length <= 2 Then Return
        Dim bmessage() As Byte
        ' Inserts "AD", two hex digits and ";" after STX, so the message grows by 5 bytes; address
        ' 10 gives "AD0A;". Only the first two hex digits are used, so addresses should stay
        ' within 1..255.
        ReDim bmessage((old.Length - 1) + 5)
        Dim addr As String = Hex(adr)
        If Len(addr) = 1 Then addr = "0" & addr
        bmessage(0) = old(0)
        bmessage(1) = &H41 'A
        bmessage(2) = &H44 'D
        bmessage(3) = Asc(addr.Substring(0, 1))
        bmessage(4) = Asc(addr.Substring(1, 1))
        bmessage(5) = &H3B ';
        Array.Copy(old, 1, bmessage, 6, old.Length - 1)
        ' The longer array replaces the caller's entry through the ByRef argument, and the list
        ' item passed in is written back after the call.
        old = bmessage
    End Sub
#Region "handle address"
    Private Sub HandleAddress(ByVal adr As Integer, ByRef oldList As ArrayList)
        If oldList Is Nothing Then Return
        If oldList.Count = 0 Then Return
        Try

            ' Any exception ends the loop quietly. Later entries keep no address prefix, and the
            ' list is still returned.
            For i As Integer = 0 To oldList.Count - 1
                FillInAddress(adr, oldList(i))
            Next
        Catch ex As Exception
        End Try

    End Sub
#End Region
End Class
