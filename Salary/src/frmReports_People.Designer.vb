<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports_People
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
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.datEndDate_2 = New System.Windows.Forms.MaskedTextBox()
        Me.datEndDate_1 = New System.Windows.Forms.MaskedTextBox()
        Me.txtNumChild_2 = New System.Windows.Forms.TextBox()
        Me.txtNumChild_1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.CmdRportSelect = New System.Windows.Forms.Button()
        Me.Z_Date_Start2 = New Salary.Z_Date()
        Me.datBIRTH_DATE2 = New Salary.Z_Date()
        Me.Z_Date_Start1 = New Salary.Z_Date()
        Me.datBIRTH_DATE1 = New Salary.Z_Date()
        Me.cboReshteTahsili = New ComboBox()
        Me.cboMadrakTahsili = New ComboBox()
        Me.cboMarried = New ComboBox()
        Me.cbmJens = New ComboBox()
        Me.cboTavalod = New ComboBox()
        Me.Z_SH1 = New Salary.Z_SH()
        Me.cboPersonelStatus = New ComboBox()
        Me.cboJobGroup = New ComboBox()
        Me.cboPost = New ComboBox()
        Me.Z_Groh1 = New Salary.Z_Groh()
        Me.cboNezamType = New ComboBox()
        Me.cboTypeInsurance = New ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = My.MySettings.Default.Panel_Back_Color
        Me.GroupBox1.Controls.Add(Me.cboReshteTahsili)
        Me.GroupBox1.Controls.Add(Me.cboMadrakTahsili)
        Me.GroupBox1.Controls.Add(Me.cboMarried)
        Me.GroupBox1.Controls.Add(Me.cbmJens)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cboTavalod)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Z_SH1)
        Me.GroupBox1.Controls.Add(Me.cboPersonelStatus)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.cboJobGroup)
        Me.GroupBox1.Controls.Add(Me.cboPost)
        Me.GroupBox1.Controls.Add(Me.Z_Groh1)
        Me.GroupBox1.Controls.Add(Me.cboNezamType)
        Me.GroupBox1.Controls.Add(Me.cboTypeInsurance)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Panel_Back_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Font = My.MySettings.Default.Text_Font
        Me.GroupBox1.Location = New System.Drawing.Point(0, 194)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(761, 303)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label8.Font = My.MySettings.Default.Text_Font
        Me.Label8.Location = New System.Drawing.Point(641, 254)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 24)
        Me.Label8.TabIndex = 119
        Me.Label8.Text = "جنسیت:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label7.Font = My.MySettings.Default.Text_Font
        Me.Label7.Location = New System.Drawing.Point(641, 212)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 24)
        Me.Label7.TabIndex = 117
        Me.Label7.Text = "محل تولد:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.Font = My.MySettings.Default.Text_Font
        Me.Label6.Location = New System.Drawing.Point(266, 82)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 24)
        Me.Label6.TabIndex = 115
        Me.Label6.Text = "رشته تحصیلی:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label5.Font = My.MySettings.Default.Text_Font
        Me.Label5.Location = New System.Drawing.Point(266, 32)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 24)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "مدرک تحصیلی:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(641, 170)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 24)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "وضعیت تاهل"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(640, 128)
        Me.Label20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 24)
        Me.Label20.TabIndex = 109
        Me.Label20.Text = "وضعیت پرسنل:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(266, 128)
        Me.Label22.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 24)
        Me.Label22.TabIndex = 105
        Me.Label22.Text = "عنوان شغلی:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(266, 170)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 24)
        Me.Label16.TabIndex = 103
        Me.Label16.Text = "پست سازمانی :"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label30.Font = My.MySettings.Default.Text_Font
        Me.Label30.Location = New System.Drawing.Point(266, 212)
        Me.Label30.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 24)
        Me.Label30.TabIndex = 75
        Me.Label30.Text = "نوع استخدام:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label32.Font = My.MySettings.Default.Text_Font
        Me.Label32.Location = New System.Drawing.Point(266, 254)
        Me.Label32.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 24)
        Me.Label32.TabIndex = 77
        Me.Label32.Text = "نوع بیمه:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox2.Controls.Add(Me.datEndDate_2)
        Me.GroupBox2.Controls.Add(Me.datEndDate_1)
        Me.GroupBox2.Controls.Add(Me.txtNumChild_2)
        Me.GroupBox2.Controls.Add(Me.txtNumChild_1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Z_Date_Start2)
        Me.GroupBox2.Controls.Add(Me.datBIRTH_DATE2)
        Me.GroupBox2.Controls.Add(Me.Z_Date_Start1)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.datBIRTH_DATE1)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = My.MySettings.Default.Text_Font
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(761, 200)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'datEndDate_2
        '
        Me.datEndDate_2.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datEndDate_2.Location = New System.Drawing.Point(153, 119)
        Me.datEndDate_2.Mask = "9999/99/99"
        Me.datEndDate_2.Name = "datEndDate_2"
        Me.datEndDate_2.Size = New System.Drawing.Size(195, 31)
        Me.datEndDate_2.TabIndex = 127
        '
        'datEndDate_1
        '
        Me.datEndDate_1.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datEndDate_1.Location = New System.Drawing.Point(376, 122)
        Me.datEndDate_1.Mask = "9999/99/99"
        Me.datEndDate_1.Name = "datEndDate_1"
        Me.datEndDate_1.Size = New System.Drawing.Size(195, 31)
        Me.datEndDate_1.TabIndex = 126
        '
        'txtNumChild_2
        '
        Me.txtNumChild_2.BackColor = System.Drawing.Color.White
        Me.txtNumChild_2.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtNumChild_2.Location = New System.Drawing.Point(239, 163)
        Me.txtNumChild_2.Margin = New System.Windows.Forms.Padding(12, 16, 12, 16)
        Me.txtNumChild_2.MaxLength = 2
        Me.txtNumChild_2.Name = "txtNumChild_2"
        Me.txtNumChild_2.Size = New System.Drawing.Size(109, 29)
        Me.txtNumChild_2.TabIndex = 125
        Me.txtNumChild_2.Text = "10"
        '
        'txtNumChild_1
        '
        Me.txtNumChild_1.BackColor = System.Drawing.Color.White
        Me.txtNumChild_1.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtNumChild_1.Location = New System.Drawing.Point(462, 163)
        Me.txtNumChild_1.Margin = New System.Windows.Forms.Padding(12, 16, 12, 16)
        Me.txtNumChild_1.MaxLength = 2
        Me.txtNumChild_1.Name = "txtNumChild_1"
        Me.txtNumChild_1.Size = New System.Drawing.Size(109, 29)
        Me.txtNumChild_1.TabIndex = 124
        Me.txtNumChild_1.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label9.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label9.Location = New System.Drawing.Point(353, 164)
        Me.Label9.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 24)
        Me.Label9.TabIndex = 123
        Me.Label9.Text = "تا"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(578, 164)
        Me.Label10.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(76, 24)
        Me.Label10.TabIndex = 122
        Me.Label10.Text = "تعداد فرزند:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label4.Location = New System.Drawing.Point(353, 80)
        Me.Label4.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 24)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "تا"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label3.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label3.Location = New System.Drawing.Point(353, 36)
        Me.Label3.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 24)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "تا"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label1.Location = New System.Drawing.Point(353, 122)
        Me.Label1.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 24)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "تا"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label44.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label44.Location = New System.Drawing.Point(578, 36)
        Me.Label44.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label44.Size = New System.Drawing.Size(64, 24)
        Me.Label44.TabIndex = 99
        Me.Label44.Text = "تاریخ تولد:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(578, 80)
        Me.Label39.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label39.Size = New System.Drawing.Size(96, 24)
        Me.Label39.TabIndex = 107
        Me.Label39.Text = "تاریخ آغاز به کار:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label17.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label17.Location = New System.Drawing.Point(578, 122)
        Me.Label17.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(83, 24)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "تاریخ پایان کار:"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox3.Controls.Add(Me.btnExit)
        Me.GroupBox3.Controls.Add(Me.CmdRportSelect)
        Me.GroupBox3.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 488)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(761, 66)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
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
        'CmdRportSelect
        '
        Me.CmdRportSelect.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdRportSelect.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdRportSelect.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdRportSelect.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdRportSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRportSelect.Font = My.MySettings.Default.Text_Font
        Me.CmdRportSelect.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdRportSelect.Location = New System.Drawing.Point(647, 21)
        Me.CmdRportSelect.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdRportSelect.Name = "CmdRportSelect"
        Me.CmdRportSelect.Size = New System.Drawing.Size(100, 37)
        Me.CmdRportSelect.TabIndex = 5
        Me.CmdRportSelect.Text = "انتخاب گزارش"
        Me.CmdRportSelect.UseVisualStyleBackColor = False
        '
        'Z_Date_Start2
        '
        Me.Z_Date_Start2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_Start2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_Start2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_Start2.Location = New System.Drawing.Point(153, 77)
        Me.Z_Date_Start2.Name = "Z_Date_Start2"
        Me.Z_Date_Start2.Size = New System.Drawing.Size(195, 31)
        Me.Z_Date_Start2.TabIndex = 5
        Me.Z_Date_Start2.z_IS_No_Sale = True
        Me.Z_Date_Start2.z_Text = "1387/01/01"
        '
        'datBIRTH_DATE2
        '
        Me.datBIRTH_DATE2.BackColor = System.Drawing.SystemColors.Window
        Me.datBIRTH_DATE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.datBIRTH_DATE2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datBIRTH_DATE2.Location = New System.Drawing.Point(153, 33)
        Me.datBIRTH_DATE2.Name = "datBIRTH_DATE2"
        Me.datBIRTH_DATE2.Size = New System.Drawing.Size(195, 31)
        Me.datBIRTH_DATE2.TabIndex = 3
        Me.datBIRTH_DATE2.z_IS_No_Sale = True
        Me.datBIRTH_DATE2.z_Text = "1387/01/01"
        '
        'Z_Date_Start1
        '
        Me.Z_Date_Start1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_Start1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_Start1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_Start1.Location = New System.Drawing.Point(376, 77)
        Me.Z_Date_Start1.Name = "Z_Date_Start1"
        Me.Z_Date_Start1.Size = New System.Drawing.Size(195, 31)
        Me.Z_Date_Start1.TabIndex = 4
        Me.Z_Date_Start1.z_IS_No_Sale = True
        Me.Z_Date_Start1.z_Text = "1300/01/01"
        '
        'datBIRTH_DATE1
        '
        Me.datBIRTH_DATE1.BackColor = System.Drawing.SystemColors.Window
        Me.datBIRTH_DATE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.datBIRTH_DATE1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datBIRTH_DATE1.Location = New System.Drawing.Point(376, 33)
        Me.datBIRTH_DATE1.Name = "datBIRTH_DATE1"
        Me.datBIRTH_DATE1.Size = New System.Drawing.Size(195, 31)
        Me.datBIRTH_DATE1.TabIndex = 2
        Me.datBIRTH_DATE1.z_IS_No_Sale = True
        Me.datBIRTH_DATE1.z_Text = "1300/01/01"
        '
        'cboReshteTahsili
        '
        Me.cboReshteTahsili.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboReshteTahsili.Location = New System.Drawing.Point(11, 79)
        Me.cboReshteTahsili.Name = "cboReshteTahsili"
        Me.cboReshteTahsili.Size = New System.Drawing.Size(246, 31)
        Me.cboReshteTahsili.TabIndex = 122
        Me.cboReshteTahsili.Text = "ComboBox1"
        '
        'cboMadrakTahsili
        '
        Me.cboMadrakTahsili.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboMadrakTahsili.Location = New System.Drawing.Point(11, 29)
        Me.cboMadrakTahsili.Name = "cboMadrakTahsili"
        Me.cboMadrakTahsili.Size = New System.Drawing.Size(246, 31)
        Me.cboMadrakTahsili.TabIndex = 121
        Me.cboMadrakTahsili.Text = "ComboBox1"
        '
        'cboMarried
        '
        Me.cboMarried.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboMarried.Location = New System.Drawing.Point(386, 167)
        Me.cboMarried.Name = "cboMarried"
        Me.cboMarried.Size = New System.Drawing.Size(246, 31)
        Me.cboMarried.TabIndex = 120
        Me.cboMarried.Text = "ComboBox1"
        '
        'cbmJens
        '
        Me.cbmJens.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cbmJens.DropListFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.IsSeparator = False
        UiComboBoxItem1.Text = "(نامشخص)"
        UiComboBoxItem1.Value = -1
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.IsSeparator = False
        UiComboBoxItem2.Text = "زن"
        UiComboBoxItem2.Value = 2
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.IsSeparator = False
        UiComboBoxItem3.Text = "مرد"
        UiComboBoxItem3.Value = 1
        Me.cbmJens.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2, UiComboBoxItem3})
        Me.cbmJens.Location = New System.Drawing.Point(386, 251)
        Me.cbmJens.Name = "cbmJens"
        Me.cbmJens.Size = New System.Drawing.Size(246, 31)
        Me.cbmJens.TabIndex = 118
        Me.cbmJens.Text = "ComboBox1"
        '
        'cboTavalod
        '
        Me.cboTavalod.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboTavalod.DropListFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboTavalod.Location = New System.Drawing.Point(386, 209)
        Me.cboTavalod.Name = "cboTavalod"
        Me.cboTavalod.Size = New System.Drawing.Size(246, 31)
        Me.cboTavalod.TabIndex = 116
        Me.cboTavalod.Text = "ComboBox1"
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(386, 25)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(315, 39)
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
        'cboPersonelStatus
        '
        Me.cboPersonelStatus.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboPersonelStatus.Location = New System.Drawing.Point(386, 125)
        Me.cboPersonelStatus.Name = "cboPersonelStatus"
        Me.cboPersonelStatus.Size = New System.Drawing.Size(246, 31)
        Me.cboPersonelStatus.TabIndex = 2
        Me.cboPersonelStatus.Text = "ComboBox1"
        '
        'cboJobGroup
        '
        Me.cboJobGroup.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboJobGroup.Location = New System.Drawing.Point(12, 125)
        Me.cboJobGroup.Name = "cboJobGroup"
        Me.cboJobGroup.Size = New System.Drawing.Size(246, 31)
        Me.cboJobGroup.TabIndex = 4
        Me.cboJobGroup.Text = "ComboBox1"
        '
        'cboPost
        '
        Me.cboPost.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboPost.Location = New System.Drawing.Point(12, 167)
        Me.cboPost.Name = "cboPost"
        Me.cboPost.Size = New System.Drawing.Size(246, 31)
        Me.cboPost.TabIndex = 5
        Me.cboPost.Text = "ComboBox1"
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
        Me.Z_Groh1.Location = New System.Drawing.Point(386, 75)
        Me.Z_Groh1.Name = "Z_Groh1"
        Me.Z_Groh1.Size = New System.Drawing.Size(372, 39)
        Me.Z_Groh1.TabIndex = 1
        Me.Z_Groh1.Name_Code_C_GH = "Code_S_GH"
        Me.Z_Groh1.zName_Table = "S_Groh"
        '
        'cboNezamType
        '
        Me.cboNezamType.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboNezamType.DropListFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboNezamType.Location = New System.Drawing.Point(12, 209)
        Me.cboNezamType.Name = "cboNezamType"
        Me.cboNezamType.Size = New System.Drawing.Size(246, 31)
        Me.cboNezamType.TabIndex = 6
        Me.cboNezamType.Text = "ComboBox1"
        '
        'cboTypeInsurance
        '
        Me.cboTypeInsurance.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboTypeInsurance.DropListFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboTypeInsurance.Location = New System.Drawing.Point(12, 251)
        Me.cboTypeInsurance.Name = "cboTypeInsurance"
        Me.cboTypeInsurance.Size = New System.Drawing.Size(246, 31)
        Me.cboTypeInsurance.TabIndex = 7
        Me.cboTypeInsurance.Text = "ComboBox1"
        '
        'frmReports_People
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(761, 554)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReports_People"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارشات پرسنل"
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
    Friend WithEvents cboTypeInsurance As ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents CmdRportSelect As System.Windows.Forms.Button
    Friend WithEvents Z_Groh1 As Salary.Z_Groh
    Friend WithEvents datBIRTH_DATE1 As Salary.Z_Date
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboJobGroup As ComboBox
    Friend WithEvents cboPost As ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboPersonelStatus As ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Z_Date_Start1 As Salary.Z_Date
    Friend WithEvents Z_Date_Start2 As Salary.Z_Date
    Friend WithEvents datBIRTH_DATE2 As Salary.Z_Date
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Z_SH1 As Salary.Z_SH
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTavalod As ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbmJens As ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNumChild_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumChild_1 As System.Windows.Forms.TextBox
    Friend WithEvents cboReshteTahsili As ComboBox
    Friend WithEvents cboMadrakTahsili As ComboBox
    Friend WithEvents cboMarried As ComboBox
    Friend WithEvents datEndDate_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents datEndDate_1 As System.Windows.Forms.MaskedTextBox
End Class
