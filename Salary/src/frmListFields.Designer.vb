<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListFields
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdNew = New System.Windows.Forms.Button
        Me.CmdEdit = New System.Windows.Forms.Button
        Me.grdlistFields = New Salary.RALVELINDataGridView
        Me.List_Tab = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cboFieldSystemType = New Salary.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cboFieldSystemType2 = New Salary.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.List_Tab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.CmdEdit)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = My.MySettings.Default.Text_Font
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(0, 566)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(961, 76)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = My.MySettings.Default.Text_Font
        Me.cmdDelete.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdDelete.Location = New System.Drawing.Point(668, 26)
        Me.cmdDelete.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(87, 37)
        Me.cmdDelete.TabIndex = 6
        Me.cmdDelete.Text = "حذف"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(12, 26)
        Me.CmdExit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(87, 37)
        Me.CmdExit.TabIndex = 10
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdNew
        '
        Me.CmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNew.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Font = My.MySettings.Default.Text_Font
        Me.CmdNew.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdNew.Location = New System.Drawing.Point(862, 26)
        Me.CmdNew.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(87, 37)
        Me.CmdNew.TabIndex = 4
        Me.CmdNew.Text = "جديد"
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'CmdEdit
        '
        Me.CmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdEdit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEdit.Font = My.MySettings.Default.Text_Font
        Me.CmdEdit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdEdit.Location = New System.Drawing.Point(765, 26)
        Me.CmdEdit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(87, 37)
        Me.CmdEdit.TabIndex = 5
        Me.CmdEdit.Text = "اصلاح"
        Me.CmdEdit.UseVisualStyleBackColor = False
        '
        'grdlistFields
        '
        Me.grdlistFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdlistFields.CurrentRowIndex = -1
        Me.grdlistFields.ForeColor = System.Drawing.Color.Black
        Me.grdlistFields.Location = New System.Drawing.Point(0, 110)
        Me.grdlistFields.Name = "grdlistFields"
        Me.grdlistFields.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdlistFields.SelectedIndex = 0
        Me.grdlistFields.Size = New System.Drawing.Size(961, 456)
        Me.grdlistFields.TabIndex = 31
        Me.grdlistFields.Text = "DataGridView1"
        Me.grdlistFields.Toolbar_Expand = False
        Me.grdlistFields.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdlistFields.xCon = Nothing
        '
        'List_Tab
        '
        Me.List_Tab.Controls.Add(Me.TabPage1)
        Me.List_Tab.Controls.Add(Me.TabPage2)
        Me.List_Tab.Location = New System.Drawing.Point(12, 10)
        Me.List_Tab.Name = "List_Tab"
        Me.List_Tab.RightToLeftLayout = True
        Me.List_Tab.SelectedIndex = 0
        Me.List_Tab.Size = New System.Drawing.Size(937, 94)
        Me.List_Tab.TabIndex = 67
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cboFieldSystemType)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 33)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(929, 57)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "آیتمهای پرسنلی"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cboFieldSystemType
        '
        Me.cboFieldSystemType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFieldSystemType.Location = New System.Drawing.Point(532, 15)
        Me.cboFieldSystemType.Name = "cboFieldSystemType"
        Me.cboFieldSystemType.Size = New System.Drawing.Size(315, 31)
        Me.cboFieldSystemType.TabIndex = 68
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(845, 19)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 24)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "ماهیت فیلد:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cboFieldSystemType2)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 33)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(929, 57)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "آیتمهای حقوقی"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cboFieldSystemType2
        '
        Me.cboFieldSystemType2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFieldSystemType2.Location = New System.Drawing.Point(532, 15)
        Me.cboFieldSystemType2.Name = "cboFieldSystemType2"
        Me.cboFieldSystemType2.Size = New System.Drawing.Size(315, 31)
        Me.cboFieldSystemType2.TabIndex = 70
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(845, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 24)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "ماهیت فیلد:"
        '
        'frmListFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(961, 642)
        Me.Controls.Add(Me.List_Tab)
        Me.Controls.Add(Me.grdlistFields)
        Me.Controls.Add(Me.GroupBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = My.MySettings.Default.Text_Font
        Me.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "frmListFields"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "لیست فیلدها"
        Me.GroupBox1.ResumeLayout(False)
        Me.List_Tab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents grdlistFields As Salary.RALVELINDataGridView
    Friend WithEvents List_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cboFieldSystemType As Salary.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboFieldSystemType2 As Salary.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
