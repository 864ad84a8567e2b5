Imports System.IO
Imports ElviVex.Management
Imports Elvivex.LIB
Imports JoystickSupport
Imports Microsoft.DirectX.DirectInput

' The joystick program (004) as JoystickMonitor joins it: settings from the IP Server registry key
' and JoystickConfig.xml, cameras from the SQL Server stand-in, a joystick from stubs/DirectInput,
' PTZ commands and the CameraSwitch event to the video-server stand-in (in-process, free port).
<Collection("Registry")>
Public Class JoystickTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' Dispose deletes both keys. After startup the program has moved Reg.VI_REG_KEY from the first
    ''' key to the second (see StartupReadsItsSettings).
    ''' </summary>
    Private Const IpServerKey As String = "Software\ElviVex\IP Server Ent"
    Private Const StationKey As String = "Software\ElviVex\Monitor Station"
    ''' <summary>
    ''' These initialisers run before the constructor body changes Reg.VI_REG_KEY and the current
    ''' directory, so they capture the state that Dispose restores.
    ''' </summary>
    Private ReadOnly m_OldKey As String = Reg.VI_REG_KEY
    Private ReadOnly m_OldDir As String = Environment.CurrentDirectory
    Private ReadOnly m_Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "joytest-" & Guid.NewGuid().ToString("N"))).FullName
    ''' <summary>
    ''' Started when the test object is created, so its port can go into the server record and the
    ''' config file.
    ''' </summary>
    Private ReadOnly m_Video As VideoServer.VideoServer = New VideoServer.VideoServer(0, Nothing).Start()
    Private ReadOnly m_Stick As Guid = Manager.Attach("Test stick")
    Private ReadOnly m_ServerID As Integer
    Private ReadOnly m_CameraID As Integer
    Private m_Monitor As JoystickMonitor

    ' A video server record pointing at the stand-in with one camera; the program's settings.
    Public Sub New(ByVal sql As SqlServerFixture)
        ' Written with a trailing backslash, the same form the station key is expected in after
        ' startup.
        Reg.VI_REG_KEY = IpServerKey & "\"
        Reg.VISetRegistryValue("DataConnectionString", sql.ConnectionString)
        Dim srv As New Server()
        ' The record carries the video server's port, so PTZ commands and events for its camera
        ' reach that server.
        srv.Add(True, 0, "127.0.0.1", 4, 0, 10, "D:\Video\", m_Video.Port, False, True, "", "")
        Dim cam As New ElviVex.Management.Camera()
        cam.Add(srv.ServerID, 1)
        m_ServerID = srv.ServerID
        m_CameraID = cam.CameraID
        ' StartupReadsItsSettings expects this value to come back as
        ' Initialization.GlobalServerID.
        Reg.VISetRegistryValue("ServerID", m_ServerID.ToString())

        VIConfig.SetConfigMode(VIConfig.ConfigSource.XMLFile, Path.Combine(m_Dir, "JoystickConfig.xml"), "Configuration")
        ' The values here are checked against Initialization after startup. SendToUser and UserID
        ' also appear in the CameraSwitch event.
        For Each kv As String() In {({"UserID", "guard"}), ({"Password", "secret"}), ({"SendToUser", "op"}), ({"TransportServerIP", "127.0.0.1"}), ({"TransportServerPort", m_Video.Port.ToString()}), ({"Deadzone", "3000"})}
            VIConfig.VISetConfigureValue(kv(0), kv(1))
        Next
        ' Restored in Dispose. Anything the program writes relative to the current directory lands
        ' in the temp folder that Dispose deletes.
        Environment.CurrentDirectory = m_Dir
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A detached joystick throws when read, which ends any polling thread left behind.
        Manager.Detach(m_Stick)
        ' ToList copies the open forms first, because disposing a form changes
        ' Application.OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        If m_Monitor IsNot Nothing Then m_Monitor.Dispose()
        m_Video.Stop()
        Environment.CurrentDirectory = m_OldDir
        Directory.Delete(m_Dir, True)
        ' With False the delete passes even when a test never created the key.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(IpServerKey, False)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(StationKey, False)
        Reg.VI_REG_KEY = m_OldKey
    End Sub

    Private Sub StartMonitor()
        m_Monitor = New JoystickMonitor
        m_Monitor.Show()
        ' Lets Mono settle the window that Load recreates (ShowInTaskbar) before anything closes it.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the message loop (the program's timers) until done, at most 5 s.
    ''' </summary>
    Private Shared Function Pump(ByVal done As Func(Of Boolean)) As Boolean
        ' 250 rounds of 20 ms give the 5 s limit. DoEvents runs before each check, so timer ticks
        ' can do their work on this thread.
        For i As Integer = 1 To 250
            Application.DoEvents()
            If done() Then Return True
            Threading.Thread.Sleep(20)
        Next
        Return False
    End Function

    Private Function Received(ByVal kind As String) As List(Of String)
        SyncLock m_Video.Received
            ' Filters by prefix under the lock into a new list. Callers can then enumerate it
            ' after the lock is released, while the server keeps adding.
            Return m_Video.Received.Where(Function(l) l.StartsWith(kind)).ToList()
        End SyncLock
    End Function

    Private Sub SelectCameraFromConfig()
        ' The program picks the camera from this value while it runs. The CameraSwitch event it
        ' sends is the sign that the change was picked up.
        VIConfig.VISetConfigureValue("JoystickCameraID", "1_1_" & m_CameraID)
        Assert.True(Pump(Function() Received("event").Count > 0))
    End Sub

    <Fact>
    Public Sub StartupReadsItsSettings()
        StartMonitor()
        Assert.Equal(m_ServerID, Initialization.GlobalServerID)
        Assert.Contains("Connect Timeout=10", SQLDB.glbConnectionString)
        Assert.Equal({"guard", "secret", "op", "127.0.0.1"}, {Initialization.User, Initialization.Password, Initialization.SendToUser, Initialization.TransportServerIP})
        Assert.Equal({m_Video.Port, 3000}, {Initialization.TransportServerPort, Initialization.JoystickDeadzone})
        ' After startup the shared key points at the station key. That is why the class is in the
        ' Registry collection and Dispose restores the key.
        Assert.Equal(StationKey & "\", Reg.VI_REG_KEY)
    End Sub

    <Fact>
    Public Sub CameraListLoadsFromDatabase()
        ' Without any form, InitializeSystem alone must load enough settings for CameraContainer
        ' to reach the database and send PTZ to the video server.
        Initialization.InitializeSystem()
        Dim cameras As New CameraContainer
        cameras.LoadAllServers()
        cameras.CurrentCameraID = m_CameraID
        cameras.PTZCommand("cmdTiltUp", 40)
        Assert.Equal({"ptz camera=" & m_CameraID & " action=cmdTiltUp speed=40"}, Received("ptz"))
    End Sub

    ' Left with a twist for zoom, then centred: each command of a poll arrives, at the stick's speed.
    <Fact>
    Public Sub StickLeftThenCentredSendsPanLeftThenStop()
        StartMonitor()
        SelectCameraFromConfig()
        Dim cam As String = "ptz camera=" & m_CameraID & " action="
        ' X is moved off its centre value and Rz twisted, with Y and Z at 32767. The asserts below
        ' expect pan-left at speed 25 and zoom-in at speed 50.
        Manager.SetState(m_Stick, New JoystickState With {.X = 16383, .Y = 32767, .Z = 32767, .Rz = 49151})
        Assert.True(Pump(Function() Received("ptz").Count >= 2))
        Manager.SetState(m_Stick, JoystickState.Centred)
        ' Waits for two stop commands, one for each axis that was moving.
        Assert.True(Pump(Function() Received("ptz").Where(Function(l) l.Contains("Stop ")).Count() >= 2))
        Dim ptz As List(Of String) = Received("ptz")
        ' Moves repeat on each poll while the stick is held, hence Distinct. The expected order
        ' puts zoom before pan.
        Assert.Equal({cam & "cmdZoomIn speed=50", cam & "cmdPanLeft speed=25"}, ptz.TakeWhile(Function(l) Not l.Contains("Stop ")).Distinct())
        ' After centring, exactly the two stops arrive, pan first, and no move follows them.
        Assert.Equal({cam & "cmdPanLeftStop speed=0", cam & "cmdZoomInStop speed=0"}, ptz.SkipWhile(Function(l) Not l.Contains("Stop ")))
    End Sub

    <Fact>
    Public Sub JoystickCameraIdSelectsCameraAndSendsSwitch()
        StartMonitor()
        SelectCameraFromConfig()
        Assert.Equal({"event CameraSwitch iData1=" & m_ServerID & " iData2=" & m_CameraID & " iData3=0 strData1=op user=guard"}, Received("event"))
        ' The program also opens a single CameraSelectedInfo window for the chosen camera.
        Assert.Equal(m_CameraID, Application.OpenForms.OfType(Of CameraSelectedInfo)().Single().CameraID)
    End Sub

    <Fact>
    Public Sub MainDisplayOkSavesSettings()
        StartMonitor()
        ' Item 0 of the tray menu opens the MainDisplay settings dialog. Item 2, used in
        ' TrayExitEndsTheProgram, exits.
        JoystickMonitor.m_notifyicon.ContextMenuStrip.Items(0).PerformClick()
        Dim cfg As MainDisplay = Application.OpenForms.OfType(Of MainDisplay)().Single()
        Dim user As Control = cfg.Controls.Find("txtUser", True)(0)
        Assert.Equal("guard", user.Text)
        user.Text = "night"
        CType(cfg.Controls.Find("numDeadzone", True)(0), NumericUpDown).Value = 2500
        CType(cfg.Controls.Find("btnOk", True)(0), Button).PerformClick()
        ' OK disposes the dialog, writes both values to the XML config and updates
        ' Initialization.User at once.
        Assert.True(cfg.IsDisposed)
        Assert.Equal({"night", "2500"}, {VIConfig.VIGetConfigureValue("UserID"), VIConfig.VIGetConfigureValue("Deadzone")})
        Assert.Equal("night", Initialization.User)
    End Sub

    ' No polling thread may stay behind: it holds the joystick and keeps the process alive.
    <Fact>
    Public Sub TrayExitEndsTheProgram()
        StartMonitor()
        ' Startup acquires the joystick. Its release after Exit shows that polling has stopped.
        Assert.True(Manager.IsAcquired(m_Stick))
        JoystickMonitor.m_notifyicon.ContextMenuStrip.Items(2).PerformClick()
        Assert.True(m_Monitor.IsDisposed)
        Assert.False(Manager.IsAcquired(m_Stick))
    End Sub

End Class
