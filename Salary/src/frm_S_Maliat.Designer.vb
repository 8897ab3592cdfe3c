<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_S_Maliat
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboFinanceYear = New ComboBox
        Me.lblStart = New System.Windows.Forms.Label
        Me.datStart = New Z_Date
        Me.lblEnd = New System.Windows.Forms.Label
        Me.datEnd = New Z_Date
        Me.lblMin = New System.Windows.Forms.Label
        Me.Z_Min = New Z_Price
        Me.lblMax = New System.Windows.Forms.Label
        Me.Z_Max = New Z_Price
        Me.lblRate = New System.Windows.Forms.Label
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.grdTax = New RALVELINDataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdEdit = New System.Windows.Forms.Button
        Me.CmdNew = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cboFinanceYear)
        Me.Panel1.Controls.Add(Me.lblStart)
        Me.Panel1.Controls.Add(Me.datStart)
        Me.Panel1.Controls.Add(Me.lblEnd)
        Me.Panel1.Controls.Add(Me.datEnd)
        Me.Panel1.Controls.Add(Me.lblMin)
        Me.Panel1.Controls.Add(Me.Z_Min)
        Me.Panel1.Controls.Add(Me.lblMax)
        Me.Panel1.Controls.Add(Me.Z_Max)
        Me.Panel1.Controls.Add(Me.lblRate)
        Me.Panel1.Controls.Add(Me.txtRate)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(980, 90)
        Me.Panel1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(905, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "سال مالی:"
        '
        'cboFinanceYear
        '
        Me.cboFinanceYear.Location = New System.Drawing.Point(687, 8)
        Me.cboFinanceYear.Name = "cboFinanceYear"
        Me.cboFinanceYear.Size = New System.Drawing.Size(215, 31)
        Me.cboFinanceYear.TabIndex = 0
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Location = New System.Drawing.Point(610, 11)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Text = "از تاریخ:"
        '
        'datStart
        '
        Me.datStart.z_IS_No_Sale = True
        Me.datStart.Location = New System.Drawing.Point(430, 8)
        Me.datStart.Name = "datStart"
        Me.datStart.Size = New System.Drawing.Size(170, 31)
        Me.datStart.TabIndex = 1
        '
        'lblEnd
        '
        Me.lblEnd.AutoSize = True
        Me.lblEnd.Location = New System.Drawing.Point(360, 11)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Text = "تا تاریخ:"
        '
        'datEnd
        '
        Me.datEnd.z_IS_No_Sale = True
        Me.datEnd.Location = New System.Drawing.Point(180, 8)
        Me.datEnd.Name = "datEnd"
        Me.datEnd.Size = New System.Drawing.Size(170, 31)
        Me.datEnd.TabIndex = 2
        '
        'lblMin
        '
        Me.lblMin.AutoSize = True
        Me.lblMin.Location = New System.Drawing.Point(905, 53)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Text = "از مبلغ:"
        '
        'Z_Min
        '
        Me.Z_Min.BackColor = System.Drawing.Color.White
        Me.Z_Min.Location = New System.Drawing.Point(700, 50)
        Me.Z_Min.Name = "Z_Min"
        Me.Z_Min.Size = New System.Drawing.Size(200, 31)
        Me.Z_Min.TabIndex = 3
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.Location = New System.Drawing.Point(630, 53)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Text = "تا مبلغ:"
        '
        'Z_Max
        '
        Me.Z_Max.BackColor = System.Drawing.Color.White
        Me.Z_Max.Location = New System.Drawing.Point(420, 50)
        Me.Z_Max.Name = "Z_Max"
        Me.Z_Max.Size = New System.Drawing.Size(200, 31)
        Me.Z_Max.TabIndex = 4
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.Location = New System.Drawing.Point(330, 53)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Text = "نرخ (درصد):"
        '
        'txtRate
        '
        Me.txtRate.MaxLength = 3
        Me.txtRate.Location = New System.Drawing.Point(250, 50)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(70, 31)
        Me.txtRate.TabIndex = 5
        '
        'grdTax
        '
        Me.grdTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTax.Name = "grdTax"
        Me.grdTax.TabIndex = 1
        Me.grdTax.Toolbar_Expand = False
        Me.grdTax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdEdit)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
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
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Location = New System.Drawing.Point(592, 23)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(87, 37)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "حذف"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(688, 23)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(87, 37)
        Me.CmdSave.TabIndex = 2
        Me.CmdSave.Text = "ثبت"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdEdit
        '
        Me.CmdEdit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEdit.Location = New System.Drawing.Point(784, 23)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(87, 37)
        Me.CmdEdit.TabIndex = 1
        Me.CmdEdit.Text = "اصلاح"
        Me.CmdEdit.UseVisualStyleBackColor = False
        '
        'CmdNew
        '
        Me.CmdNew.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Location = New System.Drawing.Point(880, 23)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(87, 37)
        Me.CmdNew.TabIndex = 0
        Me.CmdNew.Text = "جدید"
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'frm_S_Maliat
        '
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(980, 560)
        Me.Controls.Add(Me.grdTax)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "frm_S_Maliat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "جدول مالیات"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboFinanceYear As ComboBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents datStart As Z_Date
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents datEnd As Z_Date
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents Z_Min As Z_Price
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents Z_Max As Z_Price
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents grdTax As RALVELINDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
End Class
