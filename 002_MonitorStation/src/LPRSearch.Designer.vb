<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LPRSearch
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
        Me.components = New System.ComponentModel.Container()
        Me.lblBack = New System.Windows.Forms.Label()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.picMinimize = New System.Windows.Forms.PictureBox()
        Me.picOpen = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.cboGroupList = New System.Windows.Forms.ComboBox()
        Me.txtPlate = New System.Windows.Forms.TextBox()
        Me.rdoGroup = New System.Windows.Forms.RadioButton()
        Me.rdoSpecificPlate = New System.Windows.Forms.RadioButton()
        Me.rdoAllPlates = New System.Windows.Forms.RadioButton()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.tmrUI = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOptions.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBack
        '
        Me.lblBack.AutoSize = True
        Me.lblBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBack.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.lblBack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lblBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBack.Location = New System.Drawing.Point(27, 7)
        Me.lblBack.Name = "lblBack"
        Me.lblBack.Size = New System.Drawing.Size(52, 22)
        Me.lblBack.TabIndex = 25
        Me.lblBack.Text = "Back"
        Me.lblBack.Visible = False
        '
        'picBack
        '
        Me.picBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(3, 3)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(24, 24)
        Me.picBack.TabIndex = 24
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        '
        'picMinimize
        '
        Me.picMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMinimize.BackColor = System.Drawing.Color.White
        Me.picMinimize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMinimize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picMinimize.Location = New System.Drawing.Point(858, 3)
        Me.picMinimize.Name = "picMinimize"
        Me.picMinimize.Size = New System.Drawing.Size(25, 25)
        Me.picMinimize.TabIndex = 23
        Me.picMinimize.TabStop = False
        '
        'picOpen
        '
        Me.picOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picOpen.BackColor = System.Drawing.Color.White
        Me.picOpen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOpen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picOpen.Location = New System.Drawing.Point(889, 3)
        Me.picOpen.Name = "picOpen"
        Me.picOpen.Size = New System.Drawing.Size(25, 25)
        Me.picOpen.TabIndex = 22
        Me.picOpen.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picClose.Location = New System.Drawing.Point(920, 3)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(25, 25)
        Me.picClose.TabIndex = 21
        Me.picClose.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.lblInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfo.Location = New System.Drawing.Point(308, 11)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(364, 18)
        Me.lblInfo.TabIndex = 20
        Me.lblInfo.Text = "Move the clip controls to define start and end times"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Meiryo UI", 18.0!)
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(15, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(144, 30)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "LPR Search"
        '
        'pnlOptions
        '
        Me.pnlOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.pnlOptions.Controls.Add(Me.cboGroupList)
        Me.pnlOptions.Controls.Add(Me.txtPlate)
        Me.pnlOptions.Controls.Add(Me.rdoGroup)
        Me.pnlOptions.Controls.Add(Me.rdoSpecificPlate)
        Me.pnlOptions.Controls.Add(Me.rdoAllPlates)
        Me.pnlOptions.Controls.Add(Me.NumericUpDown1)
        Me.pnlOptions.Controls.Add(Me.Label1)
        Me.pnlOptions.Controls.Add(Me.Label2)
        Me.pnlOptions.Controls.Add(Me.Label3)
        Me.pnlOptions.Controls.Add(Me.lblEnd)
        Me.pnlOptions.Controls.Add(Me.lblStart)
        Me.pnlOptions.Location = New System.Drawing.Point(20, 53)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(677, 136)
        Me.pnlOptions.TabIndex = 26
        '
        'cboGroupList
        '
        Me.cboGroupList.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.cboGroupList.FormattingEnabled = True
        Me.cboGroupList.Location = New System.Drawing.Point(428, 97)
        Me.cboGroupList.Name = "cboGroupList"
        Me.cboGroupList.Size = New System.Drawing.Size(167, 25)
        Me.cboGroupList.TabIndex = 14
        '
        'txtPlate
        '
        Me.txtPlate.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.txtPlate.Location = New System.Drawing.Point(428, 69)
        Me.txtPlate.Name = "txtPlate"
        Me.txtPlate.Size = New System.Drawing.Size(167, 24)
        Me.txtPlate.TabIndex = 13
        '
        'rdoGroup
        '
        Me.rdoGroup.AutoSize = True
        Me.rdoGroup.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.rdoGroup.Location = New System.Drawing.Point(291, 97)
        Me.rdoGroup.Name = "rdoGroup"
        Me.rdoGroup.Size = New System.Drawing.Size(123, 22)
        Me.rdoGroup.TabIndex = 12
        Me.rdoGroup.Text = "Specify Group"
        Me.rdoGroup.UseVisualStyleBackColor = True
        '
        'rdoSpecificPlate
        '
        Me.rdoSpecificPlate.AutoSize = True
        Me.rdoSpecificPlate.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.rdoSpecificPlate.Location = New System.Drawing.Point(291, 69)
        Me.rdoSpecificPlate.Name = "rdoSpecificPlate"
        Me.rdoSpecificPlate.Size = New System.Drawing.Size(114, 22)
        Me.rdoSpecificPlate.TabIndex = 11
        Me.rdoSpecificPlate.Text = "Specify Plate"
        Me.rdoSpecificPlate.UseVisualStyleBackColor = True
        '
        'rdoAllPlates
        '
        Me.rdoAllPlates.AutoSize = True
        Me.rdoAllPlates.Checked = True
        Me.rdoAllPlates.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.rdoAllPlates.Location = New System.Drawing.Point(291, 41)
        Me.rdoAllPlates.Name = "rdoAllPlates"
        Me.rdoAllPlates.Size = New System.Drawing.Size(144, 22)
        Me.rdoAllPlates.TabIndex = 10
        Me.rdoAllPlates.TabStop = True
        Me.rdoAllPlates.Text = "All License Plates"
        Me.rdoAllPlates.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.NumericUpDown1.Location = New System.Drawing.Point(178, 59)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(48, 24)
        Me.NumericUpDown1.TabIndex = 9
        Me.NumericUpDown1.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(20, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 18)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Minimum Confidence"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(20, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Start Time:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(349, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "End Time:"
        '
        'lblEnd
        '
        Me.lblEnd.AutoSize = True
        Me.lblEnd.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.lblEnd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEnd.Location = New System.Drawing.Point(435, 15)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(34, 18)
        Me.lblEnd.TabIndex = 7
        Me.lblEnd.Text = "end"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Font = New System.Drawing.Font("Meiryo UI", 10.0!)
        Me.lblStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStart.Location = New System.Drawing.Point(112, 15)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(39, 18)
        Me.lblStart.TabIndex = 6
        Me.lblStart.Text = "start"
        '
        'btnGo
        '
        Me.btnGo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGo.Location = New System.Drawing.Point(703, 53)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(71, 63)
        Me.btnGo.TabIndex = 27
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'tmrUI
        '
        Me.tmrUI.Enabled = True
        '
        'LPRSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.lblBack)
        Me.Controls.Add(Me.picBack)
        Me.Controls.Add(Me.picMinimize)
        Me.Controls.Add(Me.picOpen)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "LPRSearch"
        Me.Size = New System.Drawing.Size(948, 206)
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBack As System.Windows.Forms.Label
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents picMinimize As System.Windows.Forms.PictureBox
    Friend WithEvents picOpen As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents cboGroupList As System.Windows.Forms.ComboBox
    Friend WithEvents txtPlate As System.Windows.Forms.TextBox
    Friend WithEvents rdoGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSpecificPlate As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAllPlates As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents tmrUI As System.Windows.Forms.Timer
End Class
