''' <summary>
''' Builds text commands made of a two-digit field, a one-letter command and a three-digit address,
''' ending with "~", for example "04L012~". Start commands use an uppercase letter, and
''' stopPTZOperation sends the same letter in lowercase, so a start and its stop differ only in
''' case. TranslateNumber produces every fixed-width number field. Diagonal moves, and any action
''' that no Case matches, yield an empty list, and ClearPreset always does.
''' </summary>
Public Class KalatelProtocol
    Implements IPTZProtocol

    Private m_Motion As Boolean
    Private m_Message As String

    'Pan Speed and Tilt Speed
    Private MIN_PTZ_SPEED As Integer = 0
    Private MAX_PTZ_SPEED As Integer = 10

    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer

    '// Constructor
    Public Sub New(ByVal MinPresetID As Integer, ByVal MaxPresetID As Integer, ByVal MinPTZSpeed As Integer, ByVal MaxPTZSpeed As Integer)
        MIN_PRESET_ID = MinPresetID
        MAX_PRESET_ID = MaxPresetID

        MIN_PTZ_SPEED = MinPTZSpeed
        MAX_PTZ_SPEED = MaxPTZSpeed
    End Sub

#Region "interface"
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.ClearPreset
        Return New ArrayList()
    End Function

    ''' <summary>
    ''' Pads on the left with length zeros, then keeps the rightmost length characters. 7 with
    ''' length 3 gives "0007", then "007". Longer values keep only their last characters, so 1234
    ''' becomes "234", and -5 with length 2 gives "-5".
    ''' </summary>
    Private Function TranslateNumber(ByVal input As Integer, ByVal length As Integer) As String
        Dim i As Integer
        Dim result As String = String.Empty
        For i = 1 To length
            result &= "0"
        Next
        result &= input
        Return Right(result, length)

    End Function

    Public Function doPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.doPTZOperation
        Dim iSpeed As Integer
        ' CType rounds half to even. With a range of 0 to 10, speed 45 gives 4.5, which rounds to
        ' 4, so Pan_Tilt_Left at address 12 sends "04L012~". Speed 100 gives 10, which still fits
        ' in two digits.
        iSpeed = CType(MIN_PTZ_SPEED + CDbl(speed * (MAX_PTZ_SPEED - MIN_PTZ_SPEED)) / 100, Integer)
        Dim arrList As New ArrayList
        m_Message = String.Empty
        Select Case pAction
            Case ELVOLOR.PTZActions.Pan_Tilt_Down
                m_Message = TranslateNumber(iSpeed, 2) & "D" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_DownLeft
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_DownRight
                Exit Select
            Case ELVOLOR.PTZActions.Focus_Far
                ' Focus, shutter and zoom commands carry no speed and send a fixed "01" in that
                ' field.
                m_Message = "01F" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Focus_Near
                m_Message = "01N" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Left
                m_Message = TranslateNumber(iSpeed, 2) & "L" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Right
                m_Message = TranslateNumber(iSpeed, 2) & "R" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_UpRight
                Exit Select
            Case ELVOLOR.PTZActions.Shutter_Close
                m_Message = "01C" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Shutter_Open
                m_Message = "01P" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_UpLeft
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Up
                m_Message = TranslateNumber(iSpeed, 2) & "U" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Zoom_Wide
                m_Message = "01O" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Zoom_Tele
                m_Message = "01I" & TranslateNumber(address, 3) & "~"
                Exit Select
        End Select
        ' Diagonals and unmatched actions leave m_Message empty, so the list stays empty instead
        ' of holding an empty string.
        If (Len(m_Message) > 0) Then
            arrList.Add(m_Message)
        End If
        Return arrList
    End Function

    ''' <summary>
    ''' Sends the preset number as given, in two digits, so numbers above 99 lose their leading
    ''' digits: 105 sends "05".
    ''' </summary>
    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.GotoPreset
        Dim arrList As New ArrayList
        m_Message = TranslateNumber(iPresetNumber, 2) & "E" & TranslateNumber(address, 3) & "~"
        arrList.Add(m_Message)
        Return arrList
    End Function

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return True
        End Get
    End Property

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        ' Computed from the constructor's MinPresetID and MaxPresetID, even though preset commands
        ' send the raw number.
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
        ' Same layout as GotoPreset with "Q": preset 3 at address 12 gives "03Q012~".
        m_Message = TranslateNumber(iPresetNumber, 2) & "Q" & TranslateNumber(address, 3) & "~"
        arrList.Add(m_Message)

        Return arrList
    End Function

    Public Function stopPTZOperation(ByVal pAction As ELVOLOR.PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements ELVOLOR.IPTZProtocol.stopPTZOperation
        '//stop tilt and pan
        Dim iSpeed As Integer
        ' Stop commands carry the same speed field as start commands, so the speed is scaled
        ' again. With a range of 0 to 10 and speed 45, Pan_Tilt_Left at address 12 sends
        ' "04l012~".
        iSpeed = CType(MIN_PTZ_SPEED + CDbl(speed * (MAX_PTZ_SPEED - MIN_PTZ_SPEED)) / 100, Integer)
        Dim arrList As New ArrayList
        m_Message = String.Empty
        Select Case pAction
            Case ELVOLOR.PTZActions.Pan_Tilt_Down
                m_Message = TranslateNumber(iSpeed, 2) & "d" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_DownLeft
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_DownRight
                Exit Select
            Case ELVOLOR.PTZActions.Focus_Far
                m_Message = "01f" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Focus_Near
                m_Message = "01n" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Left
                m_Message = TranslateNumber(iSpeed, 2) & "l" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Right
                m_Message = TranslateNumber(iSpeed, 2) & "r" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_UpRight
                Exit Select
            Case ELVOLOR.PTZActions.Shutter_Close
                m_Message = "01c" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Shutter_Open
                m_Message = "01p" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_UpLeft
                Exit Select
            Case ELVOLOR.PTZActions.Pan_Tilt_Up
                m_Message = TranslateNumber(iSpeed, 2) & "u" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Zoom_Wide
                m_Message = "01o" & TranslateNumber(address, 3) & "~"
                Exit Select
            Case ELVOLOR.PTZActions.Zoom_Tele
                m_Message = "01i" & TranslateNumber(address, 3) & "~"
                Exit Select
        End Select
        ' Diagonals produce no stop command either, so their list is empty.
        If (Len(m_Message) > 0) Then
            arrList.Add(m_Message)
        End If
        Return arrList
    End Function
#End Region

End Class
