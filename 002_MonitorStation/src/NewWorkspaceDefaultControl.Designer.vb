<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewWorkspaceDefaultControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewWorkspaceDefaultControl))
        Dim TileGroup1 As Infragistics.Win.UltraWinLiveTileView.TileGroup = New Infragistics.Win.UltraWinLiveTileView.TileGroup()
        Dim StaticTile1 As Infragistics.Win.UltraWinLiveTileView.StaticTile = New Infragistics.Win.UltraWinLiveTileView.StaticTile()
        Dim StaticTile2 As Infragistics.Win.UltraWinLiveTileView.StaticTile = New Infragistics.Win.UltraWinLiveTileView.StaticTile()
        Dim StaticTile3 As Infragistics.Win.UltraWinLiveTileView.StaticTile = New Infragistics.Win.UltraWinLiveTileView.StaticTile()
        Dim LiveTile1 As Infragistics.Win.UltraWinLiveTileView.LiveTile = New Infragistics.Win.UltraWinLiveTileView.LiveTile()
        Dim LiveTileFrameMedium1 As Infragistics.Win.UltraWinLiveTileView.LiveTileFrameMedium = New Infragistics.Win.UltraWinLiveTileView.LiveTileFrameMedium()
        Dim TileGroup2 As Infragistics.Win.UltraWinLiveTileView.TileGroup = New Infragistics.Win.UltraWinLiveTileView.TileGroup()
        Dim StaticTile4 As Infragistics.Win.UltraWinLiveTileView.StaticTile = New Infragistics.Win.UltraWinLiveTileView.StaticTile()
        Dim TileGroup3 As Infragistics.Win.UltraWinLiveTileView.TileGroup = New Infragistics.Win.UltraWinLiveTileView.TileGroup()
        Dim StaticTile5 As Infragistics.Win.UltraWinLiveTileView.StaticTile = New Infragistics.Win.UltraWinLiveTileView.StaticTile()
        Dim StaticTile6 As Infragistics.Win.UltraWinLiveTileView.StaticTile = New Infragistics.Win.UltraWinLiveTileView.StaticTile()
        Dim StaticTile7 As Infragistics.Win.UltraWinLiveTileView.StaticTile = New Infragistics.Win.UltraWinLiveTileView.StaticTile()
        Dim StaticTile8 As Infragistics.Win.UltraWinLiveTileView.StaticTile = New Infragistics.Win.UltraWinLiveTileView.StaticTile()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ltvLive = New Infragistics.Win.UltraWinLiveTileView.UltraLiveTileView()
        CType(Me.ltvLive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Appearance1
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.ltvLive.Appearance = Appearance1
        resources.ApplyResources(Me.ltvLive, "ltvLive")
        '
        'TileGroup1
        '
        TileGroup1.Text = "Live Monitoring"
        StaticTile1.CurrentSize = CType(2, Infragistics.Win.UltraWinLiveTileView.TileSize)
        StaticTile1.DefaultView.Text = "Active Cameras"
        StaticTile1.Sizing = CType(1, Infragistics.Win.UltraWinLiveTileView.TileSizing)
        StaticTile2.DefaultView.Text = "Avilable Views"
        StaticTile3.DefaultView.Text = "Saved Workspaces"
        LiveTileFrameMedium1.Content = New Infragistics.Win.UltraWinLiveTileView.TileMediumText01()
        LiveTile1.DefaultView.MediumFrames.Add(LiveTileFrameMedium1)
        TileGroup1.Tiles.Add(StaticTile1)
        TileGroup1.Tiles.Add(StaticTile2)
        TileGroup1.Tiles.Add(StaticTile3)
        TileGroup1.Tiles.Add(LiveTile1)
        '
        'TileGroup2
        '
        TileGroup2.Text = "Events and Recordings"
        StaticTile4.DefaultView.Text = "Find Events"
        TileGroup2.Tiles.Add(StaticTile4)
        '
        'TileGroup3
        '
        TileGroup3.Text = "Administration"
        StaticTile5.DefaultView.Text = "Administration"
        StaticTile6.CurrentSize = CType(0, Infragistics.Win.UltraWinLiveTileView.TileSize)
        StaticTile6.DefaultView.Text = "System Log"
        StaticTile7.CurrentSize = CType(0, Infragistics.Win.UltraWinLiveTileView.TileSize)
        StaticTile7.ToolTipText = "License Plate Recognition"
        StaticTile8.DefaultView.Text = "Server Statistics"
        TileGroup3.Tiles.Add(StaticTile5)
        TileGroup3.Tiles.Add(StaticTile6)
        TileGroup3.Tiles.Add(StaticTile7)
        TileGroup3.Tiles.Add(StaticTile8)
        Me.ltvLive.Groups.Add(TileGroup1)
        Me.ltvLive.Groups.Add(TileGroup2)
        Me.ltvLive.Groups.Add(TileGroup3)
        Me.ltvLive.Name = "ltvLive"
        '
        'Appearance2
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ltvLive.TileAppearance.Active = Appearance2
        '
        'Appearance3
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.ltvLive.TileAppearance.Normal = Appearance3
        Me.ltvLive.TileSizing = CType(9, Infragistics.Win.UltraWinLiveTileView.TileSizing)
        Me.ltvLive.UseAppStyling = False
        Me.ltvLive.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'NewWorkspaceDefaultControl
        '
        Me.Controls.Add(Me.ltvLive)
        Me.Name = "NewWorkspaceDefaultControl"
        resources.ApplyResources(Me, "$this")
        CType(Me.ltvLive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ltvLive As Infragistics.Win.UltraWinLiveTileView.UltraLiveTileView

End Class
