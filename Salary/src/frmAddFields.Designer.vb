<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddFields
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.grpPEO = New System.Windows.Forms.GroupBox()
        Me.chLBoxEmployee = New Salary.ESHcheckListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chBoxHas_Print = New System.Windows.Forms.CheckBox()
        Me.txtToDate = New System.Windows.Forms.MaskedTextBox()
        Me.cboFieldType = New Salary.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlDomainFields = New System.Windows.Forms.Panel()
        Me.cboDomainTypes = New Salary.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chBoxConstantZarayeb = New System.Windows.Forms.CheckBox()
        Me.chBoxHas_Formula = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtShow_Sort = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSort = New System.Windows.Forms.TextBox()
        Me.txtFrsName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtEngName = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pnlSalary = New System.Windows.Forms.Panel()
        Me.txtAccCodeBes = New Salary.Z_AccCode()
        Me.txtAccCodeBed = New Salary.Z_AccCode()
        Me.grdNezam = New Salary.RALVELINDataGridView()
        Me.grpReduce = New System.Windows.Forms.GroupBox()
        Me.chBoxDoKarfarma = New System.Windows.Forms.CheckBox()
        Me.chBoxDoSaver = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rdComputePayOut = New System.Windows.Forms.RadioButton()
        Me.rdComputeMonthly = New System.Windows.Forms.RadioButton()
        Me.chBoxHasBackPay = New System.Windows.Forms.CheckBox()
        Me.chBoxShow = New System.Windows.Forms.CheckBox()
        Me.chBoxDoMajazi = New System.Windows.Forms.CheckBox()
        Me.txtDescBes = New System.Windows.Forms.TextBox()
        Me.txtDescBed = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grdlistFields = New Salary.RALVELINDataGridView()
        Me.txtFormula = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.grpPEO.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlDomainFields.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlSalary.SuspendLayout()
        Me.grpReduce.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 627)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(971, 63)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(12, 22)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 26
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdSave.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdSave.Location = New System.Drawing.Point(861, 22)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 24
        Me.CmdSave.Text = "ذخيره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'grpPEO
        '
        Me.grpPEO.Controls.Add(Me.chLBoxEmployee)
        Me.grpPEO.Location = New System.Drawing.Point(12, 22)
        Me.grpPEO.Name = "grpPEO"
        Me.grpPEO.Size = New System.Drawing.Size(283, 214)
        Me.grpPEO.TabIndex = 9
        Me.grpPEO.TabStop = False
        Me.grpPEO.Text = "انواع نظام استخدامی"
        '
        'chLBoxEmployee
        '
        Me.chLBoxEmployee.CheckedMember = Nothing
        Me.chLBoxEmployee.Location = New System.Drawing.Point(24, 33)
        Me.chLBoxEmployee.MultiColumn = False
        Me.chLBoxEmployee.Name = "chLBoxEmployee"
        Me.chLBoxEmployee.SelectedIndex = 0
        Me.chLBoxEmployee.Size = New System.Drawing.Size(232, 168)
        Me.chLBoxEmployee.TabIndex = 10
        Me.chLBoxEmployee.Text = "EsHcheckListBox1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chBoxHas_Print)
        Me.Panel1.Controls.Add(Me.txtToDate)
        Me.Panel1.Controls.Add(Me.cboFieldType)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtFromDate)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.pnlDomainFields)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.chBoxConstantZarayeb)
        Me.Panel1.Controls.Add(Me.chBoxHas_Formula)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtShow_Sort)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtSort)
        Me.Panel1.Controls.Add(Me.txtFrsName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCode)
        Me.Panel1.Controls.Add(Me.txtEngName)
        Me.Panel1.Location = New System.Drawing.Point(609, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(369, 364)
        Me.Panel1.TabIndex = 10
        '
        'chBoxHas_Print
        '
        Me.chBoxHas_Print.AutoSize = True
        Me.chBoxHas_Print.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxHas_Print.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxHas_Print.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxHas_Print.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.chBoxHas_Print.Location = New System.Drawing.Point(14, 333)
        Me.chBoxHas_Print.Name = "chBoxHas_Print"
        Me.chBoxHas_Print.Size = New System.Drawing.Size(124, 28)
        Me.chBoxHas_Print.TabIndex = 75
        Me.chBoxHas_Print.Text = "در حکم چاپ شود؟"
        Me.chBoxHas_Print.UseVisualStyleBackColor = True
        '
        'txtToDate
        '
        Me.txtToDate.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtToDate.Location = New System.Drawing.Point(13, 298)
        Me.txtToDate.Mask = "9999/99/99"
        Me.txtToDate.Name = "txtToDate"
        Me.txtToDate.Size = New System.Drawing.Size(99, 34)
        Me.txtToDate.TabIndex = 74
        '
        'cboFieldType
        '
        Me.cboFieldType.Location = New System.Drawing.Point(10, 204)
        Me.cboFieldType.Name = "cboFieldType"
        Me.cboFieldType.Size = New System.Drawing.Size(240, 36)
        Me.cboFieldType.TabIndex = 72
        '
        'Label9
        '
        Me.Label9.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label9.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label9.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label9.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label9.Location = New System.Drawing.Point(110, 303)
        Me.Label9.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 27)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "تاریخ پایان :"
        '
        'txtFromDate
        '
        Me.txtFromDate.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFromDate.Location = New System.Drawing.Point(185, 300)
        Me.txtFromDate.Mask = "9999/99/99"
        Me.txtFromDate.Name = "txtFromDate"
        Me.txtFromDate.Size = New System.Drawing.Size(99, 34)
        Me.txtFromDate.TabIndex = 73
        '
        'Label8
        '
        Me.Label8.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label8.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label8.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label8.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label8.Location = New System.Drawing.Point(285, 303)
        Me.Label8.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 27)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = "تاریخ شروع :"
        '
        'pnlDomainFields
        '
        Me.pnlDomainFields.Controls.Add(Me.cboDomainTypes)
        Me.pnlDomainFields.Controls.Add(Me.Label7)
        Me.pnlDomainFields.Location = New System.Drawing.Point(12, 247)
        Me.pnlDomainFields.Name = "pnlDomainFields"
        Me.pnlDomainFields.Size = New System.Drawing.Size(336, 44)
        Me.pnlDomainFields.TabIndex = 69
        Me.pnlDomainFields.Visible = False
        '
        'cboDomainTypes
        '
        Me.cboDomainTypes.Location = New System.Drawing.Point(0, 5)
        Me.cboDomainTypes.Name = "cboDomainTypes"
        Me.cboDomainTypes.Size = New System.Drawing.Size(238, 36)
        Me.cboDomainTypes.TabIndex = 66
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label7.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label7.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label7.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label7.Location = New System.Drawing.Point(250, 6)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 24)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "انواع دامین :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label6.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label6.Location = New System.Drawing.Point(262, 213)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 24)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "نوع فیلد :"
        '
        'chBoxConstantZarayeb
        '
        Me.chBoxConstantZarayeb.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxConstantZarayeb.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxConstantZarayeb.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxConstantZarayeb.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.chBoxConstantZarayeb.Location = New System.Drawing.Point(34, 135)
        Me.chBoxConstantZarayeb.Name = "chBoxConstantZarayeb"
        Me.chBoxConstantZarayeb.Size = New System.Drawing.Size(95, 27)
        Me.chBoxConstantZarayeb.TabIndex = 18
        Me.chBoxConstantZarayeb.Text = "ثوابت حکمی"
        Me.chBoxConstantZarayeb.UseVisualStyleBackColor = True
        Me.chBoxConstantZarayeb.Visible = False
        '
        'chBoxHas_Formula
        '
        Me.chBoxHas_Formula.AutoSize = True
        Me.chBoxHas_Formula.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxHas_Formula.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxHas_Formula.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxHas_Formula.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.chBoxHas_Formula.Location = New System.Drawing.Point(34, 106)
        Me.chBoxHas_Formula.Name = "chBoxHas_Formula"
        Me.chBoxHas_Formula.Size = New System.Drawing.Size(95, 28)
        Me.chBoxHas_Formula.TabIndex = 18
        Me.chBoxHas_Formula.Text = "فرمول دارد؟"
        Me.chBoxHas_Formula.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label2.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label2.Location = New System.Drawing.Point(262, 166)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 24)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "الویت نمایش:"
        '
        'txtShow_Sort
        '
        Me.txtShow_Sort.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtShow_Sort.Location = New System.Drawing.Point(10, 161)
        Me.txtShow_Sort.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtShow_Sort.Name = "txtShow_Sort"
        Me.txtShow_Sort.Size = New System.Drawing.Size(240, 31)
        Me.txtShow_Sort.TabIndex = 14
        Me.txtShow_Sort.Text = "500"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label5.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label5.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label5.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label5.Location = New System.Drawing.Point(262, 117)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 24)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "الویت اجرا:"
        '
        'txtSort
        '
        Me.txtSort.Location = New System.Drawing.Point(152, 113)
        Me.txtSort.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtSort.Name = "txtSort"
        Me.txtSort.Size = New System.Drawing.Size(98, 36)
        Me.txtSort.TabIndex = 14
        '
        'txtFrsName
        '
        Me.txtFrsName.BackColor = System.Drawing.Color.White
        Me.txtFrsName.Location = New System.Drawing.Point(8, 65)
        Me.txtFrsName.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtFrsName.Name = "txtFrsName"
        Me.txtFrsName.Size = New System.Drawing.Size(242, 36)
        Me.txtFrsName.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label3.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label3.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label3.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label3.Location = New System.Drawing.Point(62, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 24)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "کد:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label4.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label4.Location = New System.Drawing.Point(262, 66)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 24)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "نام فیلد :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label1.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label1.Location = New System.Drawing.Point(262, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 24)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "نام لاتین فیلد :"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(8, 17)
        Me.txtCode.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(52, 36)
        Me.txtCode.TabIndex = 8
        '
        'txtEngName
        '
        Me.txtEngName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtEngName.Location = New System.Drawing.Point(101, 17)
        Me.txtEngName.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtEngName.Name = "txtEngName"
        Me.txtEngName.ReadOnly = True
        Me.txtEngName.Size = New System.Drawing.Size(149, 36)
        Me.txtEngName.TabIndex = 9
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.GroupBox2.Controls.Add(Me.pnlSalary)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.grpPEO)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(971, 424)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        '
        'pnlSalary
        '
        Me.pnlSalary.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.pnlSalary.Controls.Add(Me.txtAccCodeBes)
        Me.pnlSalary.Controls.Add(Me.txtAccCodeBed)
        Me.pnlSalary.Controls.Add(Me.grdNezam)
        Me.pnlSalary.Controls.Add(Me.grpReduce)
        Me.pnlSalary.Controls.Add(Me.GroupBox4)
        Me.pnlSalary.Controls.Add(Me.chBoxHasBackPay)
        Me.pnlSalary.Controls.Add(Me.chBoxShow)
        Me.pnlSalary.Controls.Add(Me.chBoxDoMajazi)
        Me.pnlSalary.Controls.Add(Me.txtDescBes)
        Me.pnlSalary.Controls.Add(Me.txtDescBed)
        Me.pnlSalary.Controls.Add(Me.Label15)
        Me.pnlSalary.Controls.Add(Me.Label14)
        Me.pnlSalary.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.pnlSalary.Location = New System.Drawing.Point(3, 7)
        Me.pnlSalary.Name = "pnlSalary"
        Me.pnlSalary.Size = New System.Drawing.Size(597, 409)
        Me.pnlSalary.TabIndex = 11
        '
        'txtAccCodeBes
        '
        Me.txtAccCodeBes.BackColor = System.Drawing.Color.Transparent
        Me.txtAccCodeBes.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtAccCodeBes.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtAccCodeBes.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.txtAccCodeBes.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.txtAccCodeBes.Location = New System.Drawing.Point(4, 329)
        Me.txtAccCodeBes.Name = "txtAccCodeBes"
        Me.txtAccCodeBes.Size = New System.Drawing.Size(586, 34)
        Me.txtAccCodeBes.TabIndex = 35
        Me.txtAccCodeBes.z_Caption = "کدحساب بس:"
        Me.txtAccCodeBes.z_ID = ""
        '
        'txtAccCodeBed
        '
        Me.txtAccCodeBed.BackColor = System.Drawing.Color.Transparent
        Me.txtAccCodeBed.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtAccCodeBed.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtAccCodeBed.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.txtAccCodeBed.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.txtAccCodeBed.Location = New System.Drawing.Point(4, 289)
        Me.txtAccCodeBed.Name = "txtAccCodeBed"
        Me.txtAccCodeBed.Size = New System.Drawing.Size(578, 34)
        Me.txtAccCodeBed.TabIndex = 34
        Me.txtAccCodeBed.z_Caption = "کدحساب بد:"
        Me.txtAccCodeBed.z_ID = ""
        '
        'grdNezam
        '
        Me.grdNezam.CurrentRowIndex = -1
        Me.grdNezam.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdNezam.Location = New System.Drawing.Point(4, 8)
        Me.grdNezam.Name = "grdNezam"
        Me.grdNezam.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdNezam.SelectedIndex = 0
        Me.grdNezam.Size = New System.Drawing.Size(426, 242)
        Me.grdNezam.TabIndex = 32
        Me.grdNezam.Text = "DataGridView1"
        Me.grdNezam.Toolbar_Expand = False
        Me.grdNezam.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdNezam.xCon = Nothing
        '
        'grpReduce
        '
        Me.grpReduce.Controls.Add(Me.chBoxDoKarfarma)
        Me.grpReduce.Controls.Add(Me.chBoxDoSaver)
        Me.grpReduce.ForeColor = System.Drawing.Color.LightGray
        Me.grpReduce.Location = New System.Drawing.Point(436, 199)
        Me.grpReduce.Name = "grpReduce"
        Me.grpReduce.Size = New System.Drawing.Size(152, 83)
        Me.grpReduce.TabIndex = 20
        Me.grpReduce.TabStop = False
        Me.grpReduce.Text = "کسور"
        '
        'chBoxDoKarfarma
        '
        Me.chBoxDoKarfarma.AutoSize = True
        Me.chBoxDoKarfarma.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chBoxDoKarfarma.ForeColor = System.Drawing.Color.Black
        Me.chBoxDoKarfarma.Location = New System.Drawing.Point(54, 47)
        Me.chBoxDoKarfarma.Name = "chBoxDoKarfarma"
        Me.chBoxDoKarfarma.Size = New System.Drawing.Size(87, 28)
        Me.chBoxDoKarfarma.TabIndex = 20
        Me.chBoxDoKarfarma.Text = "کارفرمایی؟"
        Me.chBoxDoKarfarma.UseVisualStyleBackColor = True
        '
        'chBoxDoSaver
        '
        Me.chBoxDoSaver.AutoSize = True
        Me.chBoxDoSaver.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chBoxDoSaver.ForeColor = System.Drawing.Color.Black
        Me.chBoxDoSaver.Location = New System.Drawing.Point(48, 25)
        Me.chBoxDoSaver.Name = "chBoxDoSaver"
        Me.chBoxDoSaver.Size = New System.Drawing.Size(93, 28)
        Me.chBoxDoSaver.TabIndex = 19
        Me.chBoxDoSaver.Text = "پس اندازی؟"
        Me.chBoxDoSaver.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdComputePayOut)
        Me.GroupBox4.Controls.Add(Me.rdComputeMonthly)
        Me.GroupBox4.ForeColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Location = New System.Drawing.Point(436, 106)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(151, 92)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "نوع محاسبه"
        '
        'rdComputePayOut
        '
        Me.rdComputePayOut.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rdComputePayOut.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rdComputePayOut.Location = New System.Drawing.Point(6, 58)
        Me.rdComputePayOut.Name = "rdComputePayOut"
        Me.rdComputePayOut.Size = New System.Drawing.Size(142, 28)
        Me.rdComputePayOut.TabIndex = 1
        Me.rdComputePayOut.Text = "محاسبات خارج از حقوق"
        Me.rdComputePayOut.UseVisualStyleBackColor = True
        '
        'rdComputeMonthly
        '
        Me.rdComputeMonthly.AutoSize = True
        Me.rdComputeMonthly.Checked = True
        Me.rdComputeMonthly.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rdComputeMonthly.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rdComputeMonthly.Location = New System.Drawing.Point(33, 35)
        Me.rdComputeMonthly.Name = "rdComputeMonthly"
        Me.rdComputeMonthly.Size = New System.Drawing.Size(115, 28)
        Me.rdComputeMonthly.TabIndex = 0
        Me.rdComputeMonthly.TabStop = True
        Me.rdComputeMonthly.Text = "محاسبات ماهیانه"
        Me.rdComputeMonthly.UseVisualStyleBackColor = True
        '
        'chBoxHasBackPay
        '
        Me.chBoxHasBackPay.AutoSize = True
        Me.chBoxHasBackPay.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxHasBackPay.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxHasBackPay.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxHasBackPay.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.chBoxHasBackPay.Location = New System.Drawing.Point(455, 78)
        Me.chBoxHasBackPay.Name = "chBoxHasBackPay"
        Me.chBoxHasBackPay.Size = New System.Drawing.Size(116, 28)
        Me.chBoxHasBackPay.TabIndex = 18
        Me.chBoxHasBackPay.Text = "تاثیر در معوقات؟"
        Me.chBoxHasBackPay.UseVisualStyleBackColor = True
        '
        'chBoxShow
        '
        Me.chBoxShow.AutoSize = True
        Me.chBoxShow.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxShow.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxShow.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxShow.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.chBoxShow.Location = New System.Drawing.Point(460, 46)
        Me.chBoxShow.Name = "chBoxShow"
        Me.chBoxShow.Size = New System.Drawing.Size(111, 28)
        Me.chBoxShow.TabIndex = 18
        Me.chBoxShow.Text = "نمایش درفیش؟"
        Me.chBoxShow.UseVisualStyleBackColor = True
        '
        'chBoxDoMajazi
        '
        Me.chBoxDoMajazi.AutoSize = True
        Me.chBoxDoMajazi.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxDoMajazi.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxDoMajazi.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxDoMajazi.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.chBoxDoMajazi.Location = New System.Drawing.Point(473, 13)
        Me.chBoxDoMajazi.Name = "chBoxDoMajazi"
        Me.chBoxDoMajazi.Size = New System.Drawing.Size(98, 28)
        Me.chBoxDoMajazi.TabIndex = 18
        Me.chBoxDoMajazi.Text = "مجازی باشد؟"
        Me.chBoxDoMajazi.UseVisualStyleBackColor = True
        '
        'txtDescBes
        '
        Me.txtDescBes.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDescBes.Location = New System.Drawing.Point(4, 261)
        Me.txtDescBes.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtDescBes.Multiline = True
        Me.txtDescBes.Name = "txtDescBes"
        Me.txtDescBes.Size = New System.Drawing.Size(152, 23)
        Me.txtDescBes.TabIndex = 14
        '
        'txtDescBed
        '
        Me.txtDescBed.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDescBed.Location = New System.Drawing.Point(233, 259)
        Me.txtDescBed.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtDescBed.Multiline = True
        Me.txtDescBed.Name = "txtDescBed"
        Me.txtDescBed.Size = New System.Drawing.Size(139, 23)
        Me.txtDescBed.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label15.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label15.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label15.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label15.Location = New System.Drawing.Point(158, 260)
        Me.Label15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 24)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "شرح  بس:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label14.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label14.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label14.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label14.Location = New System.Drawing.Point(372, 258)
        Me.Label14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 24)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "شرح بد:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.grdlistFields)
        Me.GroupBox3.Controls.Add(Me.txtFormula)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Font = New System.Drawing.Font("B Traffic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Green
        Me.GroupBox3.Location = New System.Drawing.Point(0, 384)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(971, 243)
        Me.GroupBox3.TabIndex = 38
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "متن فرمول"
        '
        'grdlistFields
        '
        Me.grdlistFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdlistFields.CurrentRowIndex = -1
        Me.grdlistFields.Location = New System.Drawing.Point(691, 21)
        Me.grdlistFields.Name = "grdlistFields"
        Me.grdlistFields.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdlistFields.SelectedIndex = 0
        Me.grdlistFields.Size = New System.Drawing.Size(275, 222)
        Me.grdlistFields.TabIndex = 72
        Me.grdlistFields.Text = "DataGridView1"
        Me.grdlistFields.Toolbar_Expand = False
        Me.grdlistFields.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdlistFields.xCon = Nothing
        '
        'txtFormula
        '
        Me.txtFormula.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFormula.AllowSeveralTextStyleDrawing = True
        Me.txtFormula.AutoScrollMinSize = New System.Drawing.Size(27, 14)
        Me.txtFormula.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFormula.DescriptionFile = ""
        Me.txtFormula.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFormula.Language = FastColoredTextBoxNS.Language.SQL
        Me.txtFormula.Location = New System.Drawing.Point(3, 21)
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(682, 219)
        Me.txtFormula.TabIndex = 38
        '
        'frmAddFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(971, 690)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.ShowIcon = False
        Me.Name = "frmAddFields"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعریف فیلد"
        Me.GroupBox1.ResumeLayout(False)
        Me.grpPEO.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlDomainFields.ResumeLayout(False)
        Me.pnlDomainFields.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlSalary.ResumeLayout(False)
        Me.pnlSalary.PerformLayout()
        Me.grpReduce.ResumeLayout(False)
        Me.grpReduce.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents grpPEO As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSort As System.Windows.Forms.TextBox
    Friend WithEvents txtFrsName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtEngName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chBoxHas_Formula As System.Windows.Forms.CheckBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents chLBoxEmployee As ESHcheckListBox
    Friend WithEvents pnlSalary As System.Windows.Forms.Panel
    Friend WithEvents chBoxHasBackPay As System.Windows.Forms.CheckBox
    Friend WithEvents chBoxShow As System.Windows.Forms.CheckBox
    Friend WithEvents chBoxDoMajazi As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdComputePayOut As System.Windows.Forms.RadioButton
    Friend WithEvents rdComputeMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents grpReduce As System.Windows.Forms.GroupBox
    Friend WithEvents chBoxDoKarfarma As System.Windows.Forms.CheckBox
    Friend WithEvents chBoxDoSaver As System.Windows.Forms.CheckBox
    Friend WithEvents chBoxConstantZarayeb As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFormula As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtShow_Sort As System.Windows.Forms.TextBox
    Friend WithEvents txtToDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboFieldType As Salary.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFromDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnlDomainFields As System.Windows.Forms.Panel
    Friend WithEvents cboDomainTypes As Salary.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grdNezam As Salary.RALVELINDataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDescBes As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtAccCodeBes As Salary.Z_AccCode
    Friend WithEvents txtAccCodeBed As Salary.Z_AccCode
    Friend WithEvents txtDescBed As System.Windows.Forms.TextBox
    Friend WithEvents chBoxHas_Print As System.Windows.Forms.CheckBox
    Friend WithEvents grdlistFields As Salary.RALVELINDataGridView
End Class
