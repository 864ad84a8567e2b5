<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolBarConfiguration
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ToolBarConfiguration))
        Me.tsLayouts = New System.Windows.Forms.ToolStrip()
        Me.tsVideoPlayer = New System.Windows.Forms.ToolStripButton()
        Me.tsSynchPlayer = New System.Windows.Forms.ToolStripButton()
        Me.tsbPause = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout1 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout4 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout8 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout9 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout10 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout13 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout13_2 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout16 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout19 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout25 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayout32 = New System.Windows.Forms.ToolStripButton()
        Me.tssWidescreen = New System.Windows.Forms.ToolStrip()
        Me.tsbLayoutWide18 = New System.Windows.Forms.ToolStripButton()
        Me.tsbLayoutWide24 = New System.Windows.Forms.ToolStripButton()
        Me.tsUserInformation = New System.Windows.Forms.ToolStrip()
        Me.tsbLogout = New System.Windows.Forms.ToolStripButton()
        Me.tsTxtCurrentUser = New System.Windows.Forms.ToolStripTextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.tsLayouts.SuspendLayout()
        Me.tssWidescreen.SuspendLayout()
        Me.tsUserInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLayouts
        '
        Me.tsLayouts.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        resources.ApplyResources(Me.tsLayouts, "tsLayouts")
        Me.tsLayouts.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsLayouts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsVideoPlayer, Me.tsSynchPlayer, Me.tsbPause, Me.tsbLayout1, Me.tsbLayout4, Me.tsbLayout8, Me.tsbLayout9, Me.tsbLayout10, Me.tsbLayout13, Me.tsbLayout13_2, Me.tsbLayout16, Me.tsbLayout19, Me.tsbLayout25, Me.tsbLayout32})
        Me.tsLayouts.Name = "tsLayouts"
        Me.tsLayouts.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsLayouts.Tag = "Layout"
        '
        'tsVideoPlayer
        '
        Me.tsVideoPlayer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsVideoPlayer, "tsVideoPlayer")
        Me.tsVideoPlayer.Name = "tsVideoPlayer"
        '
        'tsSynchPlayer
        '
        Me.tsSynchPlayer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsSynchPlayer, "tsSynchPlayer")
        Me.tsSynchPlayer.Name = "tsSynchPlayer"
        '
        'tsbPause
        '
        Me.tsbPause.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbPause, "tsbPause")
        Me.tsbPause.Name = "tsbPause"
        Me.tsbPause.Tag = "OK"
        '
        'tsbLayout1
        '
        Me.tsbLayout1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout1, "tsbLayout1")
        Me.tsbLayout1.Name = "tsbLayout1"
        '
        'tsbLayout4
        '
        Me.tsbLayout4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout4, "tsbLayout4")
        Me.tsbLayout4.Name = "tsbLayout4"
        '
        'tsbLayout8
        '
        Me.tsbLayout8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout8, "tsbLayout8")
        Me.tsbLayout8.Name = "tsbLayout8"
        '
        'tsbLayout9
        '
        Me.tsbLayout9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout9, "tsbLayout9")
        Me.tsbLayout9.Name = "tsbLayout9"
        '
        'tsbLayout10
        '
        Me.tsbLayout10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout10, "tsbLayout10")
        Me.tsbLayout10.Name = "tsbLayout10"
        '
        'tsbLayout13
        '
        Me.tsbLayout13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout13, "tsbLayout13")
        Me.tsbLayout13.Name = "tsbLayout13"
        '
        'tsbLayout13_2
        '
        Me.tsbLayout13_2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout13_2, "tsbLayout13_2")
        Me.tsbLayout13_2.Name = "tsbLayout13_2"
        '
        'tsbLayout16
        '
        Me.tsbLayout16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout16, "tsbLayout16")
        Me.tsbLayout16.Name = "tsbLayout16"
        '
        'tsbLayout19
        '
        resources.ApplyResources(Me.tsbLayout19, "tsbLayout19")
        Me.tsbLayout19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLayout19.Name = "tsbLayout19"
        '
        'tsbLayout25
        '
        Me.tsbLayout25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout25, "tsbLayout25")
        Me.tsbLayout25.Name = "tsbLayout25"
        '
        'tsbLayout32
        '
        Me.tsbLayout32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayout32, "tsbLayout32")
        Me.tsbLayout32.Name = "tsbLayout32"
        '
        'tssWidescreen
        '
        Me.tssWidescreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        resources.ApplyResources(Me.tssWidescreen, "tssWidescreen")
        Me.tssWidescreen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbLayoutWide18, Me.tsbLayoutWide24})
        Me.tssWidescreen.Name = "tssWidescreen"
        Me.tssWidescreen.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tssWidescreen.Tag = "WideLayout"
        '
        'tsbLayoutWide18
        '
        Me.tsbLayoutWide18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayoutWide18, "tsbLayoutWide18")
        Me.tsbLayoutWide18.Name = "tsbLayoutWide18"
        '
        'tsbLayoutWide24
        '
        Me.tsbLayoutWide24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLayoutWide24, "tsbLayoutWide24")
        Me.tsbLayoutWide24.Name = "tsbLayoutWide24"
        '
        'tsUserInformation
        '
        Me.tsUserInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        resources.ApplyResources(Me.tsUserInformation, "tsUserInformation")
        Me.tsUserInformation.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsUserInformation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbLogout, Me.tsTxtCurrentUser})
        Me.tsUserInformation.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.tsUserInformation.Name = "tsUserInformation"
        Me.tsUserInformation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsUserInformation.Tag = "Login"
        '
        'tsbLogout
        '
        Me.tsbLogout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLogout.Image = My.Resources.Resources.lock
        resources.ApplyResources(Me.tsbLogout, "tsbLogout")
        Me.tsbLogout.Name = "tsbLogout"
        '
        'tsTxtCurrentUser
        '
        resources.ApplyResources(Me.tsTxtCurrentUser, "tsTxtCurrentUser")
        Me.tsTxtCurrentUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.tsTxtCurrentUser.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tsTxtCurrentUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.tsTxtCurrentUser.Margin = New System.Windows.Forms.Padding(1, 2, 1, 0)
        Me.tsTxtCurrentUser.Name = "tsTxtCurrentUser"
        Me.tsTxtCurrentUser.ReadOnly = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.Name = "btnOk"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'ToolBarConfiguration
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tsUserInformation)
        Me.Controls.Add(Me.tssWidescreen)
        Me.Controls.Add(Me.tsLayouts)
        Me.Name = "ToolBarConfiguration"
        Me.tsLayouts.ResumeLayout(False)
        Me.tsLayouts.PerformLayout()
        Me.tssWidescreen.ResumeLayout(False)
        Me.tssWidescreen.PerformLayout()
        Me.tsUserInformation.ResumeLayout(False)
        Me.tsUserInformation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLayouts As System.Windows.Forms.ToolStrip
    Friend WithEvents tsVideoPlayer As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSynchPlayer As System.Windows.Forms.ToolStripButton
    Private WithEvents tsbPause As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout13_2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayout32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssWidescreen As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbLayoutWide18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLayoutWide24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsUserInformation As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbLogout As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTxtCurrentUser As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
End Class
