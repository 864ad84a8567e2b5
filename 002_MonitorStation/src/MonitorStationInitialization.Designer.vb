<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonitorStationInitialization
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MonitorStationInitialization))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.MonitorStationInitialization_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.picCompany = New System.Windows.Forms.PictureBox()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlVersion = New System.Windows.Forms.Panel()
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.SuspendLayout()
        Me.MonitorStationInitialization_Fill_Panel.SuspendLayout()
        CType(Me.picCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MonitorStationInitialization_Fill_Panel
        '
        '
        'MonitorStationInitialization_Fill_Panel.ClientArea
        '
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.Controls.Add(Me.picCompany)
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.Controls.Add(Me.lblProduct)
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.Controls.Add(Me.lblVersion)
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.Controls.Add(Me.lblTitle)
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.Controls.Add(Me.pnlMain)
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.Controls.Add(Me.pnlVersion)
        Me.MonitorStationInitialization_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.MonitorStationInitialization_Fill_Panel, "MonitorStationInitialization_Fill_Panel")
        Me.MonitorStationInitialization_Fill_Panel.Name = "MonitorStationInitialization_Fill_Panel"
        '
        'picCompany
        '
        resources.ApplyResources(Me.picCompany, "picCompany")
        Me.picCompany.Name = "picCompany"
        Me.picCompany.TabStop = False
        '
        'lblProduct
        '
        resources.ApplyResources(Me.lblProduct, "lblProduct")
        Me.lblProduct.Name = "lblProduct"
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.Name = "lblVersion"
        '
        'lblTitle
        '
        Appearance1.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        resources.ApplyResources(Appearance1, "Appearance1")
        Me.lblTitle.Appearance = Appearance1
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        '
        'pnlMain
        '
        resources.ApplyResources(Me.pnlMain, "pnlMain")
        Me.pnlMain.Name = "pnlMain"
        '
        'pnlVersion
        '
        resources.ApplyResources(Me.pnlVersion, "pnlVersion")
        Me.pnlVersion.Name = "pnlVersion"
        '
        'MonitorStationInitialization
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.Controls.Add(Me.MonitorStationInitialization_Fill_Panel)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MonitorStationInitialization"
        Me.ShowInTaskbar = False
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.MonitorStationInitialization_Fill_Panel.ClientArea.PerformLayout()
        Me.MonitorStationInitialization_Fill_Panel.ResumeLayout(False)
        CType(Me.picCompany, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MonitorStationInitialization_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlVersion As System.Windows.Forms.Panel
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents picCompany As System.Windows.Forms.PictureBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
End Class
