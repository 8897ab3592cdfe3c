<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport_Mission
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Z_Groh1 = New Salary.Z_Groh
        Me.cboNezamType = New ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboPayMonth2 = New ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboPayMonth = New ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboFinanceYear = New ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmdReward = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = My.MySettings.Default.Panel_Back_Color
        Me.GroupBox1.Controls.Add(Me.Z_Groh1)
        Me.GroupBox1.Controls.Add(Me.cboNezamType)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Panel_Back_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = My.MySettings.Default.Text_Font
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(535, 310)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Z_Groh1
        '
        Me.Z_Groh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh1.Caption = "حوزه محل خدمت:"
        Me.Z_Groh1.Caption_Visible = True
        Me.Z_Groh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Groh1.Get_Funtcion = Nothing
        Me.Z_Groh1.ID = ""
        Me.Z_Groh1.IS_NextFocus = True
        Me.Z_Groh1.Location = New System.Drawing.Point(11, 198)
        Me.Z_Groh1.Name = "Z_Groh1"
        Me.Z_Groh1.Size = New System.Drawing.Size(515, 39)
        Me.Z_Groh1.TabIndex = 0
        Me.Z_Groh1.Name_Code_C_GH = "Code_S_GH"
        Me.Z_Groh1.zName_Table = "S_Groh"
        '
        'cboNezamType
        '
        Me.cboNezamType.DropListFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboNezamType.Location = New System.Drawing.Point(11, 256)
        Me.cboNezamType.Name = "cboNezamType"
        Me.cboNezamType.Size = New System.Drawing.Size(388, 31)
        Me.cboNezamType.TabIndex = 3
        Me.cboNezamType.Text = "ComboBox1"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label30.Font = My.MySettings.Default.Text_Font
        Me.Label30.Location = New System.Drawing.Point(407, 259)
        Me.Label30.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 24)
        Me.Label30.TabIndex = 75
        Me.Label30.Text = "نوع استخدام:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox2.Controls.Add(Me.cboPayMonth2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cboPayMonth)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cboFinanceYear)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = My.MySettings.Default.Text_Font
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(535, 189)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'cboPayMonth2
        '
        Me.cboPayMonth2.Location = New System.Drawing.Point(24, 134)
        Me.cboPayMonth2.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.cboPayMonth2.Name = "cboPayMonth2"
        Me.cboPayMonth2.Size = New System.Drawing.Size(388, 31)
        Me.cboPayMonth2.TabIndex = 73
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.Font = My.MySettings.Default.Text_Font
        Me.Label2.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label2.Location = New System.Drawing.Point(417, 141)
        Me.Label2.Margin = New System.Windows.Forms.Padding(11, 0, 11, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 24)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "تا تاریخ:"
        '
        'cboPayMonth
        '
        Me.cboPayMonth.Location = New System.Drawing.Point(24, 89)
        Me.cboPayMonth.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.cboPayMonth.Name = "cboPayMonth"
        Me.cboPayMonth.Size = New System.Drawing.Size(388, 31)
        Me.cboPayMonth.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.Font = My.MySettings.Default.Text_Font
        Me.Label1.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label1.Location = New System.Drawing.Point(417, 96)
        Me.Label1.Margin = New System.Windows.Forms.Padding(11, 0, 11, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 24)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "از تاریخ:"
        '
        'cboFinanceYear
        '
        Me.cboFinanceYear.Location = New System.Drawing.Point(24, 26)
        Me.cboFinanceYear.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.cboFinanceYear.Name = "cboFinanceYear"
        Me.cboFinanceYear.Size = New System.Drawing.Size(388, 31)
        Me.cboFinanceYear.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.Font = My.MySettings.Default.Text_Font
        Me.Label6.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label6.Location = New System.Drawing.Point(417, 33)
        Me.Label6.Margin = New System.Windows.Forms.Padding(11, 0, 11, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 24)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "سال مالی :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox3.Controls.Add(Me.cmdReward)
        Me.GroupBox3.Controls.Add(Me.btnExit)
        Me.GroupBox3.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 310)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(535, 66)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'cmdReward
        '
        Me.cmdReward.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdReward.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdReward.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdReward.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdReward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReward.Font = My.MySettings.Default.Text_Font
        Me.cmdReward.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdReward.Location = New System.Drawing.Point(413, 21)
        Me.cmdReward.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdReward.Name = "cmdReward"
        Me.cmdReward.Size = New System.Drawing.Size(114, 37)
        Me.cmdReward.TabIndex = 11
        Me.cmdReward.Text = "گزارش ماموریت"
        Me.cmdReward.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = My.MySettings.Default.Text_Font
        Me.btnExit.ForeColor = My.MySettings.Default.Button_Color
        Me.btnExit.Location = New System.Drawing.Point(11, 21)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 37)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "خروج"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'frmReport_Mission
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(535, 376)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Name = "frmReport_Mission"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارش ماموریت"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboNezamType As ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFinanceYear As ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Z_Groh1 As Salary.Z_Groh
    Friend WithEvents cmdReward As System.Windows.Forms.Button
    Friend WithEvents cboPayMonth2 As ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPayMonth As ComboBox
End Class
