Imports System.Data
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Sockets
Imports ElviVex.Management

' 006's database jobs against the SQL Server stand-in loaded with 006's Schema.sql. Each test
' reads DataConnectionString from a registry key of its own; all share the fixture's data.
<Collection("Registry")>
Public Class ManagementDatabaseTests
    Inherits DatabaseTestsBase

    Public Sub New(ByVal server As SqlServerFixture)
        MyBase.New(server)
    End Sub

    ''' <summary>
    ''' Fails the test at once if Add returns False, so callers can use ServerID directly.
    ''' </summary>
    Private Shared Function NewServer() As Server
        Dim s As New Server()
        Assert.True(s.Add(True, 0, "127.0.0.1", 4, 0, 10, "D:\Video\", 11111, False, True, "", ""))
        Return s
    End Function

    ''' <summary>
    ''' Counts rows by loading them into a DataSet table named T.
    ''' </summary>
    Private Shared Function Count(ByVal sql As String) As Integer
        Return DB.VIExecuteDateset(sql, "T").Tables("T").Rows.Count
    End Function

    <Fact>
    Public Sub DbReaderDataSetProcedureAndRollback()
        Assert.True(DB.VIExecuteSQL("INSERT INTO Locations (Location) VALUES ('Gate')", CommandType.Text))
        Dim rd As SqlDataReader = DB.VIExecuteReader("SELECT LocationID FROM Locations WHERE Location = 'Gate'")
        Assert.True(rd.Read())
        Dim id As Integer = rd.GetInt32(0)
        rd.Close()
        ' Parameters go in as an ArrayList of SqlParameter. The procedure renames the location
        ' found by its ID.
        Dim args As New ArrayList From {New SqlParameter("@LocationID", id), New SqlParameter("@Location", "Gate 2")}
        Assert.True(DB.VIExecuteStoreProcedure("sp_Location_Update", args))
        Dim ds As DataSet = DB.VIExecuteDateset("SELECT Location FROM Locations WHERE LocationID = " & id, "Locations")
        Assert.Equal("Gate 2", ds.Tables("Locations").Rows(0)("Location"))

        ' Inside the transaction the inserted row is seen by the next reader. After
        ' RollbackTransaction the count is 0, so the transaction covered both calls.
        Assert.True(DB.GenerateTransaction())
        ' A stored procedure called as plain text with positional arguments, unlike the parameter
        ' list above.
        Assert.True(DB.VIExecuteSQL("sp_Location_Insert 'Temp', 0", CommandType.Text))
        rd = DB.VIExecuteReader("SELECT COUNT(*) FROM Locations WHERE Location = 'Temp'")
        Assert.True(rd.Read() AndAlso rd.GetInt32(0) = 1)
        rd.Close()
        Assert.True(DB.RollbackTransaction())
        Assert.Equal(0, Count("SELECT * FROM Locations WHERE Location = 'Temp'"))
    End Sub

    <Fact>
    Public Sub CheckSQLServerProbesTheDatabase()
        Assert.True(VI.CheckSQLServer())
    End Sub

    <Fact>
    Public Sub LocationAddLoadUpdate()
        Dim loc As New Location()
        ' The apostrophe makes Add fail unless the name reaches SQL escaped or as a parameter.
        Assert.True(loc.Add("Lobby's"))
        Assert.True(loc.Update("Hall"))
        Dim back As New Location()
        Assert.True(back.Load(loc.LocationID))
        Assert.Equal("Hall", back.Name)
    End Sub

    <Fact>
    Public Sub ServerAddLoadUpdateWithCamerasModelAndDigitalInOut()
        Dim loc As New Location()
        loc.Add("HQ")
        Dim s As New Server()
        ' Load below shows the data IP taken from the IP, the trailing backslash of the data path
        ' dropped and the location name joined in.
        Assert.True(s.Add(True, loc.LocationID, "10.0.0.5", 4, 1, 10, "D:\Video\", 11111, False, True, "ext", "/www_vi/"))
        Dim id As Integer = s.ServerID
        Dim s2 As New Server()
        Assert.True(s2.Load(id))
        Assert.Equal({"10.0.0.5", "10.0.0.5", "D:\Video", "ext", "HQ"}, {s2.IPAddress, s2.DataIPAddress, s2.DataPath, s2.ExternalIP, s2.Location.Name})
        Assert.True(s2.Update(False, loc.LocationID, "10.0.0.6", 8, 0, 20, "E:\Rec", 11112, True, "", False, "", ""))
        Assert.Equal("\\10.0.0.6\Rec", s2.RemotePath)
        Dim r As New Server()
        ' And, not AndAlso, so Add runs before AutoRemoteMode is read. With the ninth argument
        ' True, the server reports AutoRemoteMode.
        Assert.True(r.Add(True, loc.LocationID, "10.0.0.7", 4, 1, 10, "D:\Video\", 11111, True, True, "", "") And r.AutoRemoteMode)
        Dim model As New Model()
        model.Load("CAP100")
        s2.Model = model
        ' Cameras added as 2 then 1 come back from s3.Cameras ordered 1, 2.
        Assert.True(New Camera().Add(id, 2))
        Assert.True(New Camera().Add(id, 1))
        Dim dIn As New DigitaIn() With {.ServerID = id, .DINUmber = 1, .DIName = "Door", .Active = True}
        Assert.True(dIn.AutoUpdate())
        Dim dOut As New DigitaOut() With {.ServerID = id, .DONumber = 1, .DOName = "Siren", .Active = True}
        Assert.True(dOut.AutoUpdate())

        Dim s3 As New Server()
        Assert.True(s3.Load(id))
        Assert.Equal({"10.0.0.6", "10.0.0.6", "E:\Rec"}, {s3.IPAddress, s3.DataIPAddress, s3.DataPath})
        Assert.True(s3.Active = 0 And s3.AutoRemoteMode And Not s3.IsNTSC And s3.MaxConnections = 8 And s3.DefaultPort = 11112)
        Assert.Equal("CAP100", s3.Model.ModelNumber)
        Assert.Equal({1, 2}, {s3.Cameras.Item(0).CameraNumber, s3.Cameras.Item(1).CameraNumber})
        Assert.Equal("Door", s3.DIn(id, 1).DIName)
        Assert.Equal("Siren", s3.DOut(id, 1).DOName)
        Dim d As DigitaIn = s3.DIn(id, 1)
        d.DIName = "Back door"
        Assert.True(d.AutoUpdate())
        Assert.Equal("Back door", s3.DIn(id, 1, True).DIName)
    End Sub

    <Fact>
    Public Sub CameraAddLoadReloadAndFind()
        Dim s As Server = NewServer()
        Dim loc As New Location()
        loc.Add("Yard")
        Dim cam As New Camera()
        ' The third argument sets the location at creation. The new camera comes back Active with
        ' a database ID.
        Assert.True(cam.Add(s.ServerID, 5, loc.LocationID))
        Assert.True(cam.Active And cam.CameraID > 0)
        cam.Priority = 3
        cam.Hidden = True
        ' The apostrophe in the path makes AutoUpdate fail unless the value reaches SQL escaped.
        cam.OptionalDataPath = "F:\it's"
        cam.Location = loc
        Assert.True(cam.AutoUpdate())

        Dim c2 As New Camera()
        ' Looks the camera up by server and number, with 0 as the third argument. The ID found
        ' must be the one Add gave.
        Assert.True(c2.Load(s.ServerID, 5, 0))
        Assert.Equal(cam.CameraID, c2.CameraID)
        Assert.True(c2.Priority = 3 And c2.Hidden And c2.OptionalDataPath = "F:\it's" And c2.Location.Name = "Yard")
        cam.Priority = 4
        cam.AutoUpdate()
        ' ReLoad refreshes c2 from the database, picking up the priority saved through the other
        ' instance.
        Assert.True(c2.ReLoad())
        Assert.Equal(4S, c2.Priority)

        Dim found As Cameras = s.Cameras
        Assert.Equal(cam.CameraID, found.GetCamera(5).CameraID)
        ' GetCameraByID takes a Short, hence the CShort.
        Assert.Equal(5, found.GetCameraByID(CShort(cam.CameraID)).CameraNumber)
        Assert.Equal("Yard", found.GetCamera(5).Location.Name)
    End Sub

    <Fact>
    Public Sub VideoAndRecordSettingsLoadAndUpdate()
        Dim cam As New Camera()
        cam.Add(NewServer().ServerID, 1)
        Dim v As VideoSettings = cam.VideoSettings
        ' A camera with no saved video settings reports the class default.
        Assert.Equal(VideoSettings.defaultSaturation, v.Saturation)
        v.Hue = 10
        v.Sharpness = 20
        Assert.True(v.AutoUpdate())
        Dim v2 As New VideoSettings()
        Assert.True(v2.Load(cam.CameraID))
        Assert.Equal({10S, 20S}, {v2.Hue, v2.Sharpness})

        ' Record settings are added on their own. cam.RecordSetting then reads 15 and 100 from
        ' them.
        Assert.True(New RecordSetting().Add(cam.CameraID, 15, 100))
        Dim r As RecordSetting = cam.RecordSetting
        Assert.Equal({15, 100}, {CInt(r.FrameRate), r.FrameSize})
        Assert.True(r.Update(10, 200))
        Dim r2 As New RecordSetting()
        Assert.True(r2.Load(cam.CameraID, cam.CameraNumber))
        Assert.Equal({10, 200}, {CInt(r2.FrameRate), r2.FrameSize})
    End Sub

    <Fact>
    Public Sub MotionSettingAndZonesLoadAndUpdate()
        Dim cam As New Camera()
        cam.Add(NewServer().ServerID, 1)
        Assert.True(New MotionSetting().AddNew(cam.CameraID, 3, 10, 150, 12, True))
        Dim m As MotionSetting = cam.MotionSetting
        Assert.True(m.SquareSize = 12 And m.DisplayMotion)
        m.Sensitivity = 7
        Assert.True(m.AutoUpdate())
        Dim m2 As New MotionSetting()
        Assert.True(m2.Load(cam.CameraID))
        Assert.Equal(7S, m2.Sensitivity)

        ' Save on a new zone inserts it. The zone reloaded below has ZoneID > 0, and Save on it
        ' updates the row, as the Width of 5000 after the next reload shows.
        Dim z As New MotionZone(cam.CameraID) With {.X1 = 1000, .Y1 = 2000, .Width = 3000, .Height = 4000, .EventTag = "door"}
        z.Save()
        cam.ReloadMotionZones()
        z = cam.NewMotionZones(0)
        Assert.True(z.ZoneID > 0 And z.Height = 4000 And z.EventTag = "door")
        z.Width = 5000
        z.Save()
        cam.ReloadMotionZones()
        Assert.Equal(5000, CType(cam.NewMotionZones(0), MotionZone).Width)
        z.Delete()
        cam.ReloadMotionZones()
        Assert.Empty(cam.NewMotionZones)
    End Sub

    ' 006 only reads PTZ settings and only deletes presets; the rows come in through DB.
    <Fact>
    Public Sub PtzSettingLoadAndPresetDelete()
        Dim cam As New Camera()
        cam.Add(NewServer().ServerID, 1)
        ' The camera ID doubles as PTZType, which keeps the type row unique among tests sharing
        ' the fixture's data.
        Assert.True(DB.VIExecuteSQL("INSERT INTO PTZ_Types (PTZType, BriefDesc) VALUES (" & cam.CameraID & ", 'Pelco-D')", CommandType.Text))
        DB.VIExecuteSQL("INSERT INTO PTZ_Settings (CameraID, PTZAddress, COMPort, BaudRate, PTZType) VALUES (" & cam.CameraID & ", 3, 2, 4800, " & cam.CameraID & ")", CommandType.Text)
        Dim p As PTZSetting = cam.PTZSetting
        Assert.Equal({3, 2, 4800}, {p.PTZAddress, p.COMPort, p.BaudRate})
        Assert.Equal("Pelco-D", p.TypeBriefDesc)
        ' UpdatePTZ saves PTZPorts. A camera loaded afresh by server, number and ID reads back 6.
        cam.PTZPorts = 6
        Assert.True(cam.UpdatePTZ())
        Dim c2 As New Camera()
        c2.Load(cam.ServerID, 1, cam.CameraID)
        Assert.Equal(6S, c2.PTZPorts)

        DB.VIExecuteSQL("INSERT INTO PTZ_Presets (ServerID, CameraNumber, PresetNumber, PresetName) VALUES (" & cam.ServerID & ", 1, 1, 'Gate')", CommandType.Text)
        ' The preset's ID comes from the row inserted above, and DestroyMySelfFromDB deletes that
        ' row.
        Dim preset As New PTZPreset() With {.ID = CInt(DB.VIExecuteDateset("SELECT ID FROM PTZ_Presets WHERE ServerID = " & cam.ServerID, "P").Tables(0).Rows(0)(0))}
        preset.DestroyMySelfFromDB()
        Assert.Equal(0, Count("SELECT * FROM PTZ_Presets WHERE ServerID = " & cam.ServerID))
    End Sub

    <Fact>
    Public Sub ServerTVOutputsLoad()
        Dim s As Server = NewServer()
        For Each row As Object() In {New Object() {"1,2,3", 5.5, 1}, New Object() {"4", 10.0, 2}}
            ' ExecuteNonQuery needs the connection open, so it comes open from VISQLCommand. The
            ' loop closes it after each insert.
            Using cmd As SqlCommand = DB.VISQLCommand()
                cmd.CommandText = "INSERT INTO TVOUT (ServerID, CamNums, TickTime, CamMaxNum) VALUES (@ServerID, @CamNums, @TickTime, @CamMaxNum)"
                cmd.Parameters.AddWithValue("@ServerID", s.ServerID)
                cmd.Parameters.AddWithValue("@CamNums", row(0))
                cmd.Parameters.AddWithValue("@TickTime", row(1))
                cmd.Parameters.AddWithValue("@CamMaxNum", row(2))
                cmd.ExecuteNonQuery()
                cmd.Connection.Close()
            End Using
        Next
        s.LoadTVOUT()
        ' Each entry reads as camera list, frequency and channel. TickTime 10.0 prints as 10.
        Assert.Equal({"1,2,3|5.5|1", "4|10|2"}, s.TVOUTList.Cast(Of TVOUTClass)().Select(Function(t) t.CamList & "|" & t.Frequency & "|" & t.ChannelNumber))
    End Sub

    ' Not found: False and empty values. Database unreachable: the same, with the error in Ex.
    <Fact>
    Public Sub NothingFoundOrDatabaseUnreachable()
        Dim loc As New Location()
        ' A missing ID gives False and leaves Name as an empty string, not Nothing.
        Assert.False(loc.Load(99999))
        Assert.Equal("", loc.Name)
        Assert.False(New Server().Load(99999))
        Assert.False(New Camera().Load(99, 99, 99999))

        ' Port 0 gets a free port, and stopping the listener leaves it with no listener. The
        ' connection then fails, and Connect Timeout=2 limits the wait.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Reg.VISetRegistryValue("DataConnectionString", "SERVER=127.0.0.1," & port & ";Database=Insight;UID=sa;PWD=x;Connect Timeout=2")
        Assert.False(VI.CheckSQLServer())
        ' Load returns False just as for a missing row, but Ex holds the error.
        Assert.False(loc.Load(1))
        Assert.NotNull(loc.Ex)
        Dim cam As New Camera()
        Assert.False(cam.Load(1, 1, 1))
        Assert.NotNull(cam.Ex)
        ' VIExecuteDateset returns Nothing instead of throwing when the database cannot be
        ' reached.
        Assert.Null(DB.VIExecuteDateset("SELECT 1", "T"))
    End Sub
End Class
