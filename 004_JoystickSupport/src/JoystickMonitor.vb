' Bridges the first attached joystick to camera pan, tilt and zoom control from a tray-resident
' form. Joystick events are copied into a queue, where a run of events with the same action
' collapses into one entry holding the latest axis values. A timer drains that queue, turns each
' entry's axis deviation from the joystick's reference values into a speed and sends it to the
' camera container. Every fifth tick the timer also re-reads a configured camera id and selects
' that camera when the value changes. Load must run first, because it builds the camera container
' that the handler and timer use.
Imports Elvivex.LIB

Public Class JoystickMonitor
    Public Shared m_notifyicon As NotifyIcon
    Private m_CameraContainer As CameraContainer
    ''' <summary>
    ''' Pending PTZ events: the joystick handler appends to it and each timer tick empties it.
    ''' </summary>
    Private m_jPTZAction As New ArrayList


    ''' <summary>
    ''' Keypad digits build up a camera number that Enter selects and any other key discards; keypad
    ''' codes 96 to 105 minus 48 give ASCII 48 to 57, so code 97 adds "1".
    ''' </summary>
    Private Sub KeyPressed(ByVal iCode As Integer)

        If 96 <= iCode And iCode <= 105 Then
            '0~9
            m_strNumber = m_strNumber & Chr((iCode - 48))
        ElseIf iCode = 13 Then
            '13 is ENTER
            m_CameraContainer.SelectCamera(m_strNumber)
            m_strNumber = String.Empty
        Else
            m_strNumber = String.Empty
        End If
    End Sub

    Private Sub JoystickMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mono raises Load again when ShowInTaskbar below recreates the handle; it runs once.
        Static bLoaded As Boolean
        If bLoaded Then Exit Sub Else bLoaded = True
        m_notifyicon = New NotifyIcon
        m_notifyicon.Text = "Direct Access Joystick Monitor"
        m_notifyicon.Visible = True
        m_notifyicon.Icon = My.Resources.favicon32
        m_notifyicon.ContextMenuStrip = cmnuMain
        AddHandler m_notifyicon.DoubleClick, AddressOf LaunchMainDisplay
        Try
            Initialization.InitializeSystem()
            m_CameraContainer = New CameraContainer
            m_CameraContainer.LoadAllServers()
            ' A positive current id lets joystick commands be queued from the start, since the
            ' handler drops them while the id is not positive.
            m_CameraContainer.CurrentCameraID = 386829067

            startJoystick()

        Catch ex As Exception
            ' A failure is only shown as a five-second balloon, and Load still goes on to hide the
            ' form from the taskbar.
            m_notifyicon.ShowBalloonTip(5000, "Direct Access Joystick Monitor", ex.Message, ToolTipIcon.Error)
        End Try

        Me.ShowInTaskbar = False
        m_strLastCamera = String.Empty
    End Sub


    Private Sub LaunchMainDisplay()


        Dim frmMainDisplay As New MainDisplay
        frmMainDisplay.Show()

    End Sub

    Private m_isPTZContinuousMove As Boolean = True
    Private m_bCloseJoystick As Boolean = False
    Private m_bCameraChg As Boolean = False
    Private WithEvents m_Joystick As VIJoystick
    Private m_strLastCamera As String
    Private m_strNumber As String = String.Empty

    Private Sub startJoystick()

        Try
            Dim JoystickMgr As New VIJoystickManager()
            Dim myJoysticks As ArrayList = JoystickMgr.GetAllAttachedJoysticks()

            ' Only the first joystick found is activated and wired; the loop exits after it.
            For Each joystick As VIJoystick In myJoysticks
                m_Joystick = joystick
                joystick.Activate()
                AddHandler m_Joystick.JoystickPTZCmd, AddressOf onJoystickPTZCmd

                Exit For
            Next
        Catch ex As Exception
        Finally
            ' The timer starts even when no joystick was found or setup threw, so
            ' configured-camera polling still runs.
            tmrJoystick.Start()
        End Try
    End Sub

    Public Sub onJoystickPTZCmd(ByVal sender As Object, ByVal e As JoystickMoveEventArgs)
        ' The joystick reuses e for every command of a poll, so the queue keeps a copy.
        e = New JoystickMoveEventArgs With {.x = e.x, .y = e.y, .z = e.z, .rz = e.rz, .ptzAction = e.ptzAction}
        If m_CameraContainer.CurrentCameraID > 0 Then
            ' Only the newest queued entry is compared, so alternating actions such as pan then
            ' zoom then pan stay as three separate entries.
            If (m_jPTZAction.Count >= 1) Then
                Dim ptz As JoystickMoveEventArgs = m_jPTZAction(m_jPTZAction.Count - 1)

                If e.ptzAction <> ptz.ptzAction Then
                    m_jPTZAction.Add(e)
                Else

                    ' ptz refers to the object held in the queue, so these assignments change the
                    ' queued entry and the latest axis values win.
                    ptz.x = e.x
                    ptz.y = e.y
                    ptz.z = e.z
                    ptz.rz = e.rz
                End If
            Else
                m_jPTZAction.Add(e)
            End If
        End If
    End Sub

    Public Sub closeJoystick()
        ' The Nothing check makes a second call, from the timer or from Exit, do nothing.
        If Not m_Joystick Is Nothing Then
            m_Joystick.DeActivate()
            m_Joystick.Close()
            m_Joystick = Nothing
        End If
    End Sub

    Private Sub tmrJoystick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrJoystick.Tick
        Static iCount As Long = 0

        Try
            ' The queue is copied and then cleared, so anything added after the clear waits for
            ' the next tick.
            Dim moves As New ArrayList
            For Each jdelta As JoystickMoveEventArgs In m_jPTZAction
                moves.Add(jdelta)
            Next

            m_jPTZAction.Clear()
            If m_bCloseJoystick Then
                closeJoystick()
                tmrJoystick.Enabled = False
            End If

            If m_CameraContainer.CurrentCameraID > 0 AndAlso m_bCameraChg Then
                If Not m_bCloseJoystick Then
                    If Not m_Joystick Is Nothing Then
                        m_Joystick.CameraID = m_CameraContainer.CurrentCameraID
                        m_Joystick.IsPTZContinuousMove = m_isPTZContinuousMove
                    End If
                End If
            End If

            For Each jdelta As JoystickMoveEventArgs In moves
                If Not m_bCloseJoystick Then
                    If Len(jdelta.ptzAction) > 0 Then
                        Dim rz As Integer = 0
                        Dim z As Integer = 0
                        Dim speed As Integer = 0
                        ' Zoom speed is the larger percentage deviation from the reference values:
                        ' with m_Z at 100 and z at 150, z becomes 50.
                        If jdelta.ptzAction.Contains("Zoom") Then
                            If m_Joystick.m_RZ > 0 Then
                                rz = Math.Abs((jdelta.rz - m_Joystick.m_RZ) / m_Joystick.m_RZ * 100)
                            End If

                            If m_Joystick.m_Z > 0 Then
                                z = Math.Abs((jdelta.z - m_Joystick.m_Z) / m_Joystick.m_Z * 100)
                            End If

                            speed = Math.Max(rz, z)
                        Else
                            ' Here rz and z hold the x and y deviations, and speed is their
                            ' average: x 160 against m_X 100 gives 60, a y deviation of 20 gives
                            ' 20, so speed is 40.
                            If m_Joystick.m_X <> 0 Then
                                rz = Math.Abs((jdelta.x - m_Joystick.m_X) / m_Joystick.m_X * 100)
                            End If
                            If m_Joystick.m_Y <> 0 Then
                                z = Math.Abs((jdelta.y - m_Joystick.m_Y) / m_Joystick.m_Y * 100)
                            End If
                            speed = Convert.ToInt32((rz + z) / 2)
                        End If

                        ' Any exception in this loop is swallowed, and the moves from this tick
                        ' are not retried.
                        m_CameraContainer.PTZCommand(jdelta.ptzAction, speed)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

        ' iCount starts at 0, so this runs on ticks 2, 7, 12 and so on.
        If iCount Mod 5 = 2 Then
            Dim strCamera As String = VIConfig.VIGetConfigureValue("JoystickCameraID")
            If strCamera Is Nothing Then
                strCamera = String.Empty
            End If

            ' Load starts m_strLastCamera as empty, so a missing setting never matches as a
            ' change; a value such as "a_b_42" selects camera 42.
            If String.Compare(strCamera, m_strLastCamera) <> 0 Then
                m_strLastCamera = strCamera
                Dim strComponents() As String
                strComponents = strCamera.Split("_"c)

                Dim iCamera As Integer
                If strComponents.Length >= 3 AndAlso Integer.TryParse(strComponents(2), iCamera) Then
                    m_CameraContainer.SelectCamera(iCamera)
                End If
            End If
        End If

        iCount += 1
    End Sub

    Private Sub mnuConfigure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConfigure.Click
        Dim frmMonitor As New MainDisplay
        frmMonitor.Show()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click

        closeJoystick()
        ' The tray icon is changed before the form closes.
        m_notifyicon.Icon = My.Resources.vi_blank

        Me.Close()

    End Sub


End Class
