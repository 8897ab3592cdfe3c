Imports RALVELIN.BaseClass
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Me.grdConfig = New RALVELINDataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboPayMonth = New ComboBox()
        Me.cboConfig = New ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 554)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(980, 65)
        Me.GroupBox1.TabIndex = 30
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
        Me.CmdExit.Location = New System.Drawing.Point(14, 21)
        Me.CmdExit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(87, 37)
        Me.CmdExit.TabIndex = 10
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'grdConfig
        '
        Me.grdConfig.CurrentRowIndex = -1
        Me.grdConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdConfig.Location = New System.Drawing.Point(0, 45)
        Me.grdConfig.Name = "grdConfig"
        Me.grdConfig.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdConfig.SelectedIndex = 0
        Me.grdConfig.Size = New System.Drawing.Size(980, 509)
        Me.grdConfig.TabIndex = 31
        Me.grdConfig.Text = "DataGridView1"
        Me.grdConfig.Toolbar_Expand = False
        Me.grdConfig.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdConfig.xCon = Nothing
        '
        'Panel1
        '
        Me.Panel1.BackColor = My.MySettings.Default.Form_BackColor
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cboPayMonth)
        Me.Panel1.Controls.Add(Me.cboConfig)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(980, 45)
        Me.Panel1.TabIndex = 68
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label2.Location = New System.Drawing.Point(874, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 25)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = " سال پرداخت:"
        Me.Label2.Visible = False
        '
        'cboPayMonth
        '
        Me.cboPayMonth.Location = New System.Drawing.Point(183, 7)
        Me.cboPayMonth.Name = "cboPayMonth"
        Me.cboPayMonth.Size = New System.Drawing.Size(215, 31)
        Me.cboPayMonth.TabIndex = 71
        Me.cboPayMonth.Visible = False
        '
        'cboConfig
        '
        Me.cboConfig.Location = New System.Drawing.Point(630, 7)
        Me.cboConfig.Name = "cboConfig"
        Me.cboConfig.Size = New System.Drawing.Size(235, 31)
        Me.cboConfig.TabIndex = 70
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label1.Location = New System.Drawing.Point(407, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 25)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "ماه پرداخت:"
        Me.Label1.Visible = False
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(980, 619)
        Me.Controls.Add(Me.grdConfig)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "frmConfig"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ورود اطلاعات تنظیمات اولیه سیستم حقوق"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents grdConfig As RALVELINDataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboPayMonth As ComboBox
    Friend WithEvents cboConfig As ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
