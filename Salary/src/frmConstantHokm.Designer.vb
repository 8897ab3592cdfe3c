Imports RALVELIN
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConstantHokm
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
        Me.Tab = New System.Windows.Forms.TabControl()
        Me.TabPConstantHokm = New System.Windows.Forms.TabPage()
        Me.grdConstantHokm = New RALVELINDataGridView()
        Me.TabPBenefit = New System.Windows.Forms.TabPage()
        Me.grdBenefits = New RALVELINDataGridView()
        Me.TabPReduce = New System.Windows.Forms.TabPage()
        Me.grdReduces = New RALVELINDataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdEdit = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chBoxTax = New System.Windows.Forms.CheckBox()
        Me.chBoxInsuranceStatus = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNumWorkday = New System.Windows.Forms.TextBox()
        Me.cboWorkdayType = New ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cboNezamType = New ComboBox()
        Me.cboFinanceYear = New ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Tab.SuspendLayout()
        Me.TabPConstantHokm.SuspendLayout()
        Me.TabPBenefit.SuspendLayout()
        Me.TabPReduce.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab
        '
        Me.Tab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.TabPConstantHokm)
        Me.Tab.Controls.Add(Me.TabPBenefit)
        Me.Tab.Controls.Add(Me.TabPReduce)
        Me.Tab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Tab.Location = New System.Drawing.Point(3, 136)
        Me.Tab.Name = "Tab"
        Me.Tab.RightToLeftLayout = True
        Me.Tab.SelectedIndex = 0
        Me.Tab.Size = New System.Drawing.Size(864, 413)
        Me.Tab.TabIndex = 46
        '
        'TabPConstantHokm
        '
        Me.TabPConstantHokm.Controls.Add(Me.grdConstantHokm)
        Me.TabPConstantHokm.Location = New System.Drawing.Point(4, 38)
        Me.TabPConstantHokm.Name = "TabPConstantHokm"
        Me.TabPConstantHokm.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPConstantHokm.Size = New System.Drawing.Size(856, 371)
        Me.TabPConstantHokm.TabIndex = 0
        Me.TabPConstantHokm.Text = "ثوابت حکمی"
        Me.TabPConstantHokm.UseVisualStyleBackColor = True
        '
        'grdConstantHokm
        '
        Me.grdConstantHokm.CurrentRowIndex = -1
        Me.grdConstantHokm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdConstantHokm.Location = New System.Drawing.Point(3, 3)
        Me.grdConstantHokm.Name = "grdConstantHokm"
        Me.grdConstantHokm.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdConstantHokm.SelectedIndex = 0
        Me.grdConstantHokm.Size = New System.Drawing.Size(850, 365)
        Me.grdConstantHokm.TabIndex = 2
        Me.grdConstantHokm.Text = "DataGridView1"
        Me.grdConstantHokm.Toolbar_Expand = False
        Me.grdConstantHokm.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdConstantHokm.xCon = Nothing
        '
        'TabPBenefit
        '
        Me.TabPBenefit.Controls.Add(Me.grdBenefits)
        Me.TabPBenefit.Location = New System.Drawing.Point(4, 38)
        Me.TabPBenefit.Name = "TabPBenefit"
        Me.TabPBenefit.Size = New System.Drawing.Size(856, 371)
        Me.TabPBenefit.TabIndex = 2
        Me.TabPBenefit.Text = "ضرایب مزایا"
        Me.TabPBenefit.UseVisualStyleBackColor = True
        '
        'grdBenefits
        '
        Me.grdBenefits.CurrentRowIndex = -1
        Me.grdBenefits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBenefits.Location = New System.Drawing.Point(0, 0)
        Me.grdBenefits.Name = "grdBenefits"
        Me.grdBenefits.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdBenefits.SelectedIndex = 0
        Me.grdBenefits.Size = New System.Drawing.Size(856, 371)
        Me.grdBenefits.TabIndex = 2
        Me.grdBenefits.Text = "DataGridView1"
        Me.grdBenefits.Toolbar_Expand = False
        Me.grdBenefits.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdBenefits.xCon = Nothing
        '
        'TabPReduce
        '
        Me.TabPReduce.Controls.Add(Me.grdReduces)
        Me.TabPReduce.Location = New System.Drawing.Point(4, 38)
        Me.TabPReduce.Name = "TabPReduce"
        Me.TabPReduce.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPReduce.Size = New System.Drawing.Size(856, 371)
        Me.TabPReduce.TabIndex = 1
        Me.TabPReduce.Text = "ضرایب کسور"
        Me.TabPReduce.UseVisualStyleBackColor = True
        '
        'grdReduces
        '
        Me.grdReduces.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdReduces.CurrentRowIndex = -1
        Me.grdReduces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdReduces.Location = New System.Drawing.Point(3, 3)
        Me.grdReduces.Name = "grdReduces"
        Me.grdReduces.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdReduces.SelectedIndex = 0
        Me.grdReduces.Size = New System.Drawing.Size(850, 365)
        Me.grdReduces.TabIndex = 2
        Me.grdReduces.Text = "DataGridView1"
        Me.grdReduces.Toolbar_Expand = False
        Me.grdReduces.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdReduces.xCon = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.CmdEdit)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 549)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(864, 63)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.btnSave.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnSave.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnSave.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.btnSave.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.btnSave.Location = New System.Drawing.Point(758, 19)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(91, 32)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "ثبت"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(15, 18)
        Me.CmdExit.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(90, 35)
        Me.CmdExit.TabIndex = 29
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.cmdDelete.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.cmdDelete.Location = New System.Drawing.Point(459, 19)
        Me.cmdDelete.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(90, 34)
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.Text = "حذف"
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Visible = False
        '
        'CmdNew
        '
        Me.CmdNew.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdNew.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdNew.Location = New System.Drawing.Point(657, 19)
        Me.CmdNew.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(91, 32)
        Me.CmdNew.TabIndex = 6
        Me.CmdNew.Text = "جديد"
        Me.CmdNew.UseVisualStyleBackColor = False
        Me.CmdNew.Visible = False
        '
        'CmdEdit
        '
        Me.CmdEdit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEdit.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdEdit.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdEdit.Location = New System.Drawing.Point(559, 19)
        Me.CmdEdit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(88, 32)
        Me.CmdEdit.TabIndex = 7
        Me.CmdEdit.Text = "اصلاح"
        Me.CmdEdit.UseVisualStyleBackColor = False
        Me.CmdEdit.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.Panel1.Controls.Add(Me.chBoxTax)
        Me.Panel1.Controls.Add(Me.chBoxInsuranceStatus)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtNumWorkday)
        Me.Panel1.Controls.Add(Me.cboWorkdayType)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.cboNezamType)
        Me.Panel1.Controls.Add(Me.cboFinanceYear)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Panel1.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(864, 128)
        Me.Panel1.TabIndex = 40
        '
        'chBoxTax
        '
        Me.chBoxTax.AutoSize = True
        Me.chBoxTax.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxTax.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxTax.Location = New System.Drawing.Point(88, 91)
        Me.chBoxTax.Name = "chBoxTax"
        Me.chBoxTax.Size = New System.Drawing.Size(66, 28)
        Me.chBoxTax.TabIndex = 54
        Me.chBoxTax.Text = "مالیات "
        Me.chBoxTax.UseVisualStyleBackColor = True
        '
        'chBoxInsuranceStatus
        '
        Me.chBoxInsuranceStatus.AutoSize = True
        Me.chBoxInsuranceStatus.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxInsuranceStatus.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxInsuranceStatus.Location = New System.Drawing.Point(30, 57)
        Me.chBoxInsuranceStatus.Name = "chBoxInsuranceStatus"
        Me.chBoxInsuranceStatus.Size = New System.Drawing.Size(124, 28)
        Me.chBoxInsuranceStatus.TabIndex = 53
        Me.chBoxInsuranceStatus.Text = "بیمه تامین اجتماعی"
        Me.chBoxInsuranceStatus.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label2.Location = New System.Drawing.Point(471, 66)
        Me.Label2.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 24)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "تعداد کارکرد:"
        '
        'txtNumWorkday
        '
        Me.txtNumWorkday.Location = New System.Drawing.Point(371, 63)
        Me.txtNumWorkday.Name = "txtNumWorkday"
        Me.txtNumWorkday.Size = New System.Drawing.Size(99, 31)
        Me.txtNumWorkday.TabIndex = 51
        '
        'cboWorkdayType
        '
        Me.cboWorkdayType.Location = New System.Drawing.Point(620, 63)
        Me.cboWorkdayType.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboWorkdayType.Name = "cboWorkdayType"
        Me.cboWorkdayType.Size = New System.Drawing.Size(152, 31)
        Me.cboWorkdayType.TabIndex = 50
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label1.Location = New System.Drawing.Point(772, 68)
        Me.Label1.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 24)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "نوع کارکرد:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label30.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label30.Location = New System.Drawing.Point(771, 16)
        Me.Label30.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 24)
        Me.Label30.TabIndex = 47
        Me.Label30.Text = "نوع استخدام:"
        '
        'cboNezamType
        '
        Me.cboNezamType.AutoSize = False
        Me.cboNezamType.DropListFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboNezamType.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboNezamType.Location = New System.Drawing.Point(371, 16)
        Me.cboNezamType.Name = "cboNezamType"
        Me.cboNezamType.Size = New System.Drawing.Size(400, 29)
        Me.cboNezamType.TabIndex = 48
        '
        'cboFinanceYear
        '
        Me.cboFinanceYear.Location = New System.Drawing.Point(7, 16)
        Me.cboFinanceYear.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboFinanceYear.Name = "cboFinanceYear"
        Me.cboFinanceYear.Size = New System.Drawing.Size(147, 31)
        Me.cboFinanceYear.TabIndex = 42
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label6.Location = New System.Drawing.Point(155, 18)
        Me.Label6.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 24)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "سال مالی :"
        '
        'frmConstantHokm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(864, 612)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "frmConstantHokm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ورود ثوابت حکمی-حقوقی"
        Me.Tab.ResumeLayout(False)
        Me.TabPConstantHokm.ResumeLayout(False)
        Me.TabPBenefit.ResumeLayout(False)
        Me.TabPReduce.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboFinanceYear As ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPConstantHokm As System.Windows.Forms.TabPage
    Friend WithEvents TabPBenefit As System.Windows.Forms.TabPage
    Friend WithEvents TabPReduce As System.Windows.Forms.TabPage
    Friend WithEvents grdReduces As RALVELINDataGridView
    Friend WithEvents grdConstantHokm As RALVELINDataGridView
    Friend WithEvents grdBenefits As RALVELINDataGridView
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboNezamType As ComboBox
    Friend WithEvents chBoxTax As System.Windows.Forms.CheckBox
    Friend WithEvents chBoxInsuranceStatus As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNumWorkday As System.Windows.Forms.TextBox
    Friend WithEvents cboWorkdayType As ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button

End Class
