<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JoystickMonitor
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
        Me.components = New System.ComponentModel.Container
        Me.cmnuMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConfigure = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrJoystick = New System.Windows.Forms.Timer(Me.components)
        Me.cmnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmnuMain
        '
        Me.cmnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConfigure, Me.ToolStripSeparator1, Me.mnuExit})
        Me.cmnuMain.Name = "cmnuMain"
        Me.cmnuMain.Size = New System.Drawing.Size(177, 54)
        '
        'mnuConfigure
        '
        Me.mnuConfigure.Name = "mnuConfigure"
        Me.mnuConfigure.Size = New System.Drawing.Size(176, 22)
        Me.mnuConfigure.Text = "Configure Joysticks"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(173, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(176, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'tmrJoystick
        '
        Me.tmrJoystick.Interval = 50
        '
        'JoystickMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(85, 19)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "JoystickMonitor"
        Me.Opacity = 0
        Me.Text = "JoystickMonitor"
        Me.cmnuMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmnuMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuConfigure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrJoystick As System.Windows.Forms.Timer
End Class
