<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_H_Time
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Z_Groh1 = New Z_Groh
        Me.cboPayMonth = New ComboBox
        Me.cboFinanceYear = New ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtWorkDay = New System.Windows.Forms.TextBox
        Me.cmdSetWorkDay = New System.Windows.Forms.Button
        Me.grdTimeCard = New RALVELINDataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.Panel1.Controls.Add(Me.Z_Groh1)
        Me.Panel1.Controls.Add(Me.cboPayMonth)
        Me.Panel1.Controls.Add(Me.cboFinanceYear)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtWorkDay)
        Me.Panel1.Controls.Add(Me.cmdSetWorkDay)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(980, 90)
        Me.Panel1.TabIndex = 0
        '
        'Z_Groh1
        '
        Me.Z_Groh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh1.Caption = "حوزه محل خدمت:"
        Me.Z_Groh1.Caption_Visible = True
        Me.Z_Groh1.ID = ""
        Me.Z_Groh1.IS_NextFocus = True
        Me.Z_Groh1.Location = New System.Drawing.Point(12, 3)
        Me.Z_Groh1.Name = "Z_Groh1"
        Me.Z_Groh1.Size = New System.Drawing.Size(370, 39)
        Me.Z_Groh1.TabIndex = 2
        Me.Z_Groh1.Name_Code_C_GH = "Code_S_GH"
        Me.Z_Groh1.zName_Table = "S_Groh"
        '
        'cboPayMonth
        '
        Me.cboPayMonth.Location = New System.Drawing.Point(388, 7)
        Me.cboPayMonth.Name = "cboPayMonth"
        Me.cboPayMonth.Size = New System.Drawing.Size(215, 31)
        Me.cboPayMonth.TabIndex = 1
        '
        'cboFinanceYear
        '
        Me.cboFinanceYear.Location = New System.Drawing.Point(687, 8)
        Me.cboFinanceYear.Name = "cboFinanceYear"
        Me.cboFinanceYear.Size = New System.Drawing.Size(215, 31)
        Me.cboFinanceYear.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(610, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ماه:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(905, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "سال مالی:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(880, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "کارکرد ماه:"
        '
        'txtWorkDay
        '
        Me.txtWorkDay.Location = New System.Drawing.Point(800, 50)
        Me.txtWorkDay.MaxLength = 2
        Me.txtWorkDay.Name = "txtWorkDay"
        Me.txtWorkDay.Size = New System.Drawing.Size(70, 31)
        Me.txtWorkDay.TabIndex = 3
        Me.txtWorkDay.Text = "30"
        '
        'cmdSetWorkDay
        '
        Me.cmdSetWorkDay.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.cmdSetWorkDay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetWorkDay.Location = New System.Drawing.Point(580, 47)
        Me.cmdSetWorkDay.Name = "cmdSetWorkDay"
        Me.cmdSetWorkDay.Size = New System.Drawing.Size(210, 37)
        Me.cmdSetWorkDay.TabIndex = 4
        Me.cmdSetWorkDay.Text = "ثبت کارکرد برای همه پرسنل"
        Me.cmdSetWorkDay.UseVisualStyleBackColor = False
        '
        'grdTimeCard
        '
        Me.grdTimeCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTimeCard.Name = "grdTimeCard"
        Me.grdTimeCard.TabIndex = 1
        Me.grdTimeCard.Toolbar_Expand = False
        Me.grdTimeCard.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(980, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(5, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(87, 37)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(880, 23)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(87, 37)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'frm_H_Time
        '
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(980, 620)
        Me.Controls.Add(Me.grdTimeCard)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "frm_H_Time"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ورود تایم کارت"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Z_Groh1 As Z_Groh
    Friend WithEvents cboPayMonth As ComboBox
    Friend WithEvents cboFinanceYear As ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtWorkDay As System.Windows.Forms.TextBox
    Friend WithEvents cmdSetWorkDay As System.Windows.Forms.Button
    Friend WithEvents grdTimeCard As RALVELINDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
End Class
