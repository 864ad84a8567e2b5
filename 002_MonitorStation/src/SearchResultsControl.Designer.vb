<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchResultsControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchResultsControl))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlThumbnails = New Infragistics.Win.Misc.UltraPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboResultType = New System.Windows.Forms.ComboBox()
        Me.pnlThumbnails.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(178, Byte), Integer))
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        '
        'pnlThumbnails
        '
        resources.ApplyResources(Me.pnlThumbnails, "pnlThumbnails")
        Me.pnlThumbnails.Name = "pnlThumbnails"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboResultType)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cboResultType
        '
        Me.cboResultType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResultType.FormattingEnabled = True
        Me.cboResultType.Items.AddRange(New Object() {resources.GetString("cboResultType.Items"), resources.GetString("cboResultType.Items1")})
        resources.ApplyResources(Me.cboResultType, "cboResultType")
        Me.cboResultType.Name = "cboResultType"
        '
        'SearchResultsControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlThumbnails)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "SearchResultsControl"
        Me.pnlThumbnails.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlThumbnails As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboResultType As System.Windows.Forms.ComboBox

End Class
