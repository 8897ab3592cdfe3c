<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Definitive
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
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lblLast = New System.Windows.Forms.Label
        Me.grdSalary = New RALVELINDataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.Panel1.Controls.Add(Me.lblMonth)
        Me.Panel1.Controls.Add(Me.lblLast)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(980, 45)
        Me.Panel1.TabIndex = 0
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Location = New System.Drawing.Point(700, 11)
        Me.lblMonth.Name = "lblMonth"
        '
        'lblLast
        '
        Me.lblLast.AutoSize = True
        Me.lblLast.Location = New System.Drawing.Point(300, 11)
        Me.lblLast.Name = "lblLast"
        '
        'grdSalary
        '
        Me.grdSalary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSalary.Name = "grdSalary"
        Me.grdSalary.TabIndex = 1
        Me.grdSalary.Toolbar_Expand = False
        Me.grdSalary.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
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
        'CmdSave
        '
        Me.CmdSave.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(847, 23)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(120, 37)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "قطعی کردن"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'frm_Definitive
        '
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(980, 620)
        Me.Controls.Add(Me.grdSalary)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "frm_Definitive"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "قطعی کردن حقوق"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents grdSalary As RALVELINDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
End Class
