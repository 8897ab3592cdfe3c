<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_S_Mamoriat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToltError = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.timTool = New System.Windows.Forms.Timer(Me.components)
        Me.txtMatn = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRoz = New System.Windows.Forms.TextBox
        Me.txtBey = New System.Windows.Forms.TextBox
        Me.txtMasafat = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboPayMonth = New ComboBox
        Me.cboFinanceYear = New ComboBox
        Me.Z_Time2 = New Salary.Z_Time
        Me.Z_Date2 = New Salary.Z_Date
        Me.Z_Time1 = New Salary.Z_Time
        Me.Z_date1 = New Salary.Z_Date
        Me.Z_SH1 = New Salary.Z_SH
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToltError
        '
        Me.ToltError.AutoPopDelay = 5000
        Me.ToltError.InitialDelay = 1000
        Me.ToltError.IsBalloon = True
        Me.ToltError.ReshowDelay = 100
        Me.ToltError.ToolTipIcon = System.Windows.Forms.ToolTipIcon.[Error]
        Me.ToltError.ToolTipTitle = "خطا"
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.LightSteelBlue
        Me.ColorDialog1.FullOpen = True
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = My.MySettings.Default.Text_Font
        Me.CmdSave.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdSave.Location = New System.Drawing.Point(525, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(87, 37)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلا" & _
                "عات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(87, 37)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'timTool
        '
        Me.timTool.Interval = 2000
        '
        'txtMatn
        '
        Me.txtMatn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMatn.Location = New System.Drawing.Point(13, 364)
        Me.txtMatn.MaxLength = 250
        Me.txtMatn.Multiline = True
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.Size = New System.Drawing.Size(632, 95)
        Me.txtMatn.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 466)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(632, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(561, 157)
        Me.Label4.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 29)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "شروع:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(317, 157)
        Me.Label1.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 29)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "ساعت:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(317, 218)
        Me.Label2.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 29)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "ساعت:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(561, 218)
        Me.Label3.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 29)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "اتمام:"
        '
        'txtRoz
        '
        Me.txtRoz.BackColor = System.Drawing.Color.White
        Me.txtRoz.Location = New System.Drawing.Point(485, 276)
        Me.txtRoz.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtRoz.MaxLength = 3
        Me.txtRoz.Name = "txtRoz"
        Me.txtRoz.Size = New System.Drawing.Size(71, 36)
        Me.txtRoz.TabIndex = 7
        '
        'txtBey
        '
        Me.txtBey.BackColor = System.Drawing.Color.White
        Me.txtBey.Location = New System.Drawing.Point(290, 276)
        Me.txtBey.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtBey.MaxLength = 3
        Me.txtBey.Name = "txtBey"
        Me.txtBey.Size = New System.Drawing.Size(69, 36)
        Me.txtBey.TabIndex = 8
        '
        'txtMasafat
        '
        Me.txtMasafat.BackColor = System.Drawing.Color.White
        Me.txtMasafat.Location = New System.Drawing.Point(13, 276)
        Me.txtMasafat.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtMasafat.Name = "txtMasafat"
        Me.txtMasafat.Size = New System.Drawing.Size(84, 36)
        Me.txtMasafat.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(100, 280)
        Me.Label5.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 29)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "مسافت/کیلومتر:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(363, 280)
        Me.Label6.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 29)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "بیتوته:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(561, 280)
        Me.Label7.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 29)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = " روز:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(545, 332)
        Me.Label8.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 29)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "علت ماموریت:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label9.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label9.Font = My.MySettings.Default.Text_Font
        Me.Label9.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label9.Location = New System.Drawing.Point(365, 97)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 24)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "ماه پرداخت:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(561, 94)
        Me.Label11.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 29)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "سال مالی :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(429, 280)
        Me.Label10.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 29)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "درصد"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(237, 280)
        Me.Label12.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 29)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "درصد"
        '
        'cboPayMonth
        '
        Me.cboPayMonth.Location = New System.Drawing.Point(239, 91)
        Me.cboPayMonth.Name = "cboPayMonth"
        Me.cboPayMonth.Size = New System.Drawing.Size(127, 36)
        Me.cboPayMonth.TabIndex = 2
        '
        'cboFinanceYear
        '
        Me.cboFinanceYear.Location = New System.Drawing.Point(446, 91)
        Me.cboFinanceYear.Name = "cboFinanceYear"
        Me.cboFinanceYear.Size = New System.Drawing.Size(110, 36)
        Me.cboFinanceYear.TabIndex = 1
        '
        'Z_Time2
        '
        Me.Z_Time2.BackColor = System.Drawing.Color.White
        Me.Z_Time2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Time2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Time2.Location = New System.Drawing.Point(239, 212)
        Me.Z_Time2.Name = "Z_Time2"
        Me.Z_Time2.Size = New System.Drawing.Size(69, 35)
        Me.Z_Time2.TabIndex = 6
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.Location = New System.Drawing.Point(377, 214)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(179, 35)
        Me.Z_Date2.TabIndex = 5
        Me.Z_Date2.z_IS_No_Sale = True
        Me.Z_Date2.z_Text = "1387/01/01"
        '
        'Z_Time1
        '
        Me.Z_Time1.BackColor = System.Drawing.Color.White
        Me.Z_Time1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Time1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Time1.Location = New System.Drawing.Point(239, 151)
        Me.Z_Time1.Name = "Z_Time1"
        Me.Z_Time1.Size = New System.Drawing.Size(69, 35)
        Me.Z_Time1.TabIndex = 4
        '
        'Z_date1
        '
        Me.Z_date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_date1.Location = New System.Drawing.Point(377, 153)
        Me.Z_date1.Name = "Z_date1"
        Me.Z_date1.Size = New System.Drawing.Size(179, 35)
        Me.Z_date1.TabIndex = 3
        Me.Z_date1.z_IS_No_Sale = True
        Me.Z_date1.z_Text = "1387/01/01"
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(239, 29)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(387, 39)
        Me.Z_SH1.TabIndex = 0
        Me.Z_SH1.z_Caption = "پرسنل:"
        Me.Z_SH1.z_Filde_Name = "vwPEO_PST"
        Me.Z_SH1.z_ID = "0"
        Me.Z_SH1.z_ID_Name = "EMP"
        Me.Z_SH1.z_Name_Name = "Name + ' ' + Family"
        Me.Z_SH1.z_Noe = Salary.Z_SH.Ze_Noe_Main.S_Perssnel
        Me.Z_SH1.z_NoeCode = 0
        Me.Z_SH1.z_SQL = Nothing
        Me.Z_SH1.z_Text = ""
        '
        'frm_S_Mamoriat
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(658, 546)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboPayMonth)
        Me.Controls.Add(Me.cboFinanceYear)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtMasafat)
        Me.Controls.Add(Me.txtBey)
        Me.Controls.Add(Me.txtRoz)
        Me.Controls.Add(Me.Z_Time2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Z_Date2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Z_Time1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Z_date1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Z_SH1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtMatn)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_S_Mamoriat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ماموریت"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltError As System.Windows.Forms.ToolTip
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents timTool As System.Windows.Forms.Timer
    Friend WithEvents txtMatn As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_SH1 As Salary.Z_SH
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Z_date1 As Salary.Z_Date
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Z_Time1 As Salary.Z_Time
    Friend WithEvents Z_Time2 As Salary.Z_Time
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Z_Date2 As Salary.Z_Date
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRoz As System.Windows.Forms.TextBox
    Friend WithEvents txtBey As System.Windows.Forms.TextBox
    Friend WithEvents txtMasafat As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboPayMonth As ComboBox
    Friend WithEvents cboFinanceYear As ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label


End Class
