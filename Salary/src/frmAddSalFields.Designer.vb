<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddSalFields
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Z_Price1 = New Z_Price()
        Me.Z_SH1 = New Z_SH()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescInBijack = New System.Windows.Forms.TextBox()
        Me.datTodate = New System.Windows.Forms.MaskedTextBox()
        Me.datStartDate = New System.Windows.Forms.MaskedTextBox()
        Me.ChBoxSequential = New System.Windows.Forms.CheckBox()
        Me.chkActiveCompute = New System.Windows.Forms.CheckBox()
        Me.cboSalaryType = New ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPay = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlPeople = New System.Windows.Forms.Panel()
        Me.chBConstantPrice = New System.Windows.Forms.CheckBox()
        Me.grdPeoples = New RALVELINDataGridView()
        Me.pnlLoan = New System.Windows.Forms.Panel()
        Me.txtRemainder = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPaymentNumber = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPaymentTotal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotalPrice = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlPeople.SuspendLayout()
        Me.pnlLoan.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 186)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(782, 66)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(12, 22)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(87, 37)
        Me.CmdExit.TabIndex = 26
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = My.MySettings.Default.Text_Font
        Me.CmdSave.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdSave.Location = New System.Drawing.Point(683, 22)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(87, 37)
        Me.CmdSave.TabIndex = 24
        Me.CmdSave.Text = "ذخيره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox2.Controls.Add(Me.Z_Price1)
        Me.GroupBox2.Controls.Add(Me.Z_SH1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtDescInBijack)
        Me.GroupBox2.Controls.Add(Me.datTodate)
        Me.GroupBox2.Controls.Add(Me.datStartDate)
        Me.GroupBox2.Controls.Add(Me.ChBoxSequential)
        Me.GroupBox2.Controls.Add(Me.chkActiveCompute)
        Me.GroupBox2.Controls.Add(Me.cboSalaryType)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lblPay)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtCode)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = My.MySettings.Default.Text_Font
        Me.GroupBox2.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(782, 190)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Z_Price1
        '
        Me.Z_Price1.BackColor = System.Drawing.Color.White
        Me.Z_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price1.Location = New System.Drawing.Point(466, 106)
        Me.Z_Price1.Name = "Z_Price1"
        Me.Z_Price1.Size = New System.Drawing.Size(241, 35)
        Me.Z_Price1.TabIndex = 49
        Me.Z_Price1.z_Price = 0
        Me.Z_Price1.z_RedOnly = False
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(271, 22)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(505, 39)
        Me.Z_SH1.TabIndex = 0
        Me.Z_SH1.z_Caption = "پرسنل:"
        Me.Z_SH1.z_Filde_Name = "vwPEO_PST"
        Me.Z_SH1.z_ID = "0"
        Me.Z_SH1.z_ID_Name = "EMP"
        Me.Z_SH1.z_Name_Name = "Name + ' ' + Family"
        Me.Z_SH1.z_Noe = Z_SH.Ze_Noe_Main.S_Perssnel
        Me.Z_SH1.z_NoeCode = 0
        Me.Z_SH1.z_SQL = Nothing
        Me.Z_SH1.z_Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(183, 74)
        Me.Label4.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 24)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "عنوان فیش:"
        '
        'txtDescInBijack
        '
        Me.txtDescInBijack.BackColor = System.Drawing.Color.White
        Me.txtDescInBijack.Location = New System.Drawing.Point(9, 65)
        Me.txtDescInBijack.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtDescInBijack.Name = "txtDescInBijack"
        Me.txtDescInBijack.Size = New System.Drawing.Size(170, 31)
        Me.txtDescInBijack.TabIndex = 3
        '
        'datTodate
        '
        Me.datTodate.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datTodate.Location = New System.Drawing.Point(9, 146)
        Me.datTodate.Mask = "9999/99/99"
        Me.datTodate.Name = "datTodate"
        Me.datTodate.Size = New System.Drawing.Size(170, 34)
        Me.datTodate.TabIndex = 5
        '
        'datStartDate
        '
        Me.datStartDate.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.datStartDate.Location = New System.Drawing.Point(9, 107)
        Me.datStartDate.Mask = "9999/99/99"
        Me.datStartDate.Name = "datStartDate"
        Me.datStartDate.Size = New System.Drawing.Size(170, 34)
        Me.datStartDate.TabIndex = 4
        '
        'ChBoxSequential
        '
        Me.ChBoxSequential.Location = New System.Drawing.Point(459, 148)
        Me.ChBoxSequential.Name = "ChBoxSequential"
        Me.ChBoxSequential.Size = New System.Drawing.Size(134, 33)
        Me.ChBoxSequential.TabIndex = 43
        Me.ChBoxSequential.Text = "ورودپیاپی باشد؟"
        Me.ChBoxSequential.UseVisualStyleBackColor = True
        '
        'chkActiveCompute
        '
        Me.chkActiveCompute.Checked = True
        Me.chkActiveCompute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveCompute.Location = New System.Drawing.Point(607, 148)
        Me.chkActiveCompute.Name = "chkActiveCompute"
        Me.chkActiveCompute.Size = New System.Drawing.Size(103, 33)
        Me.chkActiveCompute.TabIndex = 43
        Me.chkActiveCompute.Text = "فعال باشد؟"
        Me.chkActiveCompute.UseVisualStyleBackColor = True
        '
        'cboSalaryType
        '
        Me.cboSalaryType.Location = New System.Drawing.Point(271, 67)
        Me.cboSalaryType.Name = "cboSalaryType"
        Me.cboSalaryType.Size = New System.Drawing.Size(353, 31)
        Me.cboSalaryType.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(183, 146)
        Me.Label5.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 24)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "تاریخ خاتمه:"
        '
        'lblPay
        '
        Me.lblPay.Location = New System.Drawing.Point(713, 111)
        Me.lblPay.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.lblPay.Name = "lblPay"
        Me.lblPay.Size = New System.Drawing.Size(44, 24)
        Me.lblPay.TabIndex = 26
        Me.lblPay.Text = "مبلغ:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(183, 110)
        Me.Label3.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 24)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "تاریخ شروع:"
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.Color.White
        Me.txtCode.Location = New System.Drawing.Point(625, 67)
        Me.txtCode.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(84, 31)
        Me.txtCode.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(713, 70)
        Me.Label1.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 24)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "کد:"
        '
        'pnlPeople
        '
        Me.pnlPeople.Controls.Add(Me.chBConstantPrice)
        Me.pnlPeople.Controls.Add(Me.grdPeoples)
        Me.pnlPeople.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPeople.Location = New System.Drawing.Point(0, 190)
        Me.pnlPeople.Name = "pnlPeople"
        Me.pnlPeople.Size = New System.Drawing.Size(782, 62)
        Me.pnlPeople.TabIndex = 36
        Me.pnlPeople.Visible = False
        '
        'chBConstantPrice
        '
        Me.chBConstantPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chBConstantPrice.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chBConstantPrice.Location = New System.Drawing.Point(166, 0)
        Me.chBConstantPrice.Name = "chBConstantPrice"
        Me.chBConstantPrice.Size = New System.Drawing.Size(146, 26)
        Me.chBConstantPrice.TabIndex = 44
        Me.chBConstantPrice.Text = "مبالغ یکسان باشد؟"
        Me.chBConstantPrice.UseVisualStyleBackColor = False
        '
        'grdPeoples
        '
        Me.grdPeoples.CurrentRowIndex = -1
        Me.grdPeoples.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPeoples.Location = New System.Drawing.Point(0, 0)
        Me.grdPeoples.Name = "grdPeoples"
        Me.grdPeoples.RowHeaders = CType(1, Janus.Windows.GridEX.InheritableBoolean)
        Me.grdPeoples.SelectedIndex = 0
        Me.grdPeoples.Size = New System.Drawing.Size(782, 62)
        Me.grdPeoples.TabIndex = 2
        Me.grdPeoples.Text = "DataGridView1"
        Me.grdPeoples.Toolbar_Expand = False
        Me.grdPeoples.VisualStyle = CType(4, Janus.Windows.GridEX.VisualStyle)
        Me.grdPeoples.xCon = Nothing
        '
        'pnlLoan
        '
        Me.pnlLoan.Controls.Add(Me.txtRemainder)
        Me.pnlLoan.Controls.Add(Me.Label6)
        Me.pnlLoan.Controls.Add(Me.txtPaymentNumber)
        Me.pnlLoan.Controls.Add(Me.Label9)
        Me.pnlLoan.Controls.Add(Me.txtPaymentTotal)
        Me.pnlLoan.Controls.Add(Me.Label7)
        Me.pnlLoan.Controls.Add(Me.txtTotalPrice)
        Me.pnlLoan.Controls.Add(Me.Label2)
        Me.pnlLoan.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLoan.Location = New System.Drawing.Point(0, 190)
        Me.pnlLoan.Name = "pnlLoan"
        Me.pnlLoan.Size = New System.Drawing.Size(782, 85)
        Me.pnlLoan.TabIndex = 38
        Me.pnlLoan.Visible = False
        '
        'txtRemainder
        '
        Me.txtRemainder.BackColor = System.Drawing.Color.White
        Me.txtRemainder.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRemainder.Location = New System.Drawing.Point(466, 49)
        Me.txtRemainder.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtRemainder.MaxLength = 15
        Me.txtRemainder.Name = "txtRemainder"
        Me.txtRemainder.Size = New System.Drawing.Size(251, 29)
        Me.txtRemainder.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(716, 50)
        Me.Label6.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 29)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "مانده وام:"
        '
        'txtPaymentNumber
        '
        Me.txtPaymentNumber.BackColor = System.Drawing.Color.White
        Me.txtPaymentNumber.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPaymentNumber.Location = New System.Drawing.Point(28, 46)
        Me.txtPaymentNumber.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtPaymentNumber.MaxLength = 15
        Me.txtPaymentNumber.Name = "txtPaymentNumber"
        Me.txtPaymentNumber.Size = New System.Drawing.Size(251, 29)
        Me.txtPaymentNumber.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(278, 46)
        Me.Label9.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 29)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "شماره حساب :"
        '
        'txtPaymentTotal
        '
        Me.txtPaymentTotal.BackColor = System.Drawing.Color.White
        Me.txtPaymentTotal.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPaymentTotal.Location = New System.Drawing.Point(28, 10)
        Me.txtPaymentTotal.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtPaymentTotal.MaxLength = 15
        Me.txtPaymentTotal.Name = "txtPaymentTotal"
        Me.txtPaymentTotal.Size = New System.Drawing.Size(251, 29)
        Me.txtPaymentTotal.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(278, 10)
        Me.Label7.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 29)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "مبلغ پرداختی:"
        '
        'txtTotalPrice
        '
        Me.txtTotalPrice.BackColor = System.Drawing.Color.White
        Me.txtTotalPrice.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTotalPrice.Location = New System.Drawing.Point(466, 10)
        Me.txtTotalPrice.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtTotalPrice.MaxLength = 15
        Me.txtTotalPrice.Name = "txtTotalPrice"
        Me.txtTotalPrice.Size = New System.Drawing.Size(251, 29)
        Me.txtTotalPrice.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(716, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 29)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "اصل وام:"
        '
        'frmAddSalFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(782, 252)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlLoan)
        Me.Controls.Add(Me.pnlPeople)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.Name = "frmAddSalFields"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعریف فیلد"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlPeople.ResumeLayout(False)
        Me.pnlLoan.ResumeLayout(False)
        Me.pnlLoan.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSalaryType As ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblPay As System.Windows.Forms.Label
    Friend WithEvents chkActiveCompute As System.Windows.Forms.CheckBox
    Friend WithEvents pnlPeople As System.Windows.Forms.Panel
    Friend WithEvents ChBoxSequential As System.Windows.Forms.CheckBox
    Friend WithEvents pnlLoan As System.Windows.Forms.Panel
    Friend WithEvents txtTotalPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRemainder As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPaymentTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chBConstantPrice As System.Windows.Forms.CheckBox
    Friend WithEvents grdPeoples As RALVELINDataGridView
    Friend WithEvents txtPaymentNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents datTodate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents datStartDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescInBijack As System.Windows.Forms.TextBox
    Friend WithEvents Z_SH1 As Z_SH
    Friend WithEvents Z_Price1 As Z_Price
End Class
