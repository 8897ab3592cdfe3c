<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Prv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_Error = New System.Windows.Forms.Label
        Me.cmd_Detail = New System.Windows.Forms.Button
        Me.MSH = New RALVELINDataGridView
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.cmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelect.Location = New System.Drawing.Point(101, 23)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 35)
        Me.cmdSelect.TabIndex = 44
        Me.cmdSelect.Text = "انتخاب"
        Me.ToltHelp.SetToolTip(Me.cmdSelect, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "انتخاب اطلاعات مورد نظر")
        Me.cmdSelect.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(5, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(90, 35)
        Me.CmdExit.TabIndex = 32
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Location = New System.Drawing.Point(924, 23)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(90, 35)
        Me.cmdPrint.TabIndex = 43
        Me.cmdPrint.Text = "چاپ"
        Me.ToltHelp.SetToolTip(Me.cmdPrint, "(Ctrl + P)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "چاپ اطلاعات")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmd_Detail)
        Me.GroupBox1.Controls.Add(Me.lbl_Error)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdSelect)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 546)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1021, 71)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        '
        'lbl_Error
        '
        Me.lbl_Error.AutoSize = True
        Me.lbl_Error.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Error.Location = New System.Drawing.Point(353, 26)
        Me.lbl_Error.Name = "lbl_Error"
        Me.lbl_Error.Size = New System.Drawing.Size(207, 29)
        Me.lbl_Error.TabIndex = 45
        Me.lbl_Error.Text = "شما 5 فاكتور قطعي نشده داريد"
        '
        'cmd_Detail
        '
        Me.cmd_Detail.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.cmd_Detail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Detail.Location = New System.Drawing.Point(227, 23)
        Me.cmd_Detail.Name = "cmd_Detail"
        Me.cmd_Detail.Size = New System.Drawing.Size(120, 35)
        Me.cmd_Detail.TabIndex = 46
        Me.cmd_Detail.Text = "فیشهای  حقوق"
        Me.ToltHelp.SetToolTip(Me.cmd_Detail, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "انتخاب اطلاعات مورد نظر")
        Me.cmd_Detail.UseVisualStyleBackColor = False
        Me.cmd_Detail.Visible = False
        '
        'MSH
        '
        Me.MSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH.CurrentRowIndex = -1
        Me.MSH.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MSH.Location = New System.Drawing.Point(7, 12)
        Me.MSH.Name = "MSH"
        Me.MSH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH.SelectedIndex = 0
        Me.MSH.Size = New System.Drawing.Size(1021, 541)
        Me.MSH.TabIndex = 54
        Me.MSH.Text = "DataGridView1"
        Me.MSH.Toolbar_Expand = False
        Me.MSH.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH.xCon = Nothing
        '
        'frm_Prv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1034, 629)
        Me.Controls.Add(Me.MSH)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_Prv"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Error As System.Windows.Forms.Label
    Friend WithEvents MSH As RALVELINDataGridView
    Friend WithEvents cmd_Detail As System.Windows.Forms.Button
End Class
