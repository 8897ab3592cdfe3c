<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Graphic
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
        Me.cmdColor0 = New System.Windows.Forms.Button()
        Me.cmdColor1 = New System.Windows.Forms.Button()
        Me.cmdColor2 = New System.Windows.Forms.Button()
        Me.cmdColor3 = New System.Windows.Forms.Button()
        Me.cmdColor4 = New System.Windows.Forms.Button()
        Me.cmdColor5 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudOpacity = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPicDir = New System.Windows.Forms.TextBox()
        Me.CmdSelect = New System.Windows.Forms.Button()
        Me.cheSetFocus = New System.Windows.Forms.CheckBox()
        Me.cheAll = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdColor0
        '
        Me.cmdColor0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdColor0.Location = New System.Drawing.Point(240, 15)
        Me.cmdColor0.Size = New System.Drawing.Size(200, 35)
        Me.cmdColor0.TabIndex = 0
        Me.cmdColor0.Tag = "0"
        Me.cmdColor0.Text = "رنگ زمينه"
        Me.cmdColor0.UseVisualStyleBackColor = False
        Me.cmdColor0.Name = "cmdColor0"
        '
        'cmdColor1
        '
        Me.cmdColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdColor1.Location = New System.Drawing.Point(20, 15)
        Me.cmdColor1.Size = New System.Drawing.Size(200, 35)
        Me.cmdColor1.TabIndex = 1
        Me.cmdColor1.Tag = "1"
        Me.cmdColor1.Text = "رنگ دكمه ها"
        Me.cmdColor1.UseVisualStyleBackColor = False
        Me.cmdColor1.Name = "cmdColor1"
        '
        'cmdColor2
        '
        Me.cmdColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdColor2.Location = New System.Drawing.Point(240, 55)
        Me.cmdColor2.Size = New System.Drawing.Size(200, 35)
        Me.cmdColor2.TabIndex = 2
        Me.cmdColor2.Tag = "2"
        Me.cmdColor2.Text = "رنگ عنوان"
        Me.cmdColor2.UseVisualStyleBackColor = False
        Me.cmdColor2.Name = "cmdColor2"
        '
        'cmdColor3
        '
        Me.cmdColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdColor3.Location = New System.Drawing.Point(20, 55)
        Me.cmdColor3.Size = New System.Drawing.Size(200, 35)
        Me.cmdColor3.TabIndex = 3
        Me.cmdColor3.Tag = "3"
        Me.cmdColor3.Text = "رنگ انتخاب"
        Me.cmdColor3.UseVisualStyleBackColor = False
        Me.cmdColor3.Name = "cmdColor3"
        '
        'cmdColor4
        '
        Me.cmdColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdColor4.Location = New System.Drawing.Point(240, 95)
        Me.cmdColor4.Size = New System.Drawing.Size(200, 35)
        Me.cmdColor4.TabIndex = 4
        Me.cmdColor4.Tag = "4"
        Me.cmdColor4.Text = "رنگ جدول"
        Me.cmdColor4.UseVisualStyleBackColor = False
        Me.cmdColor4.Name = "cmdColor4"
        '
        'cmdColor5
        '
        Me.cmdColor5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdColor5.Location = New System.Drawing.Point(20, 95)
        Me.cmdColor5.Size = New System.Drawing.Size(200, 35)
        Me.cmdColor5.TabIndex = 5
        Me.cmdColor5.Tag = "5"
        Me.cmdColor5.Text = "رنگ متن عنوان"
        Me.cmdColor5.UseVisualStyleBackColor = False
        Me.cmdColor5.Name = "cmdColor5"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(300, 145)
        Me.Label1.Text = "شفافيت (درصد):"
        Me.Label1.Name = "Label1"
        '
        'nudOpacity
        '
        Me.nudOpacity.Location = New System.Drawing.Point(180, 143)
        Me.nudOpacity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nudOpacity.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudOpacity.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudOpacity.Size = New System.Drawing.Size(100, 30)
        Me.nudOpacity.TabIndex = 6
        Me.nudOpacity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudOpacity.Name = "nudOpacity"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(350, 185)
        Me.Label2.Text = "تصوير زمينه:"
        Me.Label2.Name = "Label2"
        '
        'txtPicDir
        '
        Me.txtPicDir.Location = New System.Drawing.Point(56, 182)
        Me.txtPicDir.Size = New System.Drawing.Size(286, 30)
        Me.txtPicDir.TabIndex = 7
        Me.txtPicDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPicDir.Name = "txtPicDir"
        '
        'CmdSelect
        '
        Me.CmdSelect.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdSelect.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSelect.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSelect.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdSelect.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdSelect.Location = New System.Drawing.Point(20, 181)
        Me.CmdSelect.Size = New System.Drawing.Size(32, 30)
        Me.CmdSelect.TabIndex = 8
        Me.CmdSelect.Text = "..."
        Me.CmdSelect.UseVisualStyleBackColor = False
        Me.CmdSelect.Name = "CmdSelect"
        '
        'cheSetFocus
        '
        Me.cheSetFocus.AutoSize = True
        Me.cheSetFocus.Location = New System.Drawing.Point(250, 222)
        Me.cheSetFocus.TabIndex = 9
        Me.cheSetFocus.Text = "رنگ كادر فعال"
        Me.cheSetFocus.UseVisualStyleBackColor = True
        Me.cheSetFocus.Name = "cheSetFocus"
        '
        'cheAll
        '
        Me.cheAll.AutoSize = True
        Me.cheAll.Location = New System.Drawing.Point(20, 222)
        Me.cheAll.TabIndex = 10
        Me.cheAll.Text = "پيش فرض همه فرمها"
        Me.cheAll.UseVisualStyleBackColor = True
        Me.cheAll.Name = "cheAll"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 262)
        Me.GroupBox1.Size = New System.Drawing.Size(460, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Name = "GroupBox1"
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdSave.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdSave.Location = New System.Drawing.Point(348, 22)
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخيره"
        Me.CmdSave.UseVisualStyleBackColor = False
        Me.CmdSave.Name = "CmdSave"
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(12, 22)
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        Me.CmdExit.Name = "CmdExit"
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        '
        'frm_ST_Graphic
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.ClientSize = New System.Drawing.Size(460, 330)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cheAll)
        Me.Controls.Add(Me.cheSetFocus)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.txtPicDir)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudOpacity)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdColor5)
        Me.Controls.Add(Me.cmdColor4)
        Me.Controls.Add(Me.cmdColor3)
        Me.Controls.Add(Me.cmdColor2)
        Me.Controls.Add(Me.cmdColor1)
        Me.Controls.Add(Me.cmdColor0)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.CmdExit
        Me.Name = "frm_ST_Graphic"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظيمات گرافيكي"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdColor0 As System.Windows.Forms.Button
    Friend WithEvents cmdColor1 As System.Windows.Forms.Button
    Friend WithEvents cmdColor2 As System.Windows.Forms.Button
    Friend WithEvents cmdColor3 As System.Windows.Forms.Button
    Friend WithEvents cmdColor4 As System.Windows.Forms.Button
    Friend WithEvents cmdColor5 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudOpacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPicDir As System.Windows.Forms.TextBox
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents cheSetFocus As System.Windows.Forms.CheckBox
    Friend WithEvents cheAll As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
