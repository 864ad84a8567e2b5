<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TitleBar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TitleBar))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.txtCaption = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor()
        Me.btnIcon = New Infragistics.Win.Misc.UltraButton()
        Me.btnRestore = New Infragistics.Win.Misc.UltraButton()
        Me.btnMinimize = New Infragistics.Win.Misc.UltraButton()
        Me.btnMaximize = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnClose.Appearance = Appearance1
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.Location = New System.Drawing.Point(270, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ShowFocusRect = False
        Me.btnClose.ShowOutline = False
        Me.btnClose.Size = New System.Drawing.Size(30, 28)
        Me.btnClose.TabIndex = 0
        Me.btnClose.UseAppStyling = False
        Me.btnClose.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnClose.WrapText = False
        '
        'txtCaption
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance2.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance2.Cursor = System.Windows.Forms.Cursors.Arrow
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 12.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.txtCaption.Appearance = Appearance2
        Me.txtCaption.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCaption.Enabled = False
        Me.txtCaption.Location = New System.Drawing.Point(30, 0)
        Me.txtCaption.Name = "txtCaption"
        Me.txtCaption.Padding = New System.Drawing.Size(5, 0)
        Me.txtCaption.ReadOnly = True
        Me.txtCaption.ScrollBarDisplayStyle = Infragistics.Win.UltraWinScrollBar.ScrollBarDisplayStyle.Never
        Me.txtCaption.ShowTitleToolTips = False
        Me.txtCaption.Size = New System.Drawing.Size(150, 28)
        Me.txtCaption.TabIndex = 1
        Me.txtCaption.UseAppStyling = False
        Me.txtCaption.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.txtCaption.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtCaption.Value = ""
        Me.txtCaption.WrapText = False
        '
        'btnIcon
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Me.btnIcon.Appearance = Appearance3
        Me.btnIcon.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnIcon.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnIcon.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnIcon.Location = New System.Drawing.Point(0, 0)
        Me.btnIcon.Name = "btnIcon"
        Me.btnIcon.Padding = New System.Drawing.Size(2, 0)
        Me.btnIcon.ShowFocusRect = False
        Me.btnIcon.ShowOutline = False
        Me.btnIcon.Size = New System.Drawing.Size(30, 28)
        Me.btnIcon.TabIndex = 2
        Me.btnIcon.TabStop = False
        Me.btnIcon.UseAppStyling = False
        Me.btnIcon.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIcon.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnIcon.UseMnemonic = False
        Me.btnIcon.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnIcon.WrapText = False
        '
        'btnRestore
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRestore.Appearance = Appearance4
        Me.btnRestore.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnRestore.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnRestore.Location = New System.Drawing.Point(210, 0)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.ShowFocusRect = False
        Me.btnRestore.ShowOutline = False
        Me.btnRestore.Size = New System.Drawing.Size(30, 28)
        Me.btnRestore.TabIndex = 3
        Me.btnRestore.UseAppStyling = False
        Me.btnRestore.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRestore.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRestore.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnRestore.Visible = False
        Me.btnRestore.WrapText = False
        '
        'btnMinimize
        '
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnMinimize.Appearance = Appearance5
        Me.btnMinimize.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnMinimize.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMinimize.Location = New System.Drawing.Point(180, 0)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.ShowFocusRect = False
        Me.btnMinimize.ShowOutline = False
        Me.btnMinimize.Size = New System.Drawing.Size(30, 28)
        Me.btnMinimize.TabIndex = 4
        Me.btnMinimize.UseAppStyling = False
        Me.btnMinimize.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMinimize.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMinimize.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnMinimize.WrapText = False
        '
        'btnMaximize
        '
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnMaximize.Appearance = Appearance6
        Me.btnMaximize.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnMaximize.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMaximize.Location = New System.Drawing.Point(240, 0)
        Me.btnMaximize.Name = "btnMaximize"
        Me.btnMaximize.ShowFocusRect = False
        Me.btnMaximize.ShowOutline = False
        Me.btnMaximize.Size = New System.Drawing.Size(30, 28)
        Me.btnMaximize.TabIndex = 5
        Me.btnMaximize.UseAppStyling = False
        Me.btnMaximize.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMaximize.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMaximize.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnMaximize.Visible = False
        Me.btnMaximize.WrapText = False
        '
        'TitleBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Controls.Add(Me.txtCaption)
        Me.Controls.Add(Me.btnMinimize)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnIcon)
        Me.Controls.Add(Me.btnMaximize)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "TitleBar"
        Me.Size = New System.Drawing.Size(300, 28)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtCaption As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents btnIcon As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRestore As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMinimize As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMaximize As Infragistics.Win.Misc.UltraButton

End Class
