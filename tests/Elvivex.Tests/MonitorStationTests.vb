Imports Elvivex.LIB
Imports Elvivex.UI
Imports MonitorStation

' The Monitor Station (002): its screens through their own controls and handlers; server jobs
' against the video-server stand-in.
Public Class MonitorStationTests

    ''' <summary>
    ''' Searches all descendants and takes the first match. A missing name throws
    ''' IndexOutOfRangeException, and a wrong type throws InvalidCastException, so a renamed control
    ''' fails at the lookup.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ctl As Control, name As String) As T
        Return DirectCast(ctl.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Server(name As String, video As VideoServer.VideoServer) As LocalServerItem
        Dim lsi As New LocalServerItem With {.Name = name}
        lsi.Server.ServerName = name
        lsi.Server.IPAddress = "127.0.0.1"
        ' The port is read from the running video server, so the station's command connection
        ' reaches it.
        lsi.Server.CommandPort = video.Port
        Return lsi
    End Function

    ''' <summary>
    ''' Clicks an entry of the station's Screens menu; the job gets the modal window it opens
    ''' and closes it. A form an earlier test disposed may still be sent a paint in that window's
    ''' loop; Mono would answer its ObjectDisposedException by closing every window.
    ''' </summary>
    Friend Shared Function ClickScreen(ms As MonitorStationEx, entry As String, job As Action(Of Form)) As Form
        Dim frm As Form = Nothing
        ' Only ObjectDisposedException is swallowed; any other UI-thread exception is rethrown, so
        ' real failures in the window still surface.
        Dim stale As Threading.ThreadExceptionEventHandler = Sub(o, e) If Not TypeOf e.Exception Is ObjectDisposedException Then Throw e.Exception
        AddHandler Application.ThreadException, stale
        ' The timer ticks on the UI thread inside the modal loop that PerformClick starts; 300 ms
        ' gives the window time to open before the job runs.
        Using tmr As New Timer With {.Interval = 300}
            AddHandler tmr.Tick, Sub()
                                     tmr.Stop()
                                     ' The modal window is taken to be the last open form.
                                     frm = Application.OpenForms(Application.OpenForms.Count - 1)
                                     job(frm)
                                 End Sub
            tmr.Start()
            ' PerformClick returns only once the modal window closes, so the job must close it or
            ' the test hangs. First throws if no entry has that text. If the entry opens nothing,
            ' the timer is disposed before it ticks and Nothing is returned.
            DirectCast(ms.MainMenuStrip.Items(0), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = entry).PerformClick()
        End Using
        ' The handler is removed so later tests' exceptions are not filtered.
        RemoveHandler Application.ThreadException, stale
        Return frm
    End Function

    ''' <summary>
    ''' Runs a job with the station's settings under a test key, then puts the key back.
    ''' </summary>
    Private Shared Sub WithSettings(job As Action)
        ' SetConfigMode replaces Reg.VI_REG_KEY, so the old key is kept and put back in Finally.
        ' The config mode itself stays Registry afterwards.
        Dim key As String = ElviVex.Management.Reg.VI_REG_KEY
        VIConfig.SetConfigMode(VIConfig.ConfigSource.Registry, "Software\ElviVex\Tests\MonitorStation", "")
        Try
            job()
        Finally
            ElviVex.Management.Reg.VI_REG_KEY = key
        End Try
    End Sub

    <Fact>
    Public Sub SplashSetsConfigModeAndBranding()
        ' OEM is switched on first; the test then expects IsOEM to be False once the splash is
        ' built, with the plain product name on the label.
        OEMControl.glbOEMControl.OEMEnabled = True
        WithSettings(Sub()
                         Using frm As New MonitorStationInitialization
                             Assert.Equal("Software\ElviVex\Monitor Station", ElviVex.Management.Reg.VI_REG_KEY)
                             Assert.False(OEMControl.IsOEM())
                             Assert.Equal("Monitor Station", Find(Of Label)(frm, "lblProduct").Text)
                             Assert.NotNull(Find(Of PictureBox)(frm, "picCompany").BackgroundImage)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub ServerSetupSavesServerAndTreeShowsIt()
        WithSettings(Sub()
                         ' An empty LocalServers value gives an empty list, so the server added
                         ' below becomes the first item and the first child node.
                         VIConfig.VISetConfigureValue("LocalServers", "")
                         Dim aryLsi As ArrayList = LocalServerItem.GetLocalServerItems()
                         Dim tv As New TreeView
                         ' The tree node and the dialog share aryLsi, so the dialog's additions
                         ' show up in the tree.
                         tv.Nodes.Add(New MonitorServersTreeNode(aryLsi))
                         Using dlg As New ServerSetupSingleForm(tv, aryLsi)
                             dlg.SetMode(ServerSetupSingleForm.ServerSetupMode.SetupServers)
                             dlg.Show()
                             Find(Of TextBox)(dlg, "txtName").Text = "Lobby"
                             Find(Of TextBox)(dlg, "txtAddress").Text = "127.0.0.1"
                             Find(Of NumericUpDown)(dlg, "numPort").Value = 11112
                             Find(Of Button)(dlg, "btnAdd").PerformClick()
                             Find(Of Button)(dlg, "btnOK").PerformClick()
                         End Using
                         Assert.Equal("Lobby", tv.Nodes(0).Nodes(0).Text)
                         ' Re-reading from settings proves that OK saved the server; its unique ID
                         ' is the address and the port joined by ':'.
                         Assert.Equal("127.0.0.1:11112", DirectCast(LocalServerItem.GetLocalServerItems()(0), LocalServerItem).Server.UniqueServerID)

                         ' Without SetMode there is no page, and OK only closes.
                         Using dlg As New ServerSetupSingleForm(tv, aryLsi)
                             dlg.Show()
                             Find(Of Button)(dlg, "btnOK").PerformClick()
                             Assert.False(dlg.Visible)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub ServerConnectedBeforeSetupOkStaysConnectedInTheTree()
        ' Start returns the server itself, so it can be stored in one line; Stop runs in Finally
        ' so the listener never outlives the test.
        Dim video As VideoServer.VideoServer = New VideoServer.VideoServer(0, Nothing).Start()
        Try
            WithSettings(Sub()
                             Dim aryLsi As New ArrayList From {Server("Lobby", video)}
                             Dim tv As New TreeView
                             Dim tn As New MonitorServersTreeNode(aryLsi)
                             tv.Nodes.Add(tn)
                             ' The tree connects to the server before the dialog opens. After Add
                             ' and OK with no edits, the node must keep WindowText, the colour it
                             ' had while connected.
                             tn.MonitorUpdateStatus()
                             Using dlg As New ServerSetupSingleForm(tv, aryLsi)
                                 dlg.SetMode(ServerSetupSingleForm.ServerSetupMode.SetupServers)
                                 dlg.Show()
                                 Find(Of Button)(dlg, "btnAdd").PerformClick()
                                 Find(Of Button)(dlg, "btnOK").PerformClick()
                             End Using
                             Assert.Equal(SystemColors.WindowText, tn.Nodes(0).ForeColor)
                         End Sub)
        Finally
            video.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub DoorStateActionSaysTheServerKnowsNoDoors()
        WithSettings(Sub()
                         ' LocalServers holds "name;address;port" entries, joined by '|' when
                         ' there are more.
                         VIConfig.VISetConfigureValue("LocalServers", "Lobby;127.0.0.1;11111")
                         Using ms As New MonitorStationEx
                             Dim frm As Form = ClickScreen(ms, "Door State Action", Sub(f) f.Close())
                             ' Mono's message box keeps its text in msgbox_text.
                             Assert.Equal("Lobby knows no doors.", frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub GroupKeepsTheChosenServers()
        Dim aryLsi As New ArrayList
        For Each strName As String In {"North", "South", "East"}
            aryLsi.Add(New LocalServerItem With {.Name = strName})
        Next
        Dim sgn As ServersGroupNode
        Using dlg As New GroupsAddNew(aryLsi)
            dlg.Show()
            Find(Of CheckedListBox)(dlg, "clbServers").SetItemChecked(0, True)
            Find(Of CheckedListBox)(dlg, "clbServers").SetItemChecked(2, True)
            ' Items 0 and 2 are checked, so the group holds North and East, in list order.
            sgn = New ServersGroupNode("Outside", dlg.GetSelectedArray())
        End Using
        Using dlg As New GroupsAddNew(aryLsi)
            dlg.Show()
            ' SetProperties restores the group's name, the title and the checks from the node.
            dlg.SetProperties(sgn)
            Assert.Equal("Outside - Group Properties", dlg.Text)
            Assert.Equal("Outside", Find(Of TextBox)(dlg, "txtGroupName").Text)
            Assert.Equal({"North", "East"}, Find(Of CheckedListBox)(dlg, "clbServers").CheckedItems.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub LayoutCycleAddsRemovesAndMovesLayouts()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "MonitorStationLayouts")
        ' CreateDirectory does nothing if the folder exists. The empty files are enough, because
        ' standard layouts are listed by file name without the extension.
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "Grid4.xml"), "")
        IO.File.WriteAllText(IO.Path.Combine(folder, "Grid9.xml"), "")
        Dim lsi As New LocalServerItem With {.Name = "S1"}
        lsi.Server.ServerName = "S1"
        ' A custom layout shows as "server\layout", here "S1\Lobby", and its LayoutType 4 becomes
        ' the item's LayoutGrid.
        lsi.LayoutArray.Add(New LayoutClass With {.Name = "Lobby", .Cameras = "1,2", .LayoutType = 4})
        WithSettings(Sub()
                         VIConfig.VISetConfigureValue("LayoutPath", folder)
                         Using dlg As New CustomLayoutCycle(New ArrayList From {lsi})
                             dlg.Show()
                             Dim lvStandard = Find(Of ListBox)(dlg, "lvStandard"), lvCycle = Find(Of ListBox)(dlg, "lvCycleOrder")
                             Dim Pick = Sub(lst As ListBox, i As Integer, btn As String)
                                            lst.SelectedIndex = i
                                            Find(Of Button)(dlg, btn).PerformClick()
                                        End Sub
                             Dim Names = Function() dlg.GetLayouts().Cast(Of Object)().Select(Function(o) o.ToString())
                             Pick(lvStandard, 0, "btnAdd")
                             Pick(Find(Of ListBox)(dlg, "lvCustom"), 0, "btnAddCustom")
                             Pick(lvStandard, 1, "btnAdd")
                             Assert.Equal({"Grid4", "S1\Lobby", "Grid9"}, Names())
                             ' The cycle list holds its own item objects, not the ones in the
                             ' standard list.
                             Assert.NotSame(lvStandard.Items(0), lvCycle.Items(0))
                             Assert.Equal(4, DirectCast(lvCycle.Items(1), CustomLayoutCycle.MyListboxItem).LayoutGrid)
                             ' From [Grid4, S1\Lobby, Grid9], Up on index 2 gives [Grid4, Grid9,
                             ' S1\Lobby]; Down on index 0 then gives [Grid9, Grid4, S1\Lobby];
                             ' Remove on index 1 leaves [Grid9, S1\Lobby].
                             Pick(lvCycle, 2, "btnUp")
                             Pick(lvCycle, 0, "btnDown")
                             Assert.Equal({"Grid9", "Grid4", "S1\Lobby"}, Names())
                             Pick(lvCycle, 1, "btnRemove")
                             Assert.Equal({"Grid9", "S1\Lobby"}, Names())
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub LicenceViewShowsServerCountsAndUnknownWhenNotConnected()
        Dim video As VideoServer.VideoServer = New VideoServer.VideoServer(0, Nothing).Start()
        video.MaxCameras = 8
        ' One recording camera against a maximum of 8 gives the row counts 8, 1 and 8 - 1 = 7.
        video.Cameras(3) = VITypes.RecordingType.AlwaysOn
        Try
            Dim online As LocalServerItem = Server("Stand-in", video)
            ' UpdateStatus fills the item from the video server before the view reads it; the
            ' second item is never updated, so its counts show "Unknown" and its last cell is
            ' empty.
            Call New ServerItem(online).UpdateStatus()
            Using dlg As New ServerLicenseView(New ArrayList From {online, New LocalServerItem With {.Name = "Offline"}})
                dlg.Show()
                Dim rows = Find(Of DataGridView)(dlg, "dgLicense").Rows
                Dim Cells = Function(i As Integer) rows(i).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value))
                Assert.Equal({"Stand-in", "8", "1", "7", "VS-STANDIN-1"}, Cells(0))
                Assert.Equal({"Offline", "Unknown", "Unknown", "Unknown", Nothing}, Cells(1))
            End Using
        Finally
            video.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ChangeRecordTypeSavesTheTypeToTheServer()
        Dim video As VideoServer.VideoServer = New VideoServer.VideoServer(0, Nothing).Start()
        Try
            Dim cam As New Camera With {.CameraID = 5, .CameraName = "Gate", .RecordingType = VITypes.RecordingType.AlwaysOn}
            Using dlg As New ChangeRecordType With {.Cam = cam, .LSI = Server("Stand-in", video)}
                dlg.Show()
                ' The dialog preselects the radio button that matches the camera's current type.
                Assert.True(Find(Of RadioButton)(dlg, "rdoAlways").Checked)
                Find(Of RadioButton)(dlg, "rdoMotion").Checked = True
                Find(Of Button)(dlg, "btnOk").PerformClick()
                Assert.Equal(DialogResult.OK, dlg.DialogResult)
            End Using
            Dim saved As Object = Nothing
            ' The change reaches the server asynchronously, so the test polls up to 100 × 50 ms,
            ' about 5 s, under the same lock the server uses. If it never arrives, saved stays
            ' Nothing and the assertion fails.
            For i As Integer = 1 To 100
                SyncLock video.Cameras
                    If video.Cameras.TryGetValue(5, saved) Then Exit For
                End SyncLock
                Threading.Thread.Sleep(50)
            Next
            Assert.Equal(CObj(VITypes.RecordingType.MotionOnly), saved)
        Finally
            video.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub UpgradeCheckFindsANewerServerAfterAnOlderOne()
        ' The station is version 1.0.0.0 (its project file).
        Dim WithVersion = Function(strVersion As String)
                              Dim lsi As New LocalServerItem
                              lsi.Server.Version = strVersion
                              Return lsi
                          End Function
        ' An older server alone does not trigger an upgrade; a newer one does even when an older
        ' one comes first in the list, so the check does not stop at the first entry.
        Assert.False(UpgradeProduct.NeedToUpgrade(New ArrayList From {WithVersion("0.9.0.0"), WithVersion("1.0.0.0")}))
        Assert.True(UpgradeProduct.NeedToUpgrade(New ArrayList From {WithVersion("0.9.0.0"), WithVersion("1.0.1.0")}))
    End Sub

    <Fact>
    Public Sub EventSearchReturnsTheTimesAndTypeChosen()
        ' The control is hosted in a shown form so its child controls are created before they are
        ' set.
        Using frm As New Form, es As New EventSearch
            frm.Controls.Add(es)
            frm.Show()
            Find(Of DateTimePicker)(es, "dtStart").Value = #1/2/2024 8:00:00 AM#
            Find(Of DateTimePicker)(es, "dtEnd").Value = #1/2/2024 5:30:00 PM#
            Find(Of ComboBox)(es, "cboEventType").SelectedIndex = 0
            Assert.Equal(#1/2/2024 8:00:00 AM#, es.StartTime)
            Assert.Equal(#1/2/2024 5:30:00 PM#, es.EndTime)
            ' Combo index 0 maps to VideoLost.
            Assert.Equal(VITypes.VideoFilesLogType.VideoLost, es.EventType)
        End Using
    End Sub

    <Fact>
    Public Sub PlateSearchClipCommandsSetStartAndEnd()
        Dim dtStart As Date = #3/4/2024 9:15:00 AM#, dtEnd As Date = #3/4/2024 9:20:30 AM#
        Using frm As New Form, lpr As New LPRSearch
            frm.Controls.Add(lpr)
            frm.Show()
            lpr.CreateClipEvent(New CreateAClipCommand With {.Command = CreateAClipCommand.CommandType.Start_Clip, .CommandObject = dtStart})
            lpr.CreateClipEvent(New CreateAClipCommand With {.Command = CreateAClipCommand.CommandType.End_Clip, .CommandObject = dtEnd})
            ' The labels use the current culture's short date, " - ", then the long time, so the
            ' expected text is built the same way.
            Assert.Equal(dtStart.ToShortDateString() & " - " & dtStart.ToLongTimeString(), Find(Of Label)(lpr, "lblStart").Text)
            Assert.Equal(dtEnd.ToShortDateString() & " - " & dtEnd.ToLongTimeString(), Find(Of Label)(lpr, "lblEnd").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CameraPropertiesCancelClosesTheDialog()
        Using frm As New CameraProperties
            frm.Show()
            Find(Of Button)(frm, "btnCancel").PerformClick()
            Assert.Equal(DialogResult.Cancel, frm.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub SavedWindowPositionsAreListedAndRenamed()
        Using ms As New MonitorStationEx
            Dim pos As New SaveMonitorPosition(New Hashtable, ms)
            pos.SavePosition("Day")
            pos.SavePosition("Night")
            pos.SavePosition("Day")
            ' Saving "Day" again does not add a second entry, and names keep their first-save
            ' order.
            Assert.Equal({"Day", "Night"}, pos.GetPositionNameList())
            ' Renaming onto an existing name fails and changes nothing; a free name replaces the
            ' entry in place, so Morning stays first.
            Assert.False(pos.ChangeName("Day", "Night"))
            Assert.True(pos.ChangeName("Day", "Morning"))
            Assert.Equal({"Morning", "Night"}, pos.GetPositionNameList())
        End Using
    End Sub

    <Fact>
    Public Sub TitleBarMaximizesRestoresAndClosesItsForm()
        ' The form sits in a host window: with no window manager (Xvfb) Mono keeps a top-level
        ' window Normal.
        Using host As New Form
            ' TopLevel False lets the form sit inside the host as a child control.
            Dim frm As New Form With {.TopLevel = False}
            Dim tb As New TitleBar With {.Dock = DockStyle.Top}
            frm.Controls.Add(tb)
            host.Controls.Add(frm)
            host.Show()
            frm.Show()
            Dim btnMaximize = Find(Of Button)(tb, "btnMaximize"), btnRestore = Find(Of Button)(tb, "btnRestore")
            Assert.True(btnMaximize.Visible And Not btnRestore.Visible)
            btnMaximize.PerformClick()
            Assert.Equal(FormWindowState.Maximized, frm.WindowState)
            Assert.True(btnRestore.Visible And Not btnMaximize.Visible)
            btnRestore.PerformClick()
            Assert.Equal(FormWindowState.Normal, frm.WindowState)
            Find(Of Button)(tb, "btnClose").PerformClick()
            ' Close on the title bar disposes the form, not only hides it.
            Assert.True(frm.IsDisposed)
        End Using
    End Sub

End Class

' The station against the SQL Server stand-in: its settings, the connection string among them, under
' the test class's own key.
<Collection("Registry")>
Public Class MonitorStationDatabaseTests
    Inherits DatabaseTestsBase

    Public Sub New(ByVal server As SqlServerFixture)
        ' The fixture is handed to the base class, which owns the database connection.
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TreeListsTheDatabaseCamerasOfAServerAndChangesTheirRecordType()
        Dim video As VideoServer.VideoServer = New VideoServer.VideoServer(0, Nothing).Start()
        Dim other As VideoServer.VideoServer = New VideoServer.VideoServer(0, Nothing).Start()
        Try
            Dim s As New ElviVex.Management.IPServer With {.IPAddress = "127.0.0.1"}
            ' CreateNew comes before the port and AutoUpdate; only the first video server gets a
            ' database record.
            s.CreateNew()
            s.CommandPort = video.Port
            s.AutoUpdate()
            Dim cam As ElviVex.Management.IPCamera = Nothing
            For Each strName As String In {"Gate", "Yard"}
                ' Each camera is tied to the server through IPServerID; cam ends as "Yard", whose
                ' ID is checked at the end.
                cam = New ElviVex.Management.IPCamera With {.CameraName = strName, .IPServerID = s.ServerID}
                cam.AutoUpdate()
                cam.UpdateBelongsServer()
            Next
            ' Points the station's settings at this class's key so the LocalServers value below is
            ' the one the station reads.
            VIConfig.SetConfigMode(VIConfig.ConfigSource.Registry, ElviVex.Management.Reg.VI_REG_KEY, "")
            VIConfig.VISetConfigureValue("LocalServers", "NVR;127.0.0.1;" & video.Port & "|Other;127.0.0.1;" & other.Port)
            Using ms As New MonitorStationEx
                Dim tv As TreeView = ms.Controls.OfType(Of TreeView)().Single()
                Dim tn As MonitorServersTreeNode = DirectCast(tv.Nodes(0), MonitorServersTreeNode)
                tn.MonitorUpdateStatus()
                tn.MonitorUpdateStatus()
                ' Only the NVR entry, whose port matches the database server, lists its cameras in
                ' order; the Other server has none.
                Assert.Equal({"Gate", "Yard"}, tn.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
                Assert.Empty(tn.Nodes(1).Nodes)
                ' Selecting Yard makes Change Record Type act on that camera.
                tv.SelectedNode = tn.Nodes(0).Nodes(1)
                MonitorStationTests.ClickScreen(ms, "Change Record Type", Sub(dlg)
                                                                             DirectCast(dlg.Controls.Find("rdoMotion", True)(0), RadioButton).Checked = True
                                                                             DirectCast(dlg.Controls.Find("btnOk", True)(0), Button).PerformClick()
                                                                         End Sub)
            End Using
            ' A fixed 500 ms wait for the asynchronous save, with no polling, before the server's
            ' table is read under its lock.
            Threading.Thread.Sleep(500)
            SyncLock video.Cameras
                Assert.Equal(CObj(VITypes.RecordingType.MotionOnly), video.Cameras(cam.CameraID))
            End SyncLock
        Finally
            video.Stop()
            other.Stop()
        End Try
    End Sub

End Class
