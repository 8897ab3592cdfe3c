<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_T_Vorod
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
		Me.components = New System.ComponentModel.Container()
		Me.ToltError = New System.Windows.Forms.ToolTip(Me.components)
		Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
		Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
		Me.CmdSave = New System.Windows.Forms.Button()
		Me.CmdExit = New System.Windows.Forms.Button()
		Me.timTool = New System.Windows.Forms.Timer(Me.components)
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.CHB_Ezafe = New System.Windows.Forms.CheckBox()
		Me.CHB_Gheybat = New System.Windows.Forms.CheckBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.cmd_STime = New System.Windows.Forms.Button()
		Me.Z_Time_S_Out = New Salary.Z_Time()
		Me.Z_Time_S_In = New Salary.Z_Time()
		Me.Z_Time_Mojaz = New Salary.Z_Time()
		Me.Z_Time5 = New Salary.Z_Time()
		Me.Z_Time4 = New Salary.Z_Time()
		Me.Z_Time3 = New Salary.Z_Time()
		Me.Z_Time_END = New Salary.Z_Time()
		Me.Z_Time_Start = New Salary.Z_Time()
		Me.Z_date1 = New Salary.Z_Date()
		Me.Z_SH1 = New Salary.Z_SH()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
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
		Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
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
		'GroupBox1
		'
		Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox1.Controls.Add(Me.CmdExit)
		Me.GroupBox1.Controls.Add(Me.CmdSave)
		Me.GroupBox1.Location = New System.Drawing.Point(14, 396)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(632, 68)
		Me.GroupBox1.TabIndex = 4
		Me.GroupBox1.TabStop = False
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(181, 40)
		Me.Label4.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(47, 29)
		Me.Label4.TabIndex = 49
		Me.Label4.Text = "تاریخ:"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(525, 101)
		Me.Label1.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(90, 29)
		Me.Label1.TabIndex = 51
		Me.Label1.Text = "ساعت ورود:"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(525, 167)
		Me.Label2.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(96, 29)
		Me.Label2.TabIndex = 55
		Me.Label2.Text = "ساعت خروج:"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.Label9)
		Me.GroupBox2.Controls.Add(Me.Z_Time_Mojaz)
		Me.GroupBox2.Controls.Add(Me.CHB_Ezafe)
		Me.GroupBox2.Controls.Add(Me.CHB_Gheybat)
		Me.GroupBox2.Controls.Add(Me.Label6)
		Me.GroupBox2.Controls.Add(Me.Z_Time5)
		Me.GroupBox2.Controls.Add(Me.Label5)
		Me.GroupBox2.Controls.Add(Me.Z_Time4)
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.Z_Time3)
		Me.GroupBox2.Location = New System.Drawing.Point(14, 212)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(632, 189)
		Me.GroupBox2.TabIndex = 77
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "کارکرد روز"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Enabled = False
		Me.Label9.Location = New System.Drawing.Point(250, 41)
		Me.Label9.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(93, 29)
		Me.Label9.TabIndex = 85
		Me.Label9.Text = "کارکرد مجاز:"
		'
		'CHB_Ezafe
		'
		Me.CHB_Ezafe.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CHB_Ezafe.ForeColor = System.Drawing.Color.CornflowerBlue
		Me.CHB_Ezafe.Location = New System.Drawing.Point(215, 85)
		Me.CHB_Ezafe.Name = "CHB_Ezafe"
		Me.CHB_Ezafe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CHB_Ezafe.Size = New System.Drawing.Size(172, 33)
		Me.CHB_Ezafe.TabIndex = 83
		Me.CHB_Ezafe.Text = "اضافه کار محاسبه شود"
		Me.CHB_Ezafe.UseVisualStyleBackColor = True
		'
		'CHB_Gheybat
		'
		Me.CHB_Gheybat.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CHB_Gheybat.ForeColor = System.Drawing.Color.CornflowerBlue
		Me.CHB_Gheybat.Location = New System.Drawing.Point(143, 139)
		Me.CHB_Gheybat.Name = "CHB_Gheybat"
		Me.CHB_Gheybat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CHB_Gheybat.Size = New System.Drawing.Size(244, 33)
		Me.CHB_Gheybat.TabIndex = 78
		Me.CHB_Gheybat.Text = "کسر کار با نرخ غیبت محاسبه شود"
		Me.CHB_Gheybat.UseVisualStyleBackColor = True
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(525, 143)
		Me.Label6.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(68, 29)
		Me.Label6.TabIndex = 82
		Me.Label6.Text = "کسر کار:"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(525, 91)
		Me.Label5.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(74, 29)
		Me.Label5.TabIndex = 80
		Me.Label5.Text = "اضافه کار:"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(525, 41)
		Me.Label3.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(105, 29)
		Me.Label3.TabIndex = 78
		Me.Label3.Text = "ساعت کارکرد:"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.ForeColor = System.Drawing.Color.White
		Me.Label7.Location = New System.Drawing.Point(132, 101)
		Me.Label7.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(180, 29)
		Me.Label7.TabIndex = 78
		Me.Label7.Text = "ساعت ورود رسمی شرکت:"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.ForeColor = System.Drawing.Color.White
		Me.Label8.Location = New System.Drawing.Point(132, 167)
		Me.Label8.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(186, 29)
		Me.Label8.TabIndex = 79
		Me.Label8.Text = "ساعت خروج رسمی شرکت:"
		'
		'cmd_STime
		'
		Me.cmd_STime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmd_STime.BackColor = My.MySettings.Default.cmd_BackColor
		Me.cmd_STime.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
		Me.cmd_STime.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
		Me.cmd_STime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmd_STime.Font = My.MySettings.Default.Text_Font
		Me.cmd_STime.ForeColor = My.MySettings.Default.Button_Color
		Me.cmd_STime.Location = New System.Drawing.Point(128, 133)
		Me.cmd_STime.Name = "cmd_STime"
		Me.cmd_STime.Size = New System.Drawing.Size(126, 31)
		Me.cmd_STime.TabIndex = 2
		Me.cmd_STime.Text = "ذخیره ساعت رسمی"
		Me.ToltHelp.SetToolTip(Me.cmd_STime, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
		Me.cmd_STime.UseVisualStyleBackColor = False
		'
		'Z_Time_S_Out
		'
		Me.Z_Time_S_Out.BackColor = System.Drawing.Color.White
		Me.Z_Time_S_Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_Time_S_Out.Font = New System.Drawing.Font("B Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_Time_S_Out.Location = New System.Drawing.Point(14, 157)
		Me.Z_Time_S_Out.Name = "Z_Time_S_Out"
		Me.Z_Time_S_Out.Size = New System.Drawing.Size(108, 49)
		Me.Z_Time_S_Out.TabIndex = 81
		Me.Z_Time_S_Out.Z_Hour = 16
		Me.Z_Time_S_Out.Z_Minute = 30
		'
		'Z_Time_S_In
		'
		Me.Z_Time_S_In.BackColor = System.Drawing.Color.White
		Me.Z_Time_S_In.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_Time_S_In.Font = New System.Drawing.Font("B Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_Time_S_In.Location = New System.Drawing.Point(14, 91)
		Me.Z_Time_S_In.Name = "Z_Time_S_In"
		Me.Z_Time_S_In.Size = New System.Drawing.Size(108, 49)
		Me.Z_Time_S_In.TabIndex = 80
		Me.Z_Time_S_In.Z_Hour = 8
		Me.Z_Time_S_In.Z_Minute = 30
		'
		'Z_Time_Mojaz
		'
		Me.Z_Time_Mojaz.BackColor = System.Drawing.Color.White
		Me.Z_Time_Mojaz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_Time_Mojaz.Enabled = False
		Me.Z_Time_Mojaz.Font = New System.Drawing.Font("B Titr", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_Time_Mojaz.Location = New System.Drawing.Point(118, 35)
		Me.Z_Time_Mojaz.Name = "Z_Time_Mojaz"
		Me.Z_Time_Mojaz.Size = New System.Drawing.Size(122, 35)
		Me.Z_Time_Mojaz.TabIndex = 84
		Me.Z_Time_Mojaz.Z_Hour = 1
		Me.Z_Time_Mojaz.Z_Minute = 1
		'
		'Z_Time5
		'
		Me.Z_Time5.BackColor = System.Drawing.Color.White
		Me.Z_Time5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_Time5.Font = New System.Drawing.Font("B Titr", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_Time5.Location = New System.Drawing.Point(393, 137)
		Me.Z_Time5.Name = "Z_Time5"
		Me.Z_Time5.Size = New System.Drawing.Size(122, 35)
		Me.Z_Time5.TabIndex = 81
		Me.Z_Time5.Z_Hour = 1
		Me.Z_Time5.Z_Minute = 1
		'
		'Z_Time4
		'
		Me.Z_Time4.BackColor = System.Drawing.Color.White
		Me.Z_Time4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_Time4.Font = New System.Drawing.Font("B Titr", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_Time4.Location = New System.Drawing.Point(393, 85)
		Me.Z_Time4.Name = "Z_Time4"
		Me.Z_Time4.Size = New System.Drawing.Size(122, 35)
		Me.Z_Time4.TabIndex = 79
		Me.Z_Time4.Z_Hour = 1
		Me.Z_Time4.Z_Minute = 1
		'
		'Z_Time3
		'
		Me.Z_Time3.BackColor = System.Drawing.Color.White
		Me.Z_Time3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_Time3.Font = New System.Drawing.Font("B Titr", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_Time3.Location = New System.Drawing.Point(393, 35)
		Me.Z_Time3.Name = "Z_Time3"
		Me.Z_Time3.Size = New System.Drawing.Size(122, 35)
		Me.Z_Time3.TabIndex = 5
		Me.Z_Time3.Z_Hour = 1
		Me.Z_Time3.Z_Minute = 1
		'
		'Z_Time_END
		'
		Me.Z_Time_END.BackColor = System.Drawing.Color.White
		Me.Z_Time_END.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_Time_END.Font = New System.Drawing.Font("B Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_Time_END.Location = New System.Drawing.Point(407, 157)
		Me.Z_Time_END.Name = "Z_Time_END"
		Me.Z_Time_END.Size = New System.Drawing.Size(108, 49)
		Me.Z_Time_END.TabIndex = 3
		Me.Z_Time_END.Z_Hour = 1
		Me.Z_Time_END.Z_Minute = 1
		'
		'Z_Time_Start
		'
		Me.Z_Time_Start.BackColor = System.Drawing.Color.White
		Me.Z_Time_Start.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_Time_Start.Font = New System.Drawing.Font("B Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_Time_Start.Location = New System.Drawing.Point(407, 91)
		Me.Z_Time_Start.Name = "Z_Time_Start"
		Me.Z_Time_Start.Size = New System.Drawing.Size(108, 49)
		Me.Z_Time_Start.TabIndex = 2
		Me.Z_Time_Start.Z_Hour = 1
		Me.Z_Time_Start.Z_Minute = 1
		'
		'Z_date1
		'
		Me.Z_date1.BackColor = System.Drawing.SystemColors.Window
		Me.Z_date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Z_date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_date1.Location = New System.Drawing.Point(14, 37)
		Me.Z_date1.Name = "Z_date1"
		Me.Z_date1.Size = New System.Drawing.Size(164, 35)
		Me.Z_date1.TabIndex = 1
		Me.Z_date1.z_IS_No_Sale = True
		Me.Z_date1.z_Text = "1387/01/01"
		'
		'Z_SH1
		'
		Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
		Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Z_SH1.Location = New System.Drawing.Point(238, 33)
		Me.Z_SH1.Name = "Z_SH1"
		Me.Z_SH1.Size = New System.Drawing.Size(408, 39)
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
		'frm_T_Vorod
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = My.MySettings.Default.Form_BackColor
		Me.CancelButton = Me.CmdExit
		Me.ClientSize = New System.Drawing.Size(658, 476)
		Me.Controls.Add(Me.cmd_STime)
		Me.Controls.Add(Me.Z_Time_S_Out)
		Me.Controls.Add(Me.Z_Time_S_In)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.Z_Time_END)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Z_Time_Start)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Z_date1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Z_SH1)
		Me.Controls.Add(Me.GroupBox1)
		Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm_T_Vorod"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ثبت ورود و خروج پرسنل"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ToltError As System.Windows.Forms.ToolTip
	Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
	Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
	Friend WithEvents timTool As System.Windows.Forms.Timer
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents CmdExit As System.Windows.Forms.Button
	Friend WithEvents CmdSave As System.Windows.Forms.Button
	Friend WithEvents Z_SH1 As Salary.Z_SH
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Z_date1 As Salary.Z_Date
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Z_Time_Start As Salary.Z_Time
	Friend WithEvents Z_Time_END As Salary.Z_Time
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Z_Time5 As Salary.Z_Time
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Z_Time4 As Salary.Z_Time
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Z_Time3 As Salary.Z_Time
	Friend WithEvents CHB_Gheybat As System.Windows.Forms.CheckBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Z_Time_S_In As Salary.Z_Time
	Friend WithEvents Z_Time_S_Out As Salary.Z_Time
	Friend WithEvents CHB_Ezafe As System.Windows.Forms.CheckBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Z_Time_Mojaz As Salary.Z_Time
	Friend WithEvents cmd_STime As System.Windows.Forms.Button
End Class
