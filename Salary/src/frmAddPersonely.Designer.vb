<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddPersonely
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
        Me.lblEMP = New System.Windows.Forms.Label()
        Me.txtEMP = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblFamily = New System.Windows.Forms.Label()
        Me.txtFamily = New System.Windows.Forms.TextBox()
        Me.lblFather = New System.Windows.Forms.Label()
        Me.txtFather = New System.Windows.Forms.TextBox()
        Me.lblMeli = New System.Windows.Forms.Label()
        Me.txtMeli = New System.Windows.Forms.TextBox()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.lblBirth = New System.Windows.Forms.Label()
        Me.zBirth = New Salary.Z_Date()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.cboGender = New System.Windows.Forms.ComboBox()
        Me.lblNezam = New System.Windows.Forms.Label()
        Me.cboNezam = New Salary.ComboBox()
        Me.lblPost = New System.Windows.Forms.Label()
        Me.cboPost = New Salary.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboStatus = New Salary.ComboBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.zStart = New Salary.Z_Date()
        Me.lblBime = New System.Windows.Forms.Label()
        Me.txtBime = New System.Windows.Forms.TextBox()
        Me.lblInsuranceType = New System.Windows.Forms.Label()
        Me.cboInsuranceType = New Salary.ComboBox()
        Me.lblJobInsurance = New System.Windows.Forms.Label()
        Me.cboJobInsurance = New Salary.ComboBox()
        Me.lblChild = New System.Windows.Forms.Label()
        Me.txtChild = New System.Windows.Forms.TextBox()
        Me.lblCertificate = New System.Windows.Forms.Label()
        Me.txtCertificate = New System.Windows.Forms.TextBox()
        Me.lblBirthLoc = New System.Windows.Forms.Label()
        Me.txtBirthLoc = New System.Windows.Forms.TextBox()
        Me.zHoze = New Salary.Z_Groh()
        Me.zWorkshop = New Salary.Z_SH()
        Me.grdProp = New Salary.RALVELINDataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEMP
        '
        Me.lblEMP.AutoSize = True
        Me.lblEMP.BackColor = System.Drawing.Color.Transparent
        Me.lblEMP.Location = New System.Drawing.Point(606, 18)
        Me.lblEMP.Text = "شناسایی:"
        Me.lblEMP.Name = "lblEMP"
        '
        'txtEMP
        '
        Me.txtEMP.Location = New System.Drawing.Point(390, 15)
        Me.txtEMP.Size = New System.Drawing.Size(210, 30)
        Me.txtEMP.TabIndex = 0
        Me.txtEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEMP.Name = "txtEMP"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(231, 18)
        Me.lblName.Text = "نام:"
        Me.lblName.Name = "lblName"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(15, 15)
        Me.txtName.Size = New System.Drawing.Size(210, 30)
        Me.txtName.TabIndex = 1
        Me.txtName.Name = "txtName"
        '
        'lblFamily
        '
        Me.lblFamily.AutoSize = True
        Me.lblFamily.BackColor = System.Drawing.Color.Transparent
        Me.lblFamily.Location = New System.Drawing.Point(606, 58)
        Me.lblFamily.Text = "نام خانوادگی:"
        Me.lblFamily.Name = "lblFamily"
        '
        'txtFamily
        '
        Me.txtFamily.Location = New System.Drawing.Point(390, 55)
        Me.txtFamily.Size = New System.Drawing.Size(210, 30)
        Me.txtFamily.TabIndex = 2
        Me.txtFamily.Name = "txtFamily"
        '
        'lblFather
        '
        Me.lblFather.AutoSize = True
        Me.lblFather.BackColor = System.Drawing.Color.Transparent
        Me.lblFather.Location = New System.Drawing.Point(231, 58)
        Me.lblFather.Text = "نام پدر:"
        Me.lblFather.Name = "lblFather"
        '
        'txtFather
        '
        Me.txtFather.Location = New System.Drawing.Point(15, 55)
        Me.txtFather.Size = New System.Drawing.Size(210, 30)
        Me.txtFather.TabIndex = 3
        Me.txtFather.Name = "txtFather"
        '
        'lblMeli
        '
        Me.lblMeli.AutoSize = True
        Me.lblMeli.BackColor = System.Drawing.Color.Transparent
        Me.lblMeli.Location = New System.Drawing.Point(606, 98)
        Me.lblMeli.Text = "کد ملی:"
        Me.lblMeli.Name = "lblMeli"
        '
        'txtMeli
        '
        Me.txtMeli.Location = New System.Drawing.Point(390, 95)
        Me.txtMeli.Size = New System.Drawing.Size(210, 30)
        Me.txtMeli.TabIndex = 4
        Me.txtMeli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMeli.Name = "txtMeli"
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Location = New System.Drawing.Point(231, 98)
        Me.lblMobile.Text = "تلفن همراه:"
        Me.lblMobile.Name = "lblMobile"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(15, 95)
        Me.txtMobile.Size = New System.Drawing.Size(210, 30)
        Me.txtMobile.TabIndex = 5
        Me.txtMobile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMobile.Name = "txtMobile"
        '
        'lblBirth
        '
        Me.lblBirth.AutoSize = True
        Me.lblBirth.BackColor = System.Drawing.Color.Transparent
        Me.lblBirth.Location = New System.Drawing.Point(606, 138)
        Me.lblBirth.Text = "تاریخ تولد:"
        Me.lblBirth.Name = "lblBirth"
        '
        'zBirth
        '
        Me.zBirth.BackColor = System.Drawing.SystemColors.Window
        Me.zBirth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.zBirth.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.zBirth.Location = New System.Drawing.Point(390, 135)
        Me.zBirth.Size = New System.Drawing.Size(179, 35)
        Me.zBirth.TabIndex = 6
        Me.zBirth.z_IS_No_Sale = True
        Me.zBirth.Name = "zBirth"
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.BackColor = System.Drawing.Color.Transparent
        Me.lblGender.Location = New System.Drawing.Point(231, 138)
        Me.lblGender.Text = "جنسیت:"
        Me.lblGender.Name = "lblGender"
        '
        'cboGender
        '
        Me.cboGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGender.Items.AddRange(New Object() {"مرد", "زن"})
        Me.cboGender.Location = New System.Drawing.Point(15, 135)
        Me.cboGender.Size = New System.Drawing.Size(210, 30)
        Me.cboGender.TabIndex = 7
        Me.cboGender.Name = "cboGender"
        '
        'lblNezam
        '
        Me.lblNezam.AutoSize = True
        Me.lblNezam.BackColor = System.Drawing.Color.Transparent
        Me.lblNezam.Location = New System.Drawing.Point(606, 178)
        Me.lblNezam.Text = "نوع استخدام:"
        Me.lblNezam.Name = "lblNezam"
        '
        'cboNezam
        '
        Me.cboNezam.Location = New System.Drawing.Point(390, 175)
        Me.cboNezam.Size = New System.Drawing.Size(210, 36)
        Me.cboNezam.TabIndex = 8
        Me.cboNezam.Name = "cboNezam"
        '
        'lblPost
        '
        Me.lblPost.AutoSize = True
        Me.lblPost.BackColor = System.Drawing.Color.Transparent
        Me.lblPost.Location = New System.Drawing.Point(231, 178)
        Me.lblPost.Text = "پست سازمانی:"
        Me.lblPost.Name = "lblPost"
        '
        'cboPost
        '
        Me.cboPost.Location = New System.Drawing.Point(15, 175)
        Me.cboPost.Size = New System.Drawing.Size(210, 36)
        Me.cboPost.TabIndex = 9
        Me.cboPost.Name = "cboPost"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(606, 218)
        Me.lblStatus.Text = "وضعیت پرسنل:"
        Me.lblStatus.Name = "lblStatus"
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(390, 215)
        Me.cboStatus.Size = New System.Drawing.Size(210, 36)
        Me.cboStatus.TabIndex = 10
        Me.cboStatus.Name = "cboStatus"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.BackColor = System.Drawing.Color.Transparent
        Me.lblStart.Location = New System.Drawing.Point(231, 218)
        Me.lblStart.Text = "تاریخ شروع به کار:"
        Me.lblStart.Name = "lblStart"
        '
        'zStart
        '
        Me.zStart.BackColor = System.Drawing.SystemColors.Window
        Me.zStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.zStart.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.zStart.Location = New System.Drawing.Point(15, 215)
        Me.zStart.Size = New System.Drawing.Size(179, 35)
        Me.zStart.TabIndex = 11
        Me.zStart.z_IS_No_Sale = True
        Me.zStart.Name = "zStart"
        '
        'lblBime
        '
        Me.lblBime.AutoSize = True
        Me.lblBime.BackColor = System.Drawing.Color.Transparent
        Me.lblBime.Location = New System.Drawing.Point(606, 258)
        Me.lblBime.Text = "شماره بیمه:"
        Me.lblBime.Name = "lblBime"
        '
        'txtBime
        '
        Me.txtBime.Location = New System.Drawing.Point(390, 255)
        Me.txtBime.Size = New System.Drawing.Size(210, 30)
        Me.txtBime.TabIndex = 12
        Me.txtBime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBime.Name = "txtBime"
        '
        'lblInsuranceType
        '
        Me.lblInsuranceType.AutoSize = True
        Me.lblInsuranceType.BackColor = System.Drawing.Color.Transparent
        Me.lblInsuranceType.Location = New System.Drawing.Point(231, 258)
        Me.lblInsuranceType.Text = "نوع بیمه:"
        Me.lblInsuranceType.Name = "lblInsuranceType"
        '
        'cboInsuranceType
        '
        Me.cboInsuranceType.Location = New System.Drawing.Point(15, 255)
        Me.cboInsuranceType.Size = New System.Drawing.Size(210, 36)
        Me.cboInsuranceType.TabIndex = 13
        Me.cboInsuranceType.Name = "cboInsuranceType"
        '
        'lblJobInsurance
        '
        Me.lblJobInsurance.AutoSize = True
        Me.lblJobInsurance.BackColor = System.Drawing.Color.Transparent
        Me.lblJobInsurance.Location = New System.Drawing.Point(606, 298)
        Me.lblJobInsurance.Text = "عنوان شغل بیمه:"
        Me.lblJobInsurance.Name = "lblJobInsurance"
        '
        'cboJobInsurance
        '
        Me.cboJobInsurance.Location = New System.Drawing.Point(390, 295)
        Me.cboJobInsurance.Size = New System.Drawing.Size(210, 36)
        Me.cboJobInsurance.TabIndex = 14
        Me.cboJobInsurance.Name = "cboJobInsurance"
        '
        'lblChild
        '
        Me.lblChild.AutoSize = True
        Me.lblChild.BackColor = System.Drawing.Color.Transparent
        Me.lblChild.Location = New System.Drawing.Point(231, 298)
        Me.lblChild.Text = "تعداد فرزند:"
        Me.lblChild.Name = "lblChild"
        '
        'txtChild
        '
        Me.txtChild.Location = New System.Drawing.Point(15, 295)
        Me.txtChild.Size = New System.Drawing.Size(210, 30)
        Me.txtChild.TabIndex = 15
        Me.txtChild.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChild.Name = "txtChild"
        '
        'lblCertificate
        '
        Me.lblCertificate.AutoSize = True
        Me.lblCertificate.BackColor = System.Drawing.Color.Transparent
        Me.lblCertificate.Location = New System.Drawing.Point(606, 338)
        Me.lblCertificate.Text = "شماره شناسنامه:"
        Me.lblCertificate.Name = "lblCertificate"
        '
        'txtCertificate
        '
        Me.txtCertificate.Location = New System.Drawing.Point(390, 335)
        Me.txtCertificate.Size = New System.Drawing.Size(210, 30)
        Me.txtCertificate.TabIndex = 16
        Me.txtCertificate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCertificate.Name = "txtCertificate"
        '
        'lblBirthLoc
        '
        Me.lblBirthLoc.AutoSize = True
        Me.lblBirthLoc.BackColor = System.Drawing.Color.Transparent
        Me.lblBirthLoc.Location = New System.Drawing.Point(231, 338)
        Me.lblBirthLoc.Text = "محل تولد:"
        Me.lblBirthLoc.Name = "lblBirthLoc"
        '
        'txtBirthLoc
        '
        Me.txtBirthLoc.Location = New System.Drawing.Point(15, 335)
        Me.txtBirthLoc.Size = New System.Drawing.Size(210, 30)
        Me.txtBirthLoc.TabIndex = 17
        Me.txtBirthLoc.Name = "txtBirthLoc"
        '
        'zHoze
        '
        Me.zHoze.BackColor = System.Drawing.Color.Transparent
        Me.zHoze.Caption = "حوزه محل خدمت:"
        Me.zHoze.Caption_Visible = True
        Me.zHoze.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.zHoze.Get_Funtcion = Nothing
        Me.zHoze.ID = ""
        Me.zHoze.IS_NextFocus = True
        Me.zHoze.Location = New System.Drawing.Point(380, 375)
        Me.zHoze.Size = New System.Drawing.Size(372, 39)
        Me.zHoze.TabIndex = 18
        Me.zHoze.Name_Code_C_GH = "Code_S_GH"
        Me.zHoze.zName_Table = "S_Groh"
        Me.zHoze.Name = "zHoze"
        '
        'zWorkshop
        '
        Me.zWorkshop.BackColor = System.Drawing.Color.Transparent
        Me.zWorkshop.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.zWorkshop.Location = New System.Drawing.Point(10, 375)
        Me.zWorkshop.Size = New System.Drawing.Size(360, 39)
        Me.zWorkshop.TabIndex = 19
        Me.zWorkshop.z_Caption = "کارگاه:"
        Me.zWorkshop.z_Filde_Name = "S_Workshop"
        Me.zWorkshop.z_ID = "0"
        Me.zWorkshop.z_ID_Name = "Code_Workshop"
        Me.zWorkshop.z_Name_Name = "Name_Workshop"
        Me.zWorkshop.z_Noe = Salary.Z_SH.Ze_Noe_Main.S_Workshop
        Me.zWorkshop.z_NoeCode = 0
        Me.zWorkshop.z_SQL = Nothing
        Me.zWorkshop.z_Text = ""
        Me.zWorkshop.Name = "zWorkshop"
        '
        'grdProp
        '
        Me.grdProp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdProp.CurrentRowIndex = -1
        Me.grdProp.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdProp.Location = New System.Drawing.Point(10, 425)
        Me.grdProp.Size = New System.Drawing.Size(740, 180)
        Me.grdProp.TabIndex = 20
        Me.grdProp.Toolbar_Expand = False
        Me.grdProp.xCon = Nothing
        Me.grdProp.Name = "grdProp"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 612)
        Me.GroupBox1.Size = New System.Drawing.Size(760, 68)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Name = "GroupBox1"
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdSave.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdSave.Location = New System.Drawing.Point(648, 22)
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.UseVisualStyleBackColor = False
        Me.CmdSave.Name = "CmdSave"
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(12, 22)
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        Me.CmdExit.Name = "CmdExit"
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        '
        'frmAddPersonely
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.ClientSize = New System.Drawing.Size(760, 680)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grdProp)
        Me.Controls.Add(Me.zWorkshop)
        Me.Controls.Add(Me.zHoze)
        Me.Controls.Add(Me.txtBirthLoc)
        Me.Controls.Add(Me.lblBirthLoc)
        Me.Controls.Add(Me.txtCertificate)
        Me.Controls.Add(Me.lblCertificate)
        Me.Controls.Add(Me.txtChild)
        Me.Controls.Add(Me.lblChild)
        Me.Controls.Add(Me.cboJobInsurance)
        Me.Controls.Add(Me.lblJobInsurance)
        Me.Controls.Add(Me.cboInsuranceType)
        Me.Controls.Add(Me.lblInsuranceType)
        Me.Controls.Add(Me.txtBime)
        Me.Controls.Add(Me.lblBime)
        Me.Controls.Add(Me.zStart)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cboPost)
        Me.Controls.Add(Me.lblPost)
        Me.Controls.Add(Me.cboNezam)
        Me.Controls.Add(Me.lblNezam)
        Me.Controls.Add(Me.cboGender)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.zBirth)
        Me.Controls.Add(Me.lblBirth)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtMeli)
        Me.Controls.Add(Me.lblMeli)
        Me.Controls.Add(Me.txtFather)
        Me.Controls.Add(Me.lblFather)
        Me.Controls.Add(Me.txtFamily)
        Me.Controls.Add(Me.lblFamily)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtEMP)
        Me.Controls.Add(Me.lblEMP)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.CmdExit
        Me.Name = "frmAddPersonely"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مشخصات پرسنل"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEMP As System.Windows.Forms.Label
    Friend WithEvents txtEMP As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblFamily As System.Windows.Forms.Label
    Friend WithEvents txtFamily As System.Windows.Forms.TextBox
    Friend WithEvents lblFather As System.Windows.Forms.Label
    Friend WithEvents txtFather As System.Windows.Forms.TextBox
    Friend WithEvents lblMeli As System.Windows.Forms.Label
    Friend WithEvents txtMeli As System.Windows.Forms.TextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblBirth As System.Windows.Forms.Label
    Friend WithEvents zBirth As Salary.Z_Date
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents cboGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblNezam As System.Windows.Forms.Label
    Friend WithEvents cboNezam As Salary.ComboBox
    Friend WithEvents lblPost As System.Windows.Forms.Label
    Friend WithEvents cboPost As Salary.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As Salary.ComboBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents zStart As Salary.Z_Date
    Friend WithEvents lblBime As System.Windows.Forms.Label
    Friend WithEvents txtBime As System.Windows.Forms.TextBox
    Friend WithEvents lblInsuranceType As System.Windows.Forms.Label
    Friend WithEvents cboInsuranceType As Salary.ComboBox
    Friend WithEvents lblJobInsurance As System.Windows.Forms.Label
    Friend WithEvents cboJobInsurance As Salary.ComboBox
    Friend WithEvents lblChild As System.Windows.Forms.Label
    Friend WithEvents txtChild As System.Windows.Forms.TextBox
    Friend WithEvents lblCertificate As System.Windows.Forms.Label
    Friend WithEvents txtCertificate As System.Windows.Forms.TextBox
    Friend WithEvents lblBirthLoc As System.Windows.Forms.Label
    Friend WithEvents txtBirthLoc As System.Windows.Forms.TextBox
    Friend WithEvents zHoze As Salary.Z_Groh
    Friend WithEvents zWorkshop As Salary.Z_SH
    Friend WithEvents grdProp As Salary.RALVELINDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
