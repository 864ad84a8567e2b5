' Builds three-byte binary camera-control frames that move, zoom, focus or shutter a camera chosen
' by address. doPTZOperation scales a 0–100 speed onto the 0–7 pan and tilt ranges held in the
' constraint fields. It then writes the address, a command byte and a data byte for each action,
' and returns them as the single entry of an ArrayList. The preset bounds set the count that
' MaxPresetNumber reports.
Imports System.Collections
Public Class MeritProtocol
    Implements ELVOLOR.IPTZProtocol
    Private m_Motion As Boolean
    Private m_Message() As Byte
#Region "Constraints"
    Private MIN_PAN_SPEED As Integer = 0
    Private MAX_PAN_SPEED As Integer = 7
    Private MIN_TILT_SPEED As Integer = 0
    Private MAX_TILT_SPEED As Integer = 7
    Private MIN_PRESET_ID As Integer = 0
    ''' <summary>
    ''' With MIN_PRESET_ID at 0, this bound makes MaxPresetNumber return -1 - 0 + 1 = 0.
    ''' </summary>
    Private MAX_PRESET_ID As Integer = -1

#End Region

    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.ClearPreset

    End Function

    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.doPTZOperation
        ' ReDim without Preserve allocates a new zero-filled array, so a list returned by an
        ' earlier call keeps its own bytes instead of being overwritten.
        ReDim m_Message(2)
        Dim pan_speed, tilt_speed As Integer
        Dim list As New ArrayList
        ' The / operator divides as floating point and the Integer assignment rounds half to even,
        ' so speed 50 gives 3.5 and then 4, speed 100 gives 7, and speed 30 gives 2.
        pan_speed = MIN_PAN_SPEED + ((speed * (MAX_PAN_SPEED - MIN_PAN_SPEED)) / 100)
        tilt_speed = MIN_TILT_SPEED + (speed * (MAX_TILT_SPEED - MIN_TILT_SPEED) / 100)
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                ' Byte assignment raises OverflowException when the address is outside 0 to 255.
                m_Message(0) = address
                m_Message(1) = &H8
                ' The data byte sets bit 7, puts tilt speed in bits 3–5 and pan speed in bits 0–2.
                ' For example, tilt 4 and pan 4 give 128 + 32 + 4 = 164.
                m_Message(2) = 128 + (tilt_speed * 8)
            Case PTZActions.Pan_Tilt_DownLeft
                m_Message(0) = address
                m_Message(1) = &HA
                m_Message(2) = 128 + (tilt_speed * 8) + pan_speed
            Case PTZActions.Pan_Tilt_DownRight
                m_Message(0) = address
                m_Message(1) = &H9
                m_Message(2) = 128 + (tilt_speed * 8) + pan_speed
            Case PTZActions.Focus_Far
                m_Message(0) = address
                m_Message(1) = &H40
                m_Message(2) = &HFF
            Case PTZActions.Focus_Near
                m_Message(0) = address
                m_Message(1) = &H41
                m_Message(2) = &HFF
            Case PTZActions.Pan_Tilt_Left
                m_Message(0) = address
                m_Message(1) = 2
                m_Message(2) = 128 + pan_speed
            Case PTZActions.Pan_Tilt_Right
                m_Message(0) = address
                m_Message(1) = 1
                m_Message(2) = 128 + pan_speed
            Case PTZActions.Pan_Tilt_UpRight
                m_Message(0) = address
                m_Message(1) = 5
                m_Message(2) = 128 + (tilt_speed * 8) + pan_speed
            Case PTZActions.Shutter_Close
                m_Message(0) = address
                ' Both shutter actions use command byte 0 and differ only in the data byte: 1 for
                ' close, 0 for open.
                m_Message(1) = &H0
                m_Message(2) = 1
            Case PTZActions.Shutter_Open
                m_Message(0) = address
                m_Message(1) = &H0
                m_Message(2) = 0
            Case PTZActions.Pan_Tilt_UpLeft
                m_Message(0) = address
                m_Message(1) = 6
                m_Message(2) = 128 + (tilt_speed * 8) + pan_speed
            Case PTZActions.Pan_Tilt_Up
                m_Message(0) = address
                m_Message(1) = 4
                m_Message(2) = 128 + (tilt_speed * 8)
            Case PTZActions.Zoom_Wide
                m_Message(0) = address
                m_Message(1) = &H20
                m_Message(2) = &HFF
            Case PTZActions.Zoom_Tele
                m_Message(0) = address
                m_Message(1) = &H10
                m_Message(2) = &HFF
        End Select
        ' An action that matches no case still adds a frame, left as three zero bytes by the
        ' ReDim.
        list.Add(m_Message)
        Return list

    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.GotoPreset

    End Function

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            ' False marks these frames as raw binary bytes rather than text.
            Return False
        End Get
    End Property

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET_ID - MIN_PRESET_ID + 1

    End Function

    ''' <summary>
    ''' Only a stored flag is kept here; the bMotion argument is never read by get or set.
    ''' </summary>
    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As System.Collections.ArrayList Implements IPTZProtocol.SetPreset

    End Function

    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As System.Collections.ArrayList Implements IPTZProtocol.stopPTZOperation

    End Function
End Class
