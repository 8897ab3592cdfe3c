<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports_Hokm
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
        Dim UIComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_WorkShobe = New Salary.Z_SH()
        Me.cboHokmBGN = New Salary.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Z_SH1 = New Salary.Z_SH()
        Me.cboTypeHokm = New Salary.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboPersonelStatus = New Salary.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboJobGroup = New Salary.ComboBox()
        Me.cboPost = New Salary.ComboBox()
        Me.Z_Groh1 = New Salary.Z_Groh()
        Me.cboNezamType = New Salary.ComboBox()
        Me.cboTypeInsurance = New Salary.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Z_Date_Start2 = New Salary.Z_Date()
        Me.datIssueDate2 = New Salary.Z_Date()
        Me.datExecutDate2 = New Salary.Z_Date()
        Me.Z_Date_Start1 = New Salary.Z_Date()
        Me.datIssueDate1 = New Salary.Z_Date()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.datExecutDate1 = New Salary.Z_Date()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.CmdRportSelect = New System.Windows.Forms.Button()
        Me.chBoxEnd = New System.Windows.Forms.CheckBox()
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
        Me.GroupBox1.Controls.Add(Me.Z_WorkShobe)
        Me.GroupBox1.Controls.Add(Me.cboHokmBGN)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Z_SH1)
        Me.GroupBox1.Controls.Add(Me.cboTypeHokm)
        Me.GroupBox1.Controls.Add(Me.Label19)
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
        Me.GroupBox1.Location = New System.Drawing.Point(0, 154)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(566, 425)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Z_WorkShobe
        '
        Me.Z_WorkShobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_WorkShobe.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_WorkShobe.Location = New System.Drawing.Point(132, 109)
        Me.Z_WorkShobe.Name = "Z_WorkShobe"
        Me.Z_WorkShobe.Size = New System.Drawing.Size(333, 37)
        Me.Z_WorkShobe.TabIndex = 115
        Me.Z_WorkShobe.z_Caption = "نام کارگاه:"
        Me.Z_WorkShobe.z_Filde_Name = "S_Workshop"
        Me.Z_WorkShobe.z_ID = "0"
        Me.Z_WorkShobe.z_ID_Name = "Code_Workshop"
        Me.Z_WorkShobe.z_Name_Name = "Name_Workshop"
        Me.Z_WorkShobe.z_Noe = Salary.Z_SH.Ze_Noe_Main.S_Workshop
        Me.Z_WorkShobe.z_NoeCode = 0
        Me.Z_WorkShobe.z_SQL = Nothing
        Me.Z_WorkShobe.z_Text = ""
        '
        'cboHokmBGN
        '
        Me.cboHokmBGN.DropListFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        UIComboBoxItem1.FormatStyle.Alpha = 0
        UIComboBoxItem1.IsSeparator = False
        UIComboBoxItem1.Text = "احکام پیش نویس"
        UIComboBoxItem2.FormatStyle.Alpha = 0
        UIComboBoxItem2.IsSeparator = False
        UIComboBoxItem2.Text = "احکام قطعی"
        Me.cboHokmBGN.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem1, UIComboBoxItem2})
        Me.cboHokmBGN.Location = New System.Drawing.Point(132, 379)
        Me.cboHokmBGN.Name = "cboHokmBGN"
        Me.cboHokmBGN.Size = New System.Drawing.Size(246, 31)
        Me.cboHokmBGN.TabIndex = 9
        Me.cboHokmBGN.Text = "(نامشخص)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label5.Font = My.MySettings.Default.Text_Font
        Me.Label5.Location = New System.Drawing.Point(386, 382)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 24)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "وضعیت حکم:"
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(132, 24)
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
        'cboTypeHokm
        '
        Me.cboTypeHokm.DropListFont = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboTypeHokm.Location = New System.Drawing.Point(132, 188)
        Me.cboTypeHokm.Name = "cboTypeHokm"
        Me.cboTypeHokm.Size = New System.Drawing.Size(246, 31)
        Me.cboTypeHokm.TabIndex = 3
        Me.cboTypeHokm.Text = "ComboBox1"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label19.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label19.Location = New System.Drawing.Point(386, 190)
        Me.Label19.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 24)
        Me.Label19.TabIndex = 111
        Me.Label19.Text = "نوع حکم:"
        '
        'cboPersonelStatus
        '
        Me.cboPersonelStatus.Location = New System.Drawing.Point(132, 150)
        Me.cboPersonelStatus.Name = "cboPersonelStatus"
        Me.cboPersonelStatus.Size = New System.Drawing.Size(246, 31)
        Me.cboPersonelStatus.TabIndex = 2
        Me.cboPersonelStatus.Text = "ComboBox1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(386, 153)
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
        Me.Label22.Location = New System.Drawing.Point(386, 227)
        Me.Label22.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 24)
        Me.Label22.TabIndex = 105
        Me.Label22.Text = "عنوان شغلی:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(386, 264)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 24)
        Me.Label16.TabIndex = 103
        Me.Label16.Text = "پست سازمانی :"
        '
        'cboJobGroup
        '
        Me.cboJobGroup.Location = New System.Drawing.Point(132, 226)
        Me.cboJobGroup.Name = "cboJobGroup"
        Me.cboJobGroup.Size = New System.Drawing.Size(246, 31)
        Me.cboJobGroup.TabIndex = 4
        Me.cboJobGroup.Text = "ComboBox1"
        '
        'cboPost
        '
        Me.cboPost.Location = New System.Drawing.Point(132, 264)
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
        Me.Z_Groh1.Location = New System.Drawing.Point(132, 65)
        Me.Z_Groh1.Name = "Z_Groh1"
        Me.Z_Groh1.Size = New System.Drawing.Size(372, 39)
        Me.Z_Groh1.TabIndex = 1
        Me.Z_Groh1.Name_Code_C_GH = "Code_S_GH"
        Me.Z_Groh1.zName_Table = "S_Groh"
        '
        'cboNezamType
        '
        Me.cboNezamType.DropListFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboNezamType.Location = New System.Drawing.Point(132, 303)
        Me.cboNezamType.Name = "cboNezamType"
        Me.cboNezamType.Size = New System.Drawing.Size(246, 31)
        Me.cboNezamType.TabIndex = 6
        Me.cboNezamType.Text = "ComboBox1"
        '
        'cboTypeInsurance
        '
        Me.cboTypeInsurance.DropListFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboTypeInsurance.Location = New System.Drawing.Point(132, 341)
        Me.cboTypeInsurance.Name = "cboTypeInsurance"
        Me.cboTypeInsurance.Size = New System.Drawing.Size(246, 31)
        Me.cboTypeInsurance.TabIndex = 7
        Me.cboTypeInsurance.Text = "ComboBox1"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label30.Font = My.MySettings.Default.Text_Font
        Me.Label30.Location = New System.Drawing.Point(386, 308)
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
        Me.Label32.Location = New System.Drawing.Point(386, 345)
        Me.Label32.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 24)
        Me.Label32.TabIndex = 77
        Me.Label32.Text = "نوع بیمه:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Z_Date_Start2)
        Me.GroupBox2.Controls.Add(Me.datIssueDate2)
        Me.GroupBox2.Controls.Add(Me.datExecutDate2)
        Me.GroupBox2.Controls.Add(Me.Z_Date_Start1)
        Me.GroupBox2.Controls.Add(Me.datIssueDate1)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.datExecutDate1)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = My.MySettings.Default.Text_Font
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(566, 169)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label4.Location = New System.Drawing.Point(231, 124)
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
        Me.Label3.Location = New System.Drawing.Point(221, 80)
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
        Me.Label1.Location = New System.Drawing.Point(221, 36)
        Me.Label1.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 24)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "تا"
        '
        'Z_Date_Start2
        '
        Me.Z_Date_Start2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_Start2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_Start2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_Start2.Location = New System.Drawing.Point(21, 121)
        Me.Z_Date_Start2.Name = "Z_Date_Start2"
        Me.Z_Date_Start2.Size = New System.Drawing.Size(195, 31)
        Me.Z_Date_Start2.TabIndex = 5
        Me.Z_Date_Start2.z_IS_No_Sale = True
        Me.Z_Date_Start2.z_Text = "1387/01/01"
        '
        'datIssueDate2
        '
        Me.datIssueDate2.BackColor = System.Drawing.SystemColors.Window
        Me.datIssueDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.datIssueDate2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datIssueDate2.Location = New System.Drawing.Point(21, 33)
        Me.datIssueDate2.Name = "datIssueDate2"
        Me.datIssueDate2.Size = New System.Drawing.Size(195, 31)
        Me.datIssueDate2.TabIndex = 1
        Me.datIssueDate2.z_IS_No_Sale = True
        Me.datIssueDate2.z_Text = "1387/01/01"
        '
        'datExecutDate2
        '
        Me.datExecutDate2.BackColor = System.Drawing.SystemColors.Window
        Me.datExecutDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.datExecutDate2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datExecutDate2.Location = New System.Drawing.Point(21, 77)
        Me.datExecutDate2.Name = "datExecutDate2"
        Me.datExecutDate2.Size = New System.Drawing.Size(195, 31)
        Me.datExecutDate2.TabIndex = 3
        Me.datExecutDate2.z_IS_No_Sale = True
        Me.datExecutDate2.z_Text = "1387/01/01"
        '
        'Z_Date_Start1
        '
        Me.Z_Date_Start1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_Start1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_Start1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_Start1.Location = New System.Drawing.Point(253, 121)
        Me.Z_Date_Start1.Name = "Z_Date_Start1"
        Me.Z_Date_Start1.Size = New System.Drawing.Size(195, 31)
        Me.Z_Date_Start1.TabIndex = 4
        Me.Z_Date_Start1.z_IS_No_Sale = True
        Me.Z_Date_Start1.z_Text = "1300/01/01"
        '
        'datIssueDate1
        '
        Me.datIssueDate1.BackColor = System.Drawing.SystemColors.Window
        Me.datIssueDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.datIssueDate1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datIssueDate1.Location = New System.Drawing.Point(253, 33)
        Me.datIssueDate1.Name = "datIssueDate1"
        Me.datIssueDate1.Size = New System.Drawing.Size(195, 31)
        Me.datIssueDate1.TabIndex = 0
        Me.datIssueDate1.z_IS_No_Sale = True
        Me.datIssueDate1.z_Text = "1300/01/01"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label17.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label17.Location = New System.Drawing.Point(454, 36)
        Me.Label17.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(96, 24)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "تاریخ صدور حکم:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label44.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label44.Location = New System.Drawing.Point(455, 80)
        Me.Label44.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(95, 24)
        Me.Label44.TabIndex = 99
        Me.Label44.Text = "تاریخ اجرای حکم:"
        '
        'datExecutDate1
        '
        Me.datExecutDate1.BackColor = System.Drawing.SystemColors.Window
        Me.datExecutDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.datExecutDate1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datExecutDate1.Location = New System.Drawing.Point(253, 77)
        Me.datExecutDate1.Name = "datExecutDate1"
        Me.datExecutDate1.Size = New System.Drawing.Size(195, 31)
        Me.datExecutDate1.TabIndex = 2
        Me.datExecutDate1.z_IS_No_Sale = True
        Me.datExecutDate1.z_Text = "1300/01/01"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(454, 124)
        Me.Label39.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(96, 24)
        Me.Label39.TabIndex = 107
        Me.Label39.Text = "تاریخ آغاز به کار:"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox3.Controls.Add(Me.chBoxEnd)
        Me.GroupBox3.Controls.Add(Me.btnExit)
        Me.GroupBox3.Controls.Add(Me.CmdRportSelect)
        Me.GroupBox3.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 570)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(566, 66)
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
        Me.CmdRportSelect.Location = New System.Drawing.Point(454, 21)
        Me.CmdRportSelect.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdRportSelect.Name = "CmdRportSelect"
        Me.CmdRportSelect.Size = New System.Drawing.Size(100, 37)
        Me.CmdRportSelect.TabIndex = 5
        Me.CmdRportSelect.Text = "انتخاب گزارش"
        Me.CmdRportSelect.UseVisualStyleBackColor = False
        '
        'chBoxEnd
        '
        Me.chBoxEnd.AutoSize = True
        Me.chBoxEnd.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxEnd.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxEnd.Font = My.MySettings.Default.Text_Font
        Me.chBoxEnd.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.chBoxEnd.Location = New System.Drawing.Point(221, 26)
        Me.chBoxEnd.Name = "chBoxEnd"
        Me.chBoxEnd.Size = New System.Drawing.Size(148, 28)
        Me.chBoxEnd.TabIndex = 11
        Me.chBoxEnd.Text = "نمایش فقط آخرین حکم"
        Me.chBoxEnd.UseVisualStyleBackColor = True
        '
        'frmReports_Hokm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(566, 636)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReports_Hokm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارشات احکام"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboNezamType As Salary.ComboBox
    Friend WithEvents cboTypeInsurance As Salary.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents CmdRportSelect As System.Windows.Forms.Button
    Friend WithEvents Z_Groh1 As Salary.Z_Groh
    Friend WithEvents datExecutDate1 As Salary.Z_Date
    Friend WithEvents datIssueDate1 As Salary.Z_Date
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboJobGroup As Salary.ComboBox
    Friend WithEvents cboPost As Salary.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboPersonelStatus As Salary.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboTypeHokm As Salary.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Z_Date_Start1 As Salary.Z_Date
    Friend WithEvents Z_Date_Start2 As Salary.Z_Date
    Friend WithEvents datIssueDate2 As Salary.Z_Date
    Friend WithEvents datExecutDate2 As Salary.Z_Date
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Z_SH1 As Salary.Z_SH
    Friend WithEvents cboHokmBGN As Salary.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Z_WorkShobe As Salary.Z_SH
    Friend WithEvents chBoxEnd As System.Windows.Forms.CheckBox
End Class
