<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonitorLoginInitialization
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MonitorLoginInitialization))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label6 = New System.Windows.Forms.Label
        Me.UltraFormManager1 = New Infragistics.Win.UltraWinForm.UltraFormManager(Me.components)
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Top = New Infragistics.Win.UltraWinForm.UltraFormDockArea
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom = New Infragistics.Win.UltraWinForm.UltraFormDockArea
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Left = New Infragistics.Win.UltraWinForm.UltraFormDockArea
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Right = New Infragistics.Win.UltraWinForm.UltraFormDockArea
        Me.MonitorLoginInitialization_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.UltraFormManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MonitorLoginInitialization_Fill_Panel.ClientArea.SuspendLayout()
        Me.MonitorLoginInitialization_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'UltraFormManager1
        '
        Me.UltraFormManager1.Form = Me
        Me.UltraFormManager1.FormStyleSettings.Caption = "System Login"
        resources.ApplyResources(Appearance1, "Appearance1")
        Me.UltraFormManager1.FormStyleSettings.CaptionAreaAppearance = Appearance1
        '
        '_MonitorStationEx_UltraFormManager_Dock_Area_Top
        '
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Top
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Top.ForeColor = System.Drawing.Color.White
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Top.FormManager = Me.UltraFormManager1
        resources.ApplyResources(Me._MonitorStationEx_UltraFormManager_Dock_Area_Top, "_MonitorStationEx_UltraFormManager_Dock_Area_Top")
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Top.Name = "_MonitorStationEx_UltraFormManager_Dock_Area_Top"
        '
        '_MonitorStationEx_UltraFormManager_Dock_Area_Bottom
        '
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Bottom
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom.ForeColor = System.Drawing.Color.White
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom.FormManager = Me.UltraFormManager1
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom.InitialResizeAreaExtent = 8
        resources.ApplyResources(Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom, "_MonitorStationEx_UltraFormManager_Dock_Area_Bottom")
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom.Name = "_MonitorStationEx_UltraFormManager_Dock_Area_Bottom"
        '
        '_MonitorStationEx_UltraFormManager_Dock_Area_Left
        '
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Left
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Left.ForeColor = System.Drawing.Color.White
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Left.FormManager = Me.UltraFormManager1
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Left.InitialResizeAreaExtent = 8
        resources.ApplyResources(Me._MonitorStationEx_UltraFormManager_Dock_Area_Left, "_MonitorStationEx_UltraFormManager_Dock_Area_Left")
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Left.Name = "_MonitorStationEx_UltraFormManager_Dock_Area_Left"
        '
        '_MonitorStationEx_UltraFormManager_Dock_Area_Right
        '
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Right
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Right.ForeColor = System.Drawing.Color.White
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Right.FormManager = Me.UltraFormManager1
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Right.InitialResizeAreaExtent = 8
        resources.ApplyResources(Me._MonitorStationEx_UltraFormManager_Dock_Area_Right, "_MonitorStationEx_UltraFormManager_Dock_Area_Right")
        Me._MonitorStationEx_UltraFormManager_Dock_Area_Right.Name = "_MonitorStationEx_UltraFormManager_Dock_Area_Right"
        '
        'MonitorLoginInitialization_Fill_Panel
        '
        '
        'MonitorLoginInitialization_Fill_Panel.ClientArea
        '
        Me.MonitorLoginInitialization_Fill_Panel.ClientArea.Controls.Add(Me.Label1)
        Me.MonitorLoginInitialization_Fill_Panel.ClientArea.Controls.Add(Me.Label6)
        Me.MonitorLoginInitialization_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.MonitorLoginInitialization_Fill_Panel, "MonitorLoginInitialization_Fill_Panel")
        Me.MonitorLoginInitialization_Fill_Panel.Name = "MonitorLoginInitialization_Fill_Panel"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'MonitorLoginInitialization
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Controls.Add(Me.MonitorLoginInitialization_Fill_Panel)
        Me.Controls.Add(Me._MonitorStationEx_UltraFormManager_Dock_Area_Left)
        Me.Controls.Add(Me._MonitorStationEx_UltraFormManager_Dock_Area_Right)
        Me.Controls.Add(Me._MonitorStationEx_UltraFormManager_Dock_Area_Top)
        Me.Controls.Add(Me._MonitorStationEx_UltraFormManager_Dock_Area_Bottom)
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "MonitorLoginInitialization"
        CType(Me.UltraFormManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MonitorLoginInitialization_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.MonitorLoginInitialization_Fill_Panel.ClientArea.PerformLayout()
        Me.MonitorLoginInitialization_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents UltraFormManager1 As Infragistics.Win.UltraWinForm.UltraFormManager
    Friend WithEvents MonitorLoginInitialization_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _MonitorStationEx_UltraFormManager_Dock_Area_Left As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _MonitorStationEx_UltraFormManager_Dock_Area_Right As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _MonitorStationEx_UltraFormManager_Dock_Area_Top As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _MonitorStationEx_UltraFormManager_Dock_Area_Bottom As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
