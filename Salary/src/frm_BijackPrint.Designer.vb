<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BijackPrint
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
        Me.Z_SH1 = New Z_SH
        Me.cboPayMonth = New ComboBox
        Me.cboFinanceYear = New ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.grdBijack = New RALVELINDataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdShow = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.Panel1.Controls.Add(Me.Z_SH1)
        Me.Panel1.Controls.Add(Me.cboPayMonth)
        Me.Panel1.Controls.Add(Me.cboFinanceYear)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(980, 45)
        Me.Panel1.TabIndex = 0
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Location = New System.Drawing.Point(12, 3)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(370, 39)
        Me.Z_SH1.TabIndex = 2
        Me.Z_SH1.z_Caption = "پرسنل:"
        Me.Z_SH1.z_Filde_Name = "vwPEO_PST"
        Me.Z_SH1.z_ID_Name = "EMP"
        Me.Z_SH1.z_Name_Name = "Name + ' ' + Family"
        Me.Z_SH1.z_Noe = Z_SH.Ze_Noe_Main.S_Perssnel
        '
        'cboPayMonth
        '
        Me.cboPayMonth.Location = New System.Drawing.Point(388, 7)
        Me.cboPayMonth.Name = "cboPayMonth"
        Me.cboPayMonth.Size = New System.Drawing.Size(215, 31)
        Me.cboPayMonth.TabIndex = 1
        '
        'cboFinanceYear
        '
        Me.cboFinanceYear.Location = New System.Drawing.Point(687, 8)
        Me.cboFinanceYear.Name = "cboFinanceYear"
        Me.cboFinanceYear.Size = New System.Drawing.Size(215, 31)
        Me.cboFinanceYear.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(610, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ماه:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(905, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "سال مالی:"
        '
        'grdBijack
        '
        Me.grdBijack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBijack.Name = "grdBijack"
        Me.grdBijack.TabIndex = 1
        Me.grdBijack.Toolbar_Expand = False
        Me.grdBijack.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.Controls.Add(Me.CmdShow)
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
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdShow
        '
        Me.CmdShow.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdShow.Location = New System.Drawing.Point(880, 23)
        Me.CmdShow.Name = "CmdShow"
        Me.CmdShow.Size = New System.Drawing.Size(87, 37)
        Me.CmdShow.TabIndex = 0
        Me.CmdShow.Text = "نمایش"
        Me.CmdShow.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Location = New System.Drawing.Point(784, 23)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(87, 37)
        Me.cmdPrint.TabIndex = 1
        Me.cmdPrint.Text = "چاپ"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'frm_BijackPrint
        '
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(980, 620)
        Me.Controls.Add(Me.grdBijack)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "frm_BijackPrint"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "چاپ فیش حقوقی"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Z_SH1 As Z_SH
    Friend WithEvents cboPayMonth As ComboBox
    Friend WithEvents cboFinanceYear As ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grdBijack As RALVELINDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdShow As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
End Class
