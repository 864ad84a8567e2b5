<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EventSearch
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
        Dim UltraLabel1_Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EventSearch))
        Dim UltraLabel2_Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraLabel3_Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStart = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtEnd = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboEventType = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dtEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEventType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        resources.ApplyResources(UltraLabel1_Appearance15, "Appearance1")
        Me.UltraLabel1.Appearance = UltraLabel1_Appearance15
        resources.ApplyResources(Me.UltraLabel1, "UltraLabel1")
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Padding = New System.Drawing.Size(5, 0)
        '
        'dtStart
        '
        resources.ApplyResources(Me.dtStart, "dtStart")
        Me.dtStart.MaskInput = "{date} {time}"
        Me.dtStart.Name = "dtStart"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtStart)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dtEnd)
        Me.Panel2.Controls.Add(Me.UltraLabel2)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'dtEnd
        '
        resources.ApplyResources(Me.dtEnd, "dtEnd")
        Me.dtEnd.MaskInput = "{date} {time}"
        Me.dtEnd.Name = "dtEnd"
        '
        'UltraLabel2
        '
        resources.ApplyResources(UltraLabel2_Appearance16, "Appearance2")
        Me.UltraLabel2.Appearance = UltraLabel2_Appearance16
        resources.ApplyResources(Me.UltraLabel2, "UltraLabel2")
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Padding = New System.Drawing.Size(5, 0)
        '
        'cboEventType
        '
        resources.ApplyResources(Me.cboEventType, "cboEventType")
        Me.cboEventType.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboEventType.Name = "cboEventType"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cboEventType)
        Me.Panel3.Controls.Add(Me.UltraLabel3)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'UltraLabel3
        '
        resources.ApplyResources(UltraLabel3_Appearance10, "Appearance3")
        Me.UltraLabel3.Appearance = UltraLabel3_Appearance10
        resources.ApplyResources(Me.UltraLabel3, "UltraLabel3")
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Padding = New System.Drawing.Size(5, 0)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'EventSearch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel5)
        Me.Name = "EventSearch"
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dtEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEventType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStart As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dtEnd As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboEventType As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

End Class
