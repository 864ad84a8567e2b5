Imports Elvivex.LIB
Imports MonitorStation

Namespace Global.Elvivex.UI

    ''' <summary>
    ''' The login the station uses with its servers, read from the station's settings (VIConfig
    ''' values UserID and Password) each time it is asked for.
    ''' </summary>
    Public Class MSOptions
        Public ReadOnly Property CurrentUserName() As String
            Get
                Return VIConfig.VIGetConfigureValue("UserID")
            End Get
        End Property

        Public ReadOnly Property CurrentPassword() As String
            Get
                Return VIConfig.VIGetConfigureValue("Password")
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The Monitor Station's main window: the title bar, the servers tree and the home view, and a
    ''' menu that opens each screen of the station.
    ''' </summary>
    Public Class MonitorStationEx
        Inherits Form

        Public Shared m_mOptions As New MSOptions

        Private m_aryLsi As ArrayList = LocalServerItem.GetLocalServerItems()
        Private m_hshDialogs As New Hashtable
        Private m_pos As SaveMonitorPosition
        Private m_tnServers As MonitorServersTreeNode
        Private tvServers As New TreeView
        Private mnuMain As New MenuStrip
        Private WithEvents tmrUpdate As New Timer

        Public Sub New()
            Text = Global.MonitorStation.My.Resources.OEMManagement.MonitorStation()
            Icon = Global.MonitorStation.My.Resources.OEMManagement.viewer()
            Size = New Size(1024, 700)
            m_pos = New SaveMonitorPosition(m_hshDialogs, Me)

            m_tnServers = New MonitorServersTreeNode(m_aryLsi)
            m_tnServers.Text = "Servers"
            tvServers.Nodes.Add(m_tnServers)
            tvServers.Dock = DockStyle.Left
            tvServers.Width = 220
            m_tnServers.Expand()

            Dim mnu As New ToolStripMenuItem("Screens")
            With mnu.DropDownItems
                .Add("Server Setup", Nothing, Sub() ShowServerSetup())
                .Add("New Group", Nothing, Sub() ShowGroup())
                .Add("Layout Cycle", Nothing, Sub() ShowDialogOf(New CustomLayoutCycle(m_aryLsi)))
                .Add("Server Licenses", Nothing, Sub() ShowDialogOf(New ServerLicenseView(m_aryLsi)))
                .Add("Change Record Type", Nothing, Sub() ShowChangeRecordType())
                .Add("Event Search", Nothing, Sub(s, e) ShowControl(s, New EventSearch))
                .Add("Plate Search", Nothing, Sub(s, e) ShowControl(s, New LPRSearch))
                .Add("Search Results", Nothing, Sub(s, e) ShowControl(s, New SearchResultsControl(1)))
                .Add("Facility Map", Nothing, Sub(s, e) ShowControl(s, New MapContainerPage))
                .Add("Network Decoder", Nothing, Sub(s, e) ShowControl(s, New NetworkDecoderControl))
                .Add("Click Panel", Nothing, Sub(s, e) ShowControl(s, New ClickPanel With {.MainTitle = Text, .SubText = "Click Panel"}))
                .Add("Image Size", Nothing, Sub(s, e) ShowControl(s, New ImageSize))
                .Add("Views", Nothing, Sub(s, e) ShowControl(s, New Navigation_ViewSpecial))
                .Add("Camera Properties", Nothing, Sub() ShowDialogOf(New CameraProperties))
                .Add("Toolbar Configuration", Nothing, Sub() Call New ToolBarConfiguration().Show(Me))
                .Add("System Login", Nothing, Sub() Call New MonitorLoginInitialization().Show(Me))
                .Add("Door State Action", Nothing, Sub() ShowDoorStateAction())
            End With
            Dim mnuPos As New ToolStripMenuItem("Window Positions")
            Dim mnuSaved As New ToolStripMenuItem("Saved Positions")
            AddHandler mnuSaved.DropDownOpening, Sub() ListPositions(mnuSaved)
            mnuSaved.DropDownItems.Add("")
            With mnuPos.DropDownItems
                .Add("Save Position...", Nothing, Sub() SavePosition())
                .Add("Rename Position...", Nothing, Sub() RenamePosition())
                .Add(mnuSaved)
            End With
            mnuMain.Items.AddRange(New ToolStripItem() {mnu, mnuPos})

            Dim tb As New TitleBar
            tb.Dock = DockStyle.Top
            tb.FormattedValue = Text
            Controls.Add(New NewWorkspaceDefaultControl With {.Dock = DockStyle.Fill})
            Controls.Add(tvServers)
            Controls.Add(mnuMain)
            Controls.Add(tb)
            MainMenuStrip = mnuMain

            tmrUpdate.Interval = 2000
        End Sub

        ''' <summary>
        ''' The servers report their versions on the first status pass, so that pass runs before the
        ''' upgrade check; the timer repeats it.
        ''' </summary>
        Private Sub MonitorStationEx_Shown(sender As Object, e As EventArgs) Handles Me.Shown
            m_tnServers.MonitorUpdateStatus()
            tmrUpdate.Start()
            If UpgradeProduct.NeedToUpgrade(m_aryLsi) Then UpgradeProduct.OptionalInstallNewVersion()
        End Sub

        Private Sub tmrUpdate_Tick(sender As Object, e As EventArgs) Handles tmrUpdate.Tick
            m_tnServers.MonitorUpdateStatus()
        End Sub

        ''' <summary>
        ''' The server of the node chosen in the tree (a server node or one of its cameras), else the
        ''' first server.
        ''' </summary>
        Private Function SelectedServer() As LocalServerItem
            Dim tn As TreeNode = tvServers.SelectedNode
            If tn IsNot Nothing AndAlso Not TypeOf tn Is ServerItem Then tn = tn.Parent
            If TypeOf tn Is ServerItem Then Return DirectCast(tn, ServerItem).LSI
            If m_aryLsi.Count > 0 Then Return DirectCast(m_aryLsi(0), LocalServerItem)
            Return Nothing
        End Function

        Private Function ShowDialogOf(dlg As Form) As DialogResult
            Using dlg
                Return dlg.ShowDialog(Me)
            End Using
        End Function

        ''' <summary>
        ''' Shows a control of the station in a window of its own, titled as the menu entry, that
        ''' takes the control's size whenever it changes.
        ''' </summary>
        Private Sub ShowControl(sender As Object, ctl As Control)
            Dim frm As New Form With {.Text = DirectCast(sender, ToolStripItem).Text, .Icon = Icon, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
            frm.Controls.Add(ctl)
            frm.Show(Me)
        End Sub

        ''' <summary>
        ''' Not modal: Mono's modal loop would also disable the setup page, a form of its own.
        ''' </summary>
        Private Sub ShowServerSetup()
            Dim dlg As New ServerSetupSingleForm(tvServers, m_aryLsi)
            dlg.SetMode(ServerSetupSingleForm.ServerSetupMode.SetupServers)
            dlg.Show(Me)
        End Sub

        ''' <summary>
        ''' Edits the group chosen in the tree, or makes a new one beside the servers.
        ''' </summary>
        Private Sub ShowGroup()
            Using dlg As New GroupsAddNew(m_aryLsi)
                Dim sgn As ServersGroupNode = TryCast(tvServers.SelectedNode, ServersGroupNode)
                If sgn IsNot Nothing Then dlg.SetProperties(sgn)
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                If sgn IsNot Nothing Then sgn.Remove()
                tvServers.Nodes.Add(New ServersGroupNode(dlg.txtGroupName.Text, dlg.GetSelectedArray()))
            End Using
        End Sub

        ''' <summary>
        ''' For a camera node: a child of a server node, in the order of the server's IPCameras.
        ''' </summary>
        Private Sub ShowChangeRecordType()
            Dim dlg As New ChangeRecordType
            Dim tn As TreeNode = tvServers.SelectedNode
            If tn IsNot Nothing AndAlso TypeOf tn.Parent Is ServerItem Then
                dlg.LSI = DirectCast(tn.Parent, ServerItem).LSI
                Dim ipc As ElviVex.Management.IPCamera = dlg.LSI.Server.IPCameras(tn.Index)
                dlg.Cam = New Camera With {.CameraID = ipc.CameraID, .CameraName = ipc.CameraName, .RecordTypeID = ipc.RecordTypeID}
            End If
            ShowDialogOf(dlg)
        End Sub

        Private Sub ShowDoorStateAction()
            Dim lsi As LocalServerItem = SelectedServer()
            If lsi Is Nothing Then
                MessageBoxVI.ShowIt("Add a server first.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If lsi.DoorItems.Count = 0 Then
                MessageBoxVI.ShowIt(lsi.Name & " knows no doors.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Using dlg As New ActionSetDoorState
                dlg.Initialize(New DoorState_Action, lsi)
                dlg.ShowDialog()
            End Using
        End Sub

        Private Sub SavePosition()
            Dim strName As String = InputBox("Name of the window position:", Text)
            If strName <> "" Then m_pos.SavePosition(strName)
        End Sub

        Private Sub RenamePosition()
            Dim strOld As String = InputBox("Window position to rename:", Text)
            If strOld = "" Then Return
            Dim strNew As String = InputBox("New name of " & strOld & ":", Text)
            If strNew <> "" AndAlso Not m_pos.ChangeName(strOld, strNew) Then MessageBoxVI.ShowIt(strNew & " is taken or " & strOld & " is not saved.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Private Sub ListPositions(mnuSaved As ToolStripMenuItem)
            mnuSaved.DropDownItems.Clear()
            For Each strName As String In m_pos.GetPositionNameList()
                Dim strThis As String = strName
                mnuSaved.DropDownItems.Add(strName, Nothing, Sub() m_pos.LoadSavePosition(strThis))
            Next
        End Sub
    End Class

End Namespace
