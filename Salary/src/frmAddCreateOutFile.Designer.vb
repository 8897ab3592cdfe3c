<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddCreateOutFile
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cboTable = New ComboBox()
        Me.grdlistFields = New Salary.RALVELINDataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chBoxConfig = New System.Windows.Forms.CheckBox()
        Me.txtPriority = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboFieldType = New ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEngName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFrsName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFormula = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btn_empty = New System.Windows.Forms.Button()
        Me.btnVir = New System.Windows.Forms.Button()
        Me.btnCount = New System.Windows.Forms.Button()
        Me.btnSum = New System.Windows.Forms.Button()
        Me.btnEntertext = New System.Windows.Forms.Button()
        Me.btnDelItem = New System.Windows.Forms.Button()
        Me.btnParClose = New System.Windows.Forms.Button()
        Me.btnParOpen = New System.Windows.Forms.Button()
        Me.btnMul = New System.Windows.Forms.Button()
        Me.BtnMinus = New System.Windows.Forms.Button()
        Me.BtnDIV = New System.Windows.Forms.Button()
        Me.btnPlus = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = My.MySettings.Default.Panel_Back_Color
        Me.Panel2.Controls.Add(Me.cboTable)
        Me.Panel2.Controls.Add(Me.grdlistFields)
        Me.Panel2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Panel_Back_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel2.Location = New System.Drawing.Point(558, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(316, 370)
        Me.Panel2.TabIndex = 72
        '
        'cboTable
        '
        Me.cboTable.AutoSize = False
        UIComboBoxItem1.FormatStyle.Alpha = 0
        UIComboBoxItem1.IsSeparator = False
        UIComboBoxItem1.Text = "اطلاعات حقوقی"
        UIComboBoxItem2.FormatStyle.Alpha = 0
        UIComboBoxItem2.IsSeparator = False
        UIComboBoxItem2.Text = "تنظیمات سیستم"
        Me.cboTable.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem1, UIComboBoxItem2})
        Me.cboTable.Location = New System.Drawing.Point(7, 3)
        Me.cboTable.Name = "cboTable"
        Me.cboTable.Size = New System.Drawing.Size(306, 29)
        Me.cboTable.TabIndex = 80
        Me.cboTable.Visible = False
        '
        'grdlistFields
        '
        Me.grdlistFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdlistFields.CurrentRowIndex = -1
        Me.grdlistFields.Location = New System.Drawing.Point(3, 38)
        Me.grdlistFields.Name = "grdlistFields"
        Me.grdlistFields.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdlistFields.SelectedIndex = 0
        Me.grdlistFields.Size = New System.Drawing.Size(313, 332)
        Me.grdlistFields.TabIndex = 71
        Me.grdlistFields.Text = "DataGridView1"
        Me.grdlistFields.Toolbar_Expand = False
        Me.grdlistFields.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.grdlistFields.xCon = Nothing
        '
        'Panel1
        '
        Me.Panel1.BackColor = My.MySettings.Default.Form_BackColor
        Me.Panel1.Controls.Add(Me.chBoxConfig)
        Me.Panel1.Controls.Add(Me.txtPriority)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cboFieldType)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtEngName)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtFrsName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtFormula)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(559, 368)
        Me.Panel1.TabIndex = 0
        '
        'chBoxConfig
        '
        Me.chBoxConfig.AutoSize = True
        Me.chBoxConfig.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxConfig.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxConfig.Font = My.MySettings.Default.Text_Font
        Me.chBoxConfig.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.chBoxConfig.Location = New System.Drawing.Point(12, 105)
        Me.chBoxConfig.Name = "chBoxConfig"
        Me.chBoxConfig.Size = New System.Drawing.Size(263, 28)
        Me.chBoxConfig.TabIndex = 4
        Me.chBoxConfig.Text = "فقط از اطلاعات تنظیمات حقوق استفاده شود؟"
        Me.chBoxConfig.UseVisualStyleBackColor = True
        '
        'txtPriority
        '
        Me.txtPriority.Location = New System.Drawing.Point(12, 61)
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.Size = New System.Drawing.Size(128, 34)
        Me.txtPriority.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label5.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label5.Font = My.MySettings.Default.Text_Font
        Me.Label5.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label5.Location = New System.Drawing.Point(141, 69)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 24)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "الویت فیلد:"
        '
        'cboFieldType
        '
        Me.cboFieldType.AutoSize = False
        Me.cboFieldType.Location = New System.Drawing.Point(10, 18)
        Me.cboFieldType.Name = "cboFieldType"
        Me.cboFieldType.Size = New System.Drawing.Size(130, 29)
        Me.cboFieldType.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label2.Location = New System.Drawing.Point(476, 110)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 26)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "متن فرمول:"
        '
        'txtEngName
        '
        Me.txtEngName.Location = New System.Drawing.Point(226, 20)
        Me.txtEngName.Name = "txtEngName"
        Me.txtEngName.Size = New System.Drawing.Size(227, 34)
        Me.txtEngName.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.Font = My.MySettings.Default.Text_Font
        Me.Label4.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label4.Location = New System.Drawing.Point(141, 24)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 24)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "نوع فیلد:"
        '
        'txtFrsName
        '
        Me.txtFrsName.Location = New System.Drawing.Point(226, 60)
        Me.txtFrsName.Name = "txtFrsName"
        Me.txtFrsName.Size = New System.Drawing.Size(227, 34)
        Me.txtFrsName.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.Font = My.MySettings.Default.Text_Font
        Me.Label1.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label1.Location = New System.Drawing.Point(451, 23)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "نام لاتین آیتم:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.Font = My.MySettings.Default.Text_Font
        Me.Label6.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label6.Location = New System.Drawing.Point(451, 68)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 24)
        Me.Label6.TabIndex = 73
        Me.Label6.Text = "نام فارسی آیتم:"
        '
        'txtFormula
        '
        Me.txtFormula.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtFormula.Enabled = False
        Me.txtFormula.Location = New System.Drawing.Point(0, 139)
        Me.txtFormula.Multiline = True
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(559, 231)
        Me.txtFormula.TabIndex = 75
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = My.MySettings.Default.Panel_Back_Color
        Me.GroupBox2.Controls.Add(Me.btn_empty)
        Me.GroupBox2.Controls.Add(Me.btnVir)
        Me.GroupBox2.Controls.Add(Me.btnCount)
        Me.GroupBox2.Controls.Add(Me.btnSum)
        Me.GroupBox2.Controls.Add(Me.btnEntertext)
        Me.GroupBox2.Controls.Add(Me.btnDelItem)
        Me.GroupBox2.Controls.Add(Me.btnParClose)
        Me.GroupBox2.Controls.Add(Me.btnParOpen)
        Me.GroupBox2.Controls.Add(Me.btnMul)
        Me.GroupBox2.Controls.Add(Me.BtnMinus)
        Me.GroupBox2.Controls.Add(Me.BtnDIV)
        Me.GroupBox2.Controls.Add(Me.btnPlus)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Panel_Back_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 18)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(555, 59)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        '
        'btn_empty
        '
        Me.btn_empty.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btn_empty.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btn_empty.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btn_empty.ForeColor = My.MySettings.Default.Button_Color
        Me.btn_empty.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_empty.Location = New System.Drawing.Point(222, 5)
        Me.btn_empty.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btn_empty.Name = "btn_empty"
        Me.btn_empty.Size = New System.Drawing.Size(33, 30)
        Me.btn_empty.TabIndex = 12
        Me.btn_empty.UseVisualStyleBackColor = False
        '
        'btnVir
        '
        Me.btnVir.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnVir.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnVir.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnVir.ForeColor = My.MySettings.Default.Button_Color
        Me.btnVir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVir.Location = New System.Drawing.Point(191, 5)
        Me.btnVir.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnVir.Name = "btnVir"
        Me.btnVir.Size = New System.Drawing.Size(33, 30)
        Me.btnVir.TabIndex = 11
        Me.btnVir.Text = ","
        Me.btnVir.UseVisualStyleBackColor = False
        '
        'btnCount
        '
        Me.btnCount.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnCount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCount.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnCount.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnCount.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnCount.ForeColor = My.MySettings.Default.Button_Color
        Me.btnCount.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCount.Location = New System.Drawing.Point(268, 5)
        Me.btnCount.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(40, 27)
        Me.btnCount.TabIndex = 10
        Me.btnCount.Text = "تعداد"
        Me.btnCount.UseVisualStyleBackColor = False
        '
        'btnSum
        '
        Me.btnSum.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnSum.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSum.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnSum.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnSum.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSum.ForeColor = My.MySettings.Default.Button_Color
        Me.btnSum.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSum.Location = New System.Drawing.Point(308, 5)
        Me.btnSum.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnSum.Name = "btnSum"
        Me.btnSum.Size = New System.Drawing.Size(84, 27)
        Me.btnSum.TabIndex = 9
        Me.btnSum.Text = "مجموع رکورد"
        Me.btnSum.UseVisualStyleBackColor = False
        '
        'btnEntertext
        '
        Me.btnEntertext.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnEntertext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnEntertext.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnEntertext.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnEntertext.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEntertext.ForeColor = My.MySettings.Default.Button_Color
        Me.btnEntertext.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEntertext.Location = New System.Drawing.Point(392, 5)
        Me.btnEntertext.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnEntertext.Name = "btnEntertext"
        Me.btnEntertext.Size = New System.Drawing.Size(77, 27)
        Me.btnEntertext.TabIndex = 7
        Me.btnEntertext.Text = "ورود متن"
        Me.btnEntertext.UseVisualStyleBackColor = False
        '
        'btnDelItem
        '
        Me.btnDelItem.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnDelItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnDelItem.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnDelItem.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnDelItem.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnDelItem.ForeColor = My.MySettings.Default.Button_Color
        Me.btnDelItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelItem.Location = New System.Drawing.Point(469, 6)
        Me.btnDelItem.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnDelItem.Name = "btnDelItem"
        Me.btnDelItem.Size = New System.Drawing.Size(77, 27)
        Me.btnDelItem.TabIndex = 7
        Me.btnDelItem.Text = "حذف آیتم"
        Me.btnDelItem.UseVisualStyleBackColor = False
        '
        'btnParClose
        '
        Me.btnParClose.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnParClose.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnParClose.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnParClose.ForeColor = My.MySettings.Default.Button_Color
        Me.btnParClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParClose.Location = New System.Drawing.Point(158, 5)
        Me.btnParClose.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnParClose.Name = "btnParClose"
        Me.btnParClose.Size = New System.Drawing.Size(33, 30)
        Me.btnParClose.TabIndex = 6
        Me.btnParClose.Text = "("
        Me.btnParClose.UseVisualStyleBackColor = False
        '
        'btnParOpen
        '
        Me.btnParOpen.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnParOpen.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnParOpen.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnParOpen.ForeColor = My.MySettings.Default.Button_Color
        Me.btnParOpen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParOpen.Location = New System.Drawing.Point(125, 5)
        Me.btnParOpen.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnParOpen.Name = "btnParOpen"
        Me.btnParOpen.Size = New System.Drawing.Size(33, 30)
        Me.btnParOpen.TabIndex = 6
        Me.btnParOpen.Text = ")"
        Me.btnParOpen.UseVisualStyleBackColor = False
        '
        'btnMul
        '
        Me.btnMul.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnMul.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnMul.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnMul.ForeColor = My.MySettings.Default.Button_Color
        Me.btnMul.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMul.Location = New System.Drawing.Point(95, 5)
        Me.btnMul.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnMul.Name = "btnMul"
        Me.btnMul.Size = New System.Drawing.Size(33, 30)
        Me.btnMul.TabIndex = 6
        Me.btnMul.Text = "*"
        Me.btnMul.UseVisualStyleBackColor = False
        '
        'BtnMinus
        '
        Me.BtnMinus.BackColor = My.MySettings.Default.cmd_BackColor
        Me.BtnMinus.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.BtnMinus.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.BtnMinus.ForeColor = My.MySettings.Default.Button_Color
        Me.BtnMinus.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnMinus.Location = New System.Drawing.Point(63, 5)
        Me.BtnMinus.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnMinus.Name = "BtnMinus"
        Me.BtnMinus.Size = New System.Drawing.Size(33, 30)
        Me.BtnMinus.TabIndex = 6
        Me.BtnMinus.Text = "-"
        Me.BtnMinus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnMinus.UseVisualStyleBackColor = False
        '
        'BtnDIV
        '
        Me.BtnDIV.BackColor = My.MySettings.Default.cmd_BackColor
        Me.BtnDIV.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.BtnDIV.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.BtnDIV.ForeColor = My.MySettings.Default.Button_Color
        Me.BtnDIV.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnDIV.Location = New System.Drawing.Point(31, 5)
        Me.BtnDIV.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnDIV.Name = "BtnDIV"
        Me.BtnDIV.Size = New System.Drawing.Size(33, 30)
        Me.BtnDIV.TabIndex = 6
        Me.BtnDIV.Text = "/"
        Me.BtnDIV.UseVisualStyleBackColor = False
        '
        'btnPlus
        '
        Me.btnPlus.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnPlus.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnPlus.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnPlus.ForeColor = My.MySettings.Default.Button_Color
        Me.btnPlus.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPlus.Location = New System.Drawing.Point(0, 5)
        Me.btnPlus.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(33, 30)
        Me.btnPlus.TabIndex = 5
        Me.btnPlus.Text = "+"
        Me.btnPlus.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 368)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(874, 89)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(565, 32)
        Me.CmdExit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(87, 37)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnSave.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnSave.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnSave.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = My.MySettings.Default.Text_Font
        Me.btnSave.ForeColor = My.MySettings.Default.Button_Color
        Me.btnSave.Location = New System.Drawing.Point(777, 31)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(87, 37)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "ذخیره"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'frmAddCreateOutFile
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(874, 457)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddCreateOutFile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ایجاد آیتم فایل"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPlus As System.Windows.Forms.Button
    Friend WithEvents btnMul As System.Windows.Forms.Button
    Friend WithEvents BtnMinus As System.Windows.Forms.Button
    Friend WithEvents BtnDIV As System.Windows.Forms.Button
    Friend WithEvents btnParClose As System.Windows.Forms.Button
    Friend WithEvents btnParOpen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEngName As System.Windows.Forms.TextBox
    Friend WithEvents txtFormula As System.Windows.Forms.TextBox
    Friend WithEvents txtFrsName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDelItem As System.Windows.Forms.Button
    Friend WithEvents btnEntertext As System.Windows.Forms.Button
    Friend WithEvents btnSum As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboFieldType As ComboBox
    Friend WithEvents txtPriority As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grdlistFields As RALVELINDataGridView
    Friend WithEvents chBoxConfig As System.Windows.Forms.CheckBox
    Friend WithEvents btnCount As System.Windows.Forms.Button
    Friend WithEvents btnVir As System.Windows.Forms.Button
    Friend WithEvents cboTable As ComboBox
    Friend WithEvents btn_empty As System.Windows.Forms.Button

End Class
