<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListCreateOutFile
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
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem7 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem8 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem9 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem10 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem11 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnOutFile = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdEdit = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cboSeparator = New ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnNewFile = New System.Windows.Forms.Button()
        Me.cboPasvandFile = New ComboBox()
        Me.cboNameOutFile = New ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboOutFile = New ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grdlistFields = New RALVELINDataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.btnOutFile)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.CmdEdit)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = My.MySettings.Default.Text_Font
        Me.GroupBox1.Location = New System.Drawing.Point(0, 452)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(678, 72)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        '
        'btnOutFile
        '
        Me.btnOutFile.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnOutFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnOutFile.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnOutFile.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnOutFile.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnOutFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutFile.Font = My.MySettings.Default.Text_Font
        Me.btnOutFile.ForeColor = My.MySettings.Default.Button_Color
        Me.btnOutFile.Location = New System.Drawing.Point(285, 25)
        Me.btnOutFile.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnOutFile.Name = "btnOutFile"
        Me.btnOutFile.Size = New System.Drawing.Size(87, 37)
        Me.btnOutFile.TabIndex = 11
        Me.btnOutFile.Text = "ایجاد فایل "
        Me.btnOutFile.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = My.MySettings.Default.Text_Font
        Me.cmdDelete.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdDelete.Location = New System.Drawing.Point(382, 25)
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
        Me.CmdExit.Location = New System.Drawing.Point(12, 25)
        Me.CmdExit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(87, 37)
        Me.CmdExit.TabIndex = 10
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdNew
        '
        Me.CmdNew.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Font = My.MySettings.Default.Text_Font
        Me.CmdNew.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdNew.Location = New System.Drawing.Point(576, 25)
        Me.CmdNew.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(87, 37)
        Me.CmdNew.TabIndex = 4
        Me.CmdNew.Text = "جديد"
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'CmdEdit
        '
        Me.CmdEdit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEdit.Font = My.MySettings.Default.Text_Font
        Me.CmdEdit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdEdit.Location = New System.Drawing.Point(479, 25)
        Me.CmdEdit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(87, 37)
        Me.CmdEdit.TabIndex = 5
        Me.CmdEdit.Text = "اصلاح"
        Me.CmdEdit.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = My.MySettings.Default.Form_BackColor
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.btnNewFile)
        Me.Panel1.Controls.Add(Me.cboPasvandFile)
        Me.Panel1.Controls.Add(Me.cboNameOutFile)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboOutFile)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = My.MySettings.Default.Text_Font
        Me.Panel1.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(678, 92)
        Me.Panel1.TabIndex = 71
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cboSeparator)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(3, 49)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(283, 40)
        Me.Panel2.TabIndex = 78
        '
        'cboSeparator
        '
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.IsSeparator = False
        UiComboBoxItem1.Text = ","
        UiComboBoxItem1.Value = CType(1US, UShort)
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.IsSeparator = False
        UiComboBoxItem2.Text = "فاصله خالی"
        UiComboBoxItem2.Value = CType(2US, UShort)
        Me.cboSeparator.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2})
        Me.cboSeparator.Location = New System.Drawing.Point(3, 3)
        Me.cboSeparator.Name = "cboSeparator"
        Me.cboSeparator.Size = New System.Drawing.Size(110, 31)
        Me.cboSeparator.TabIndex = 77
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(112, 8)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 24)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "نوع جداکننده در فایل متنی:"
        '
        'btnNewFile
        '
        Me.btnNewFile.BackColor = System.Drawing.Color.White
        Me.btnNewFile.BackgroundImage = My.Resources.Resources.Add
        Me.btnNewFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNewFile.Location = New System.Drawing.Point(278, 12)
        Me.btnNewFile.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnNewFile.Name = "btnNewFile"
        Me.btnNewFile.Size = New System.Drawing.Size(31, 31)
        Me.btnNewFile.TabIndex = 77
        Me.btnNewFile.UseVisualStyleBackColor = False
        '
        'cboPasvandFile
        '
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.IsSeparator = False
        UiComboBoxItem3.Text = "*.dbf(فاکس پرو)"
        UiComboBoxItem4.FormatStyle.Alpha = 0
        UiComboBoxItem4.IsSeparator = False
        UiComboBoxItem4.Text = "*.txt (متنی)"
        Me.cboPasvandFile.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem3, UiComboBoxItem4})
        Me.cboPasvandFile.Location = New System.Drawing.Point(3, 9)
        Me.cboPasvandFile.Name = "cboPasvandFile"
        Me.cboPasvandFile.Size = New System.Drawing.Size(113, 31)
        Me.cboPasvandFile.TabIndex = 76
        '
        'cboNameOutFile
        '
        UiComboBoxItem5.FormatStyle.Alpha = 0
        UiComboBoxItem5.IsSeparator = False
        UiComboBoxItem5.Text = "DSKWOR"
        UiComboBoxItem6.FormatStyle.Alpha = 0
        UiComboBoxItem6.IsSeparator = False
        UiComboBoxItem6.Text = "DSKKar"
        UiComboBoxItem7.FormatStyle.Alpha = 0
        UiComboBoxItem7.IsSeparator = False
        UiComboBoxItem7.Text = ""
        Me.cboNameOutFile.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem5, UiComboBoxItem6, UiComboBoxItem7})
        Me.cboNameOutFile.Location = New System.Drawing.Point(317, 52)
        Me.cboNameOutFile.Name = "cboNameOutFile"
        Me.cboNameOutFile.Size = New System.Drawing.Size(236, 31)
        Me.cboNameOutFile.TabIndex = 75
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(556, 57)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 24)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "نام لاتین فایل خروجی:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(115, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 24)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "پسوند فایل:"
        '
        'cboOutFile
        '
        UiComboBoxItem8.FormatStyle.Alpha = 0
        UiComboBoxItem8.IsSeparator = False
        UiComboBoxItem8.Text = "فایل پرسنل بیمه"
        UiComboBoxItem9.FormatStyle.Alpha = 0
        UiComboBoxItem9.IsSeparator = False
        UiComboBoxItem9.Text = "فایل خلاصه بیمه"
        UiComboBoxItem10.FormatStyle.Alpha = 0
        UiComboBoxItem10.IsSeparator = False
        UiComboBoxItem10.Text = "فایل پرسنل مالیات"
        UiComboBoxItem11.FormatStyle.Alpha = 0
        UiComboBoxItem11.IsSeparator = False
        UiComboBoxItem11.Text = "فایل خلاصه مالیات"
        Me.cboOutFile.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem8, UiComboBoxItem9, UiComboBoxItem10, UiComboBoxItem11})
        Me.cboOutFile.Location = New System.Drawing.Point(317, 12)
        Me.cboOutFile.Name = "cboOutFile"
        Me.cboOutFile.Size = New System.Drawing.Size(236, 31)
        Me.cboOutFile.TabIndex = 72
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(556, 17)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 24)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "عنوان فایل خروجی:"
        '
        'grdlistFields
        '
        Me.grdlistFields.CurrentRowIndex = -1
        Me.grdlistFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdlistFields.Location = New System.Drawing.Point(0, 92)
        Me.grdlistFields.Name = "grdlistFields"
        Me.grdlistFields.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdlistFields.SelectedIndex = 0
        Me.grdlistFields.Size = New System.Drawing.Size(678, 360)
        Me.grdlistFields.TabIndex = 68
        Me.grdlistFields.Text = "DataGridView1"
        Me.grdlistFields.Toolbar_Expand = False
        Me.grdlistFields.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdlistFields.xCon = Nothing
        '
        'frmListCreateOutFile
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(678, 524)
        Me.Controls.Add(Me.grdlistFields)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "frmListCreateOutFile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست فایلهای خروجی"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdlistFields As RALVELINDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboOutFile As ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPasvandFile As ComboBox
    Friend WithEvents cboNameOutFile As ComboBox
    Friend WithEvents btnNewFile As System.Windows.Forms.Button
    Friend WithEvents btnOutFile As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cboSeparator As ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
