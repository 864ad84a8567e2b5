Imports System.Data
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading.Tasks
Imports ElviVex.Management

' 006's database jobs, part 2: IP servers and cameras, users and permissions, layouts, digital I/O,
' facility maps and the motion e-mail queries, against the SQL Server stand-in. Rows that no 006
' class writes (camera types, permissions, input links, motion logs) come in through DB.
<Collection("Registry")>
Public Class ManagementRecordsTests
    Inherits DatabaseTestsBase

    ''' <summary>
    ''' The SqlServerFixture shared by the "Registry" collection is passed on to the base class.
    ''' </summary>
    Public Sub New(ByVal server As SqlServerFixture)
        MyBase.New(server)
    End Sub

    Private Shared Function Scalar(ByVal sql As String) As Integer
        ' This reads the first column of the first row of table "T" as an Integer, and it throws
        ' if the query returns no row.
        Return CInt(DB.VIExecuteDateset(sql, "T").Tables(0).Rows(0)(0))
    End Function

    ' An IP server with one camera of a PTZ type whose snapshot path is /jpg/image.jpg.
    Private Shared Function NewIPServer(ByRef cam As IPCamera) As IPServer
        ' LocalDataPath ends in a backslash, but the read-back expects it without one.
        Dim s As New IPServer() With {.ServerName = "NVR", .IPAddress = "10.0.0.9", .LocalDataPath = "D:\Rec\", .RemoteDataPath = "\\nvr\rec"}
        Assert.True(s.CreateNew())
        ' The camera type row is inserted directly, and its new TypeID is read back with MAX.
        DB.VIExecuteSQL("INSERT INTO IP_CameraTypes (TypeKey, URL, isPTZ) VALUES ('axis2100', '/jpg/image.jpg', 1)")
        ' RecordType 3 is read back later as RECORDMOTION.
        cam = New IPCamera() With {.CameraName = "Door", .IPAddress = "10.0.0.20", .HTTPPort = 8080, .RecordType = 3,
                                   .TypeID = Scalar("SELECT MAX(TypeID) FROM IP_CameraTypes"), .IPServerID = s.ServerID}
        ' AutoUpdate must store the camera and give it the CameraID that every later query uses.
        Assert.True(cam.AutoUpdate())
        ' This links the camera to the server, so the server's IPCameras can find it by ID.
        cam.UpdateBelongsServer()
        Return s
    End Function

    <Fact>
    Public Sub IPServerCamerasTypesAndSettings()
        Dim cam As IPCamera = Nothing
        Dim s As IPServer = NewIPServer(cam)
        s.CommandPort = 11111
        ' The spaces around the value are expected to be gone after the round trip, leaving "ext".
        s.ExternalIP = " ext "
        s.Active = False
        Assert.True(s.AutoUpdate())
        Dim back As New IPServer()
        Assert.True(back.LoadData(s.ServerID))
        Assert.Equal({"NVR", "D:\Rec", "ext"}, {back.ServerName, back.LocalDataPath, back.ExternalIP})
        Assert.True(back.CommandPort = 11111 And Not back.Active)
        ' The eleven-argument overload loads from its arguments instead of the table. Identity
        ' joins the host and the ID with an underscore, giving host_7.
        Assert.True(back.LoadData(7, "A", "host", 1, 2, 3, "L", "R", 4, 5, "p"))
        Assert.Equal("host_7", back.Identity)

        Dim c As IPCamera = s.IPCameras.GetIPCamera(cam.CameraID)
        ' FullIPAddress is the camera's IP address and its HTTPPort joined by a colon.
        Assert.Equal("10.0.0.20:8080", c.FullIPAddress)
        Assert.Equal(IPRecordType.RECORDMOTION, c.IPRecordType)
        ' Both flags are expected to be true for a type row stored with isPTZ 1.
        Assert.True(c.IPCType.IsPTZ And c.IPCType.IsPreset)
        cam.RecordType = IPRecordType.RECORDOFF
        cam.AutoUpdate()
        ' c is a separate object, so it sees RECORDOFF only after LoadRecordType reads the saved
        ' type again.
        c.LoadRecordType()
        Assert.Equal(IPRecordType.RECORDOFF, c.IPRecordType)
        Dim c2 As New IPCamera()
        Assert.True(c2.LoadData(cam.CameraID))
        Assert.Equal("Door", c2.CameraName)
        c2.RecordAudio = True
        ' After c2 sets RecordAudio, c is expected to read True as well, although it was loaded
        ' before the change.
        Assert.True(c.RecordAudio)

        Dim url As String = "", user As String = "", pw As String = ""
        VI.GetIPSettings(cam.CameraID, url, user, pw)
        Assert.Equal("http://10.0.0.20:8080/jpg/image.jpg", url)
        Assert.Equal(url, VI.GetIPSettings(cam.CameraID))

        Dim log As New IPMotionLog(cam.CameraID, "Door")
        ' The two entries start two seconds apart, and their file names differ only in letter
        ' case.
        Assert.True(log.UpdateMotionLog(#5/1/2031 10:00:00 AM#, 10, "a.avi", 5))
        Assert.True(log.UpdateMotionLog(#5/1/2031 10:00:02 AM#, 14, "A.AVI", 3))
        ' 2000 is the two seconds between the starts in milliseconds; 5 covers frames 10 through
        ' 14 counted inclusively; 5 is the higher of the percentages 5 and 3.
        Assert.Equal({2000.0, 5.0, 5.0}, {log.Duration(), log.PeriodFrameNumber(), log.HighMotionPercent})
    End Sub

    <Fact>
    Public Sub VIUserLogInLoadAndCameraPermissions()
        Dim cam As IPCamera = Nothing
        Dim ip As IPServer = NewIPServer(cam)
        ' A new user is built with ID 0, and AutoUpdate must give it the UserID used below.
        Dim u As New VIUser(0) With {.UserName = "ann", .Password = "pw1", .FullName = "Ann", .PermissionType = VIUser.Permission_types.Manager}
        Assert.True(u.AutoUpdate())
        ' This grants viewing and playback on camera number 2 of server 4.
        DB.VIExecuteSQL("INSERT INTO UserPermissions (UserID, ServerID, CameraNumber, AllowViewing, AllowPlayBack) VALUES (" & u.UserID & ", 4, 2, 1, 1)")
        ' The IP camera row grants only PTZ.
        DB.VIExecuteSQL("INSERT INTO IP_UserPermissions (UserID, CameraID, AllowPTZ) VALUES (" & u.UserID & ", " & cam.CameraID & ", 1)")

        Dim v As New VIUser(0)
        Assert.False(v.Verify("ann", "wrong"))
        ' A wrong password gives 0 rather than a user ID.
        Assert.Equal(0, VIUser.UserVerify("ann", "wrong", ""))
        Assert.True(v.Verify("ann", "pw1"))
        Assert.Equal(VIUser.Permission_types.Manager, v.PermissionType)
        Assert.Equal(u.UserID, VIUser.UserVerify("ann", "pw1", ""))
        Assert.True(v.CheckPermission(4, 2).AllowPlayback)
        ' AllowViewing is false because the IP permission row set only AllowPTZ.
        Assert.True(v.AllowPTZ(cam) And Not v.AllowViewing(cam))

        Dim l As New VIUser(u.UserID)
        Assert.Equal(VIUser.Permission_types.Manager, l.PermissionType)
        Dim p As String = l.PermissionString()
        ' Entries take the form kind-server-camera between commas. The IP camera's entry uses its
        ' server ID plus IPServerOffset, so it never collides with server 4.
        Assert.Equal(",1-4-2,3-4-2,2-" & (ip.ServerID + VIPublic.IPServerOffset) & "-" & cam.CameraID & ",", p)
        Assert.True(VI.HavePermision(p, "3", 4, 2))
        ' Kind "2" exists only under the offset IP server ID, not under server 4, camera 2.
        Assert.False(VI.HavePermision(p, "2", 4, 2))
    End Sub

    <Fact>
    Public Sub UserPermissionsLayoutsAndBypass()
        Dim u As New User()
        ' Find returns True for a name on server 4 before anything is stored, and later for a name
        ' that is never stored.
        Assert.True(u.Find("", "bob", 4))
        u.AllowViewing(4) = True
        u.IsAdmin(4) = True
        Assert.True(u.AutoUpdate(4))
        Assert.Empty(u.Layouts(4))
        ' The layout added with True is the one that DefaultLayout returns after reloading.
        Assert.Equal("Front", u.AddLayout("Front", 4, True).LayoutName)

        Dim b As New User()
        Assert.True(b.Load("", "bob", 4))
        Assert.True(b.AllowViewing(4) And b.IsAdmin(4) And Not b.AllowPlayBack(4))
        ' Permissions are kept per server, and server 5 was given none.
        Assert.False(b.AllowViewing(5))
        Assert.Equal("Front", b.DefaultLayout(4).LayoutName)
        Assert.Equal(1, b.Layouts(4).Count)
        Assert.True(b.Find("", "bob", 4) And b.Find("", "carl", 4))
        Reg.VISetRegistryValue("BypassSecurity", "1")
        ' With BypassSecurity set to "1", a fresh User with nothing loaded still allows playback.
        Assert.True(New User().AllowPlayBack(5))
    End Sub

    <Fact>
    Public Sub DemoUserVerify()
        Dim d As New DemoUser() With {.UserName = "demo", .Password = "pw", .CompanyName = "Acme", .PhoneNunber = "555"}
        Assert.True(d.AutoUpdate())
        Dim v As New DemoUser()
        Assert.True(v.Verify("demo", "pw"))
        ' AccessCount reads 1 after one successful Verify.
        Assert.Equal({"Acme", "555", "1"}, {v.CompanyName, v.PhoneNunber, v.AccessCount.ToString()})
    End Sub

    <Fact>
    Public Sub LayoutAddCamerasLoad()
        Dim s As New Server()
        s.Add(True, 0, "127.0.0.1", 4, 0, 10, "D:\Video\", 11111, False, True, "", "")
        Dim cam As New Camera()
        cam.Add(s.ServerID, 1)
        Dim l As New Layout()
        ' The apostrophe in the name checks that the quote survives being written and read back.
        Assert.True(l.Add(7, s.ServerID, "Lobby's", False))
        Assert.True(l.AddCamera(cam))
        Dim back As New Layout()
        Assert.True(back.Load(CInt(l.LayoutID)))
        Assert.Equal({"Lobby's", s.ServerID.ToString()}, {back.LayoutName, back.ServerID.ToString()})
        Assert.Equal(cam.CameraID, back.Cameras.Item(0).CameraID)
        Dim d As New Layout()
        ' The overload that takes a string is also expected to fill Cameras.
        d.LoadData(CInt(l.LayoutID), "x")
        Assert.Equal(1, d.Cameras.Count)
    End Sub

    <Fact>
    Public Sub DigitalInOutAndTimedOutput()
        ' ServerID 300 appears only in this test, so the cross join in the link insert pairs just
        ' these two rows.
        Dim dIn As New DigitaIn() With {.ServerID = 300, .DINUmber = 1, .DIName = "Door", .Active = True}
        Dim dOut As New DigitaOut() With {.ServerID = 300, .DONumber = 2, .DOName = "Siren", .Active = True}
        Assert.True(dIn.AutoUpdate() And dOut.AutoUpdate())
        DB.VIExecuteSQL("INSERT INTO DigitalInOut (DIID, DOID, Duration) SELECT i.DIID, o.DOID, 5 FROM DigitalIn i, DigitalOut o WHERE i.ServerID = 300 AND o.ServerID = 300")
        Dim o As New DigitaOut()
        Assert.True(o.Load(300, 2, 0))
        Assert.Equal("Siren", o.DOName)
        Dim i As New DigitaIn()
        Assert.True(i.Load(300, 1, 0))
        ' ControlNumber comes back equal to DINUmber, 1.
        Assert.Equal(1, i.ControlNumber)
        ' The loaded input carries its link to the output, with the output's DOID and a Duration
        ' of 5.
        Assert.Equal({o.DOID, 5}, {CType(i.m_InBoundOut(0), DigitalInOutControl).DOID, CType(i.m_InBoundOut(0), DigitalInOutControl).Duration})

        Dim ctl As New DigitaOutControl()
        Dim level As Boolean
        ctl.SetStatus(2, 0)
        ' The first call after SetStatus reports an action with level True.
        Assert.True(ctl.HaveAction(level) And level)
        Threading.Thread.Sleep(20)
        ' After 20 ms a second action is reported, and the next assertion needs its level to be
        ' False.
        Assert.True(ctl.HaveAction(level))
        ' Or, not OrElse, is used, so level (still from the last call) is read first and
        ' HaveAction still runs; that third call must return False.
        Assert.False(level Or ctl.HaveAction(level))
    End Sub

    <Fact>
    Public Sub FacilityMapItemsAndImages()
        Dim m As New MLFacilityMap() With {.FacilityName = "Lobby", .ShowType = 2, .Width = 640, .Height = 480}
        ' After loading, LinkName is "Front" and LayoutCameraString is "1,2", both taken from this
        ' semicolon-separated value.
        Dim item As New MLFacilityMapItem() With {.X = 5, .Y = 6, .LayoutData = "Front;0;2;1,2"}
        item.LinkType = MLFacilityMapItem.ItemType.Layout_Item
        m.AddMapItem(item)
        ' The map and its item are stored before the image bodies and the default flag are set.
        m.AutoUpdate(True)
        Dim body As Byte() = Enumerable.Range(0, 100).Select(Function(x) CByte(x)).ToArray()
        m.ImageBody = body
        ' The reversed copy makes a mix-up between ImageOut and ImageBody show up on read-back.
        m.ImageOut = body.Reverse().ToArray()
        m.SetDefault()

        Dim back As New MLFacilityMap(m.FaciMapID, "")
        Assert.Equal({"Lobby", "2", "True"}, {back.FacilityName, back.ShowType.ToString(), back.ShowDefault.ToString()})
        Assert.Equal(body, back.ImageBody)
        Assert.Equal(body.Reverse().ToArray(), back.ImageOut)
        Dim it As MLFacilityMapItem = CType(back.FacilityMapItems()(0), MLFacilityMapItem)
        Assert.Equal({"Front", "1,2", "6"}, {it.LinkName, it.LayoutCameraString, it.Y.ToString()})
        ' FacilityMapNode keeps the very same item object, not a copy.
        Assert.Same(it, New FacilityMapNode(it, 1, 2).FacilityMapItem)

        ' Items read Reserved through the map's own connection, and a map whose queries get no
        ' connection comes out empty.
        Dim conn As String = Reg.VIGetRegistryValue("DataConnectionString")
        ' The registry connection is cleared, so only a map given conn explicitly can still reach
        ' the database.
        Reg.VISetRegistryValue("DataConnectionString", "")
        it = CType(New MLFacilityMap(m.FaciMapID, conn).FacilityMapItems()(0), MLFacilityMapItem)
        Assert.Equal("1,2", it.LayoutCameraString)
        ' With no connection passed and the registry value empty, the map has no items.
        Assert.Empty(New MLFacilityMap(m.FaciMapID).FacilityMapItems())
    End Sub

    ' One message from SmtpMail (always port 25) to a listener on 127.0.0.1; what followed DATA.
    Private Shared Function MailBody(ByVal send As Func(Of Boolean)) As String
        Dim l As New TcpListener(IPAddress.Loopback, 25)
        l.Start()
        ' The task serves one connection. It answers 354 to DATA and 250 to other commands, stops
        ' at QUIT, and returns the lines between DATA and the dot.
        Dim t As Task(Of String) = Task.Run(
            Function()
                Dim sb As New StringBuilder()
                Using c = l.AcceptTcpClient(), st = c.GetStream(), r As New StreamReader(st), w As New StreamWriter(st)
                    w.AutoFlush = True
                    w.Write("220 x" & vbCrLf)
                    Dim inData As Boolean = False
                    Dim line As String = r.ReadLine()
                    While line IsNot Nothing AndAlso Not line.StartsWith("QUIT")
                        If inData Then
                            If line = "." Then inData = False : w.Write("250 ok" & vbCrLf) Else sb.AppendLine(line)
                        Else
                            ' Every command outside a message is answered, and only DATA switches
                            ' into message mode.
                            inData = line.StartsWith("DATA")
                            w.Write(If(inData, "354 go", "250 ok") & vbCrLf)
                        End If
                        line = r.ReadLine()
                    End While
                    w.Write("221 bye" & vbCrLf)
                End Using
                Return sb.ToString()
            End Function)
        Try
            Assert.True(send())
            ' If the task does not finish within five seconds, an empty string comes back, so the
            ' Contains assertions fail instead of the test hanging.
            Return If(t.Wait(5000), t.Result, "")
        Finally
            ' Stopping the listener frees port 25 for the next MailBody call.
            l.Stop()
        End Try
    End Function

    <Fact>
    Public Sub MotionMailsListNewMotion()
        Dim s As New Server()
        s.Add(True, 0, "127.0.0.1", 4, 0, 10, "D:\Video\", 11111, False, True, "", "")
        Dim cam As New Camera()
        cam.Add(s.ServerID, 3)
        DB.VIExecuteSQL("UPDATE CM_Cameras SET CameraName = 'Gate' WHERE CameraID = " & cam.CameraID)
        ' This motion row starts five seconds after since, so it belongs in the mail.
        DB.VIExecuteSQL("INSERT INTO CM_MotionLog (CameraID, FileName, StartTime, Duration, Frame) VALUES (" & cam.CameraID & ", 'g.avi', '2031-05-01 10:00:05', 4, 41)")
        Dim ipCam As IPCamera = Nothing
        Dim ip As IPServer = NewIPServer(ipCam)
        ' One IP motion row starts before since and one after it; only the later one may be
        ' listed.
        For Each start As String In {"2031-05-01 09:00:00", "2031-05-01 10:00:07"}
            DB.VIExecuteSQL("INSERT INTO IP_MotionLog (CameraID, FileName, StartTime, Duration, Frame) VALUES (" & ipCam.CameraID & ", 'd.avi', '" & start & "', 2, 77)")
        Next
        Dim since As Date = #5/1/2031 10:00:00 AM#

        ' The camera list "1,3" includes camera number 3, which the motion row belongs to.
        Dim m As String = MailBody(Function() Email.SendMotionEmail("ops@site.test", "vs@site.test", "Motion", "127.0.0.1", s.ServerID, "1,3", since))
        ' Each motion appears as an HTML table row of time, duration, frame and camera name.
        Assert.Contains("<td>10:00:05</td><td>4</td><td>41</td><td>Gate", m)
        ' Passing the IP server ID plus IPServerOffset makes SendMotionEmail report on IP cameras,
        ' and the mail names that IP server.
        m = MailBody(Function() Email.SendMotionEmail("ops@site.test", "vs@site.test", "Motion", "127.0.0.1", ip.ServerID + VIPublic.IPServerOffset, CStr(ipCam.CameraID), since))
        Assert.Contains("Video Server: NVR", m)
        ' SendIPMotionEmail takes the plain IP server ID and lists motions as space-aligned text
        ' columns.
        m = MailBody(Function() Email.SendIPMotionEmail("ops@site.test", "vs@site.test", "Motion", "127.0.0.1", ip.ServerID, CStr(ipCam.CameraID), since))
        Assert.Contains("10:00:07   2        77    Door", m)
        Assert.DoesNotContain("09:00:00", m)

        ' With the database out of reach, no alert goes out and the caller is told so.
        Reg.VISetRegistryValue("DataConnectionString", "")
        ' With the connection string cleared, both senders return False.
        Assert.False(Email.SendMotionEmail("ops@site.test", "vs@site.test", "Motion", "127.0.0.1", s.ServerID, "1,3", since))
        Assert.False(Email.SendIPMotionEmail("ops@site.test", "vs@site.test", "Motion", "127.0.0.1", ip.ServerID, CStr(ipCam.CameraID), since))
    End Sub
End Class
