Imports System.Data
Imports System.IO
Imports System.Xml.Serialization
Imports Elvivex.LIB

' Elvivex.LIB through its public calls, against the video-server stand-in (in-process, free port).
' VIConfig's registry mode moves the shared Reg.VI_REG_KEY, hence the "Registry" collection.
<Collection("Registry")>
Public Class ElvivexLibTests
    Inherits DatabaseTestsBase

    ' 006's own calls (test set-up) read the registry; Elvivex.LIB's read SQLDB.glbConnectionString.
    Public Sub New(ByVal sql As SqlServerFixture)
        MyBase.New(sql)
        ' Set after the base constructor has run and cleared again in Dispose, so no later test in
        ' the Registry collection inherits this fixture's database.
        SQLDB.glbConnectionString = sql.ConnectionString
    End Sub

    Public Overrides Sub Dispose()
        SQLDB.glbConnectionString = Nothing
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Fails the test at once if Add returns False, so callers can use ServerID directly; only the
    ''' port changes between callers.
    ''' </summary>
    Private Shared Function NewServer(ByVal port As Integer) As ElviVex.Management.Server
        Dim s As New ElviVex.Management.Server()
        Assert.True(s.Add(True, 0, "127.0.0.1", 4, 0, 10, "D:\Video\", port, False, True, "", ""))
        Return s
    End Function

    Private Shared Function TempDir() As String
        ' A GUID-named folder under the temp path, so repeated or parallel runs never share files;
        ' each caller deletes it in Finally.
        Dim d As String = Path.Combine(Path.GetTempPath(), "libtest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' Waits up to 5 s for the stand-in to keep a request.
    ''' </summary>
    Private Shared Function NextReceived(server As VideoServer.VideoServer) As String
        ' 100 tries with 50 ms sleeps give the 5 s limit. Only the first kept request is returned,
        ' so each caller expects exactly one. The list is read under a lock because the server
        ' fills it while this loop waits.
        For i As Integer = 1 To 100
            SyncLock server.Received
                If server.Received.Count > 0 Then Return server.Received(0)
            End SyncLock
            Threading.Thread.Sleep(50)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub VIConfigRoundTripsInRegistryAndXmlFile()
        ' The shared key is saved so Finally can point VIConfig back at it. The test key gets a
        ' GUID so values from an earlier run cannot show up.
        Dim oldKey As String = ElviVex.Management.Reg.VI_REG_KEY
        Dim key As String = "Software\ElviVex\LibTest" & Guid.NewGuid().ToString("N")
        Dim dir As String = TempDir()
        Try
            ' In registry mode the third argument is empty. A name never written reads back as
            ' Nothing, not as an empty string.
            VIConfig.SetConfigMode(VIConfig.ConfigSource.Registry, key, String.Empty)
            VIConfig.VISetConfigureValue("Deadzone", "4100")
            Assert.Equal("4100", VIConfig.VIGetConfigureValue("Deadzone"))
            Assert.Null(VIConfig.VIGetConfigureValue("UserID"))

            Dim file As String = Path.Combine(dir, "JoystickConfig.xml")
            ' XML mode reads the file named here under the root element Configuration. The
            ' Deadzone written in registry mode is not found here (checked at the end), so each
            ' mode keeps its own store.
            VIConfig.SetConfigMode(VIConfig.ConfigSource.XMLFile, file, "Configuration")
            Assert.Null(VIConfig.VIGetConfigureValue("UserID"))
            VIConfig.VISetConfigureValue("UserID", "guard")
            VIConfig.VISetConfigureValue("TransportServerPort", "4011")
            ' Writing UserID again must replace the first value, and TransportServerPort, written
            ' in between, must survive.
            VIConfig.VISetConfigureValue("UserID", "operator")
            Assert.Equal("operator", VIConfig.VIGetConfigureValue("UserID"))
            Assert.Equal("4011", VIConfig.VIGetConfigureValue("TransportServerPort"))
            Assert.Null(VIConfig.VIGetConfigureValue("Deadzone"))
        Finally
            ' With False the delete does not throw when the key was never created, so cleanup
            ' still runs after an early failure.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(key, False)
            VIConfig.SetConfigMode(VIConfig.ConfigSource.Registry, oldKey, String.Empty)
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub ServerEventReachesVideoServerIntact()
        ' Port 0 lets the server take a free port, which is read back through server.Port.
        Dim server As New VideoServer.VideoServer(0, Nothing)
        server.Start()
        Try
            Dim item As New ServerEventItem
            item.GetEvent = ServerEventItem.EventType.CameraSwitch
            item.iData1 = 7
            item.iData2 = 386829067
            item.iData3 = 0
            item.strData1 = "guard"
            ' The event item goes in as the last argument. The expected text shows the server
            ' decoding all four data fields and the user name from these bytes.
            Dim b() As Byte = VI.SetRequestHeaderObj(VITypes.ClientType.WEBCLIENT_RAWDATA, VITypes.CommandCodes.VIE_CMD_Send_Server_Event, "Administrator", "", 0, item)
            VI.SendRemoteRequest("127.0.0.1", b, server.Port)
            ' 386829067 is outside the Int16 range, so a value cut to 16 bits on the way would
            ' fail this comparison.
            Assert.Equal("event CameraSwitch iData1=7 iData2=386829067 iData3=0 strData1=guard user=Administrator", NextReceived(server))
        Finally
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub LayoutConfigListNamesSavedLayouts()
        Dim dir As String = TempDir()
        Dim layouts As String = Directory.CreateDirectory(Path.Combine(dir, "layouts")).FullName
        Try
            ' Two layouts are written as XmlSerializer output, not in alphabetical order, next to
            ' a text file that the list must leave out.
            Dim xs As New XmlSerializer(GetType(LayoutClass))
            For Each n As String In New String() {"Yard", "Lobby"}
                Using w As New StreamWriter(Path.Combine(layouts, n & ".xml"))
                    xs.Serialize(w, New LayoutClass With {.Name = n, .Cameras = "1,2", .LayoutType = 4})
                End Using
            Next
            File.WriteAllText(Path.Combine(layouts, "notes.txt"), "")
            VIConfig.SetConfigMode(VIConfig.ConfigSource.XMLFile, Path.Combine(dir, "config.xml"), "Configuration")
            VIConfig.VISetConfigureValue("LayoutPath", layouts)

            ' The folder comes from LayoutPath, so it must be set first. False gives the names
            ' without extension, sorted. True gives full paths in the same order, so index 1 is
            ' Yard.
            Assert.Equal(New String() {"Lobby", "Yard"}, LayoutClass.GetConfigList(False))
            Assert.Equal(Path.Combine(layouts, "Yard.xml"), LayoutClass.GetConfigList(True)(1))
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteTempFilesEmptiesOnlyThatUsersFolder()
        Dim root As String = Path.Combine(Path.GetTempPath(), "ElviVex")
        Dim mine As String = Path.Combine(root, "9001")
        Dim other As String = Path.Combine(root, "9002")
        ' The same user's files sit at the top level and in a subfolder, so the deletion has to go
        ' deeper than one level. The folders themselves are removed in Finally.
        Directory.CreateDirectory(Path.Combine(mine, "clips"))
        Directory.CreateDirectory(other)
        File.WriteAllText(Path.Combine(mine, "a.jpg"), "x")
        File.WriteAllText(Path.Combine(mine, "clips", "b.avi"), "x")
        File.WriteAllText(Path.Combine(other, "c.jpg"), "x")
        Try
            VI.DeleteTempFiles(9001)
            Assert.Empty(Directory.GetFiles(mine, "*", SearchOption.AllDirectories))
            ' The folder for 9002 must keep its file, so the deletion stays inside the number it
            ' was given.
            Assert.True(File.Exists(Path.Combine(other, "c.jpg")))
        Finally
            Directory.Delete(mine, True)
            Directory.Delete(other, True)
        End Try
    End Sub

    <Fact>
    Public Sub CameraListLoadsFromDatabaseAsTheJoystickProgramDoes()
        Dim srv = NewServer(11111)
        Dim c1 As New Camera()
        Assert.True(c1.Add(srv.ServerID, 1))
        Dim c2 As New Camera()
        Assert.True(c2.Add(srv.ServerID, 2))
        ' Only the second camera is switched to MotionOnly and saved. The first keeps its default,
        ' which the later assert expects to be AlwaysOn.
        c2.RecordingType = VITypes.RecordingType.MotionOnly
        Assert.True(c2.AutoUpdate())

        Dim list As New Cameras()
        Dim ds As DataSet = SQLDB.VIExecuteDatesetE("SELECT CameraID FROM CAMERAS WHERE ServerID = " & srv.ServerID, "", 0)
        For Each r As DataRow In ds.Tables(0).Rows
            Dim cam As New Camera()
            Assert.True(cam.LoadData(CInt(r("CameraID"))))
            list.Add(cam)
        Next

        Assert.Equal(2, list.Count)
        ' GetCameraID looks up the database ID, not the camera number. An unknown ID such as -1
        ' gives Nothing.
        Dim found As Camera = list.GetCameraID(c2.CameraID)
        Assert.True(found.CameraNumber = 2 And found.ServerID = srv.ServerID)
        Assert.Equal(VITypes.RecordingType.MotionOnly, found.RecordingType)
        Assert.Equal(VITypes.RecordingType.AlwaysOn, list.GetCameraID(c1.CameraID).RecordingType)
        Assert.Null(list.GetCameraID(-1))
    End Sub

    <Fact>
    Public Sub PtzActionReachesTheCamerasVideoServer()
        ' Start returns the server itself, so it is created and started in one line.
        Dim video As VideoServer.VideoServer = New VideoServer.VideoServer(0, Nothing).Start()
        Try
            Dim c As New ElviVex.Management.Camera()
            ' The camera record is made through ElviVex.Management and loaded through
            ' Elvivex.LIB's Camera. Its server record carries video.Port, which leads
            ' Board.GetStream to this server.
            Assert.True(c.Add(NewServer(video.Port).ServerID, 1))
            Dim cam As New Camera()
            cam.LoadData(c.CameraID)

            Dim stream As VIStream = Board.GetStream(cam)
            Assert.True(stream.doPTZAction("cmdPanLeft", 40))
            stream.Close()
            ' After Close the stream refuses further actions. The stop never goes out, so Received
            ' holds only the pan command.
            Assert.False(stream.doPTZAction("cmdPanLeftStop", 0))
            Assert.Equal({"ptz camera=" & c.CameraID & " action=cmdPanLeft speed=40"}, video.Received)
        Finally
            video.Stop()
        End Try
    End Sub

End Class
