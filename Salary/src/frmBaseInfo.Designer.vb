<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseInfo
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.grdDomains = New RALVELINDataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdEdit = New System.Windows.Forms.Button()
        Me.grdDomItems = New RALVELINDataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDomName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnDelItems = New System.Windows.Forms.Button()
        Me.btnNewItems = New System.Windows.Forms.Button()
        Me.btnEditItems = New System.Windows.Forms.Button()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdDomains)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdDomItems)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(864, 612)
        Me.SplitContainer1.SplitterDistance = 313
        Me.SplitContainer1.TabIndex = 0
        '
        'grdDomains
        '
        Me.grdDomains.CurrentRowIndex = -1
        Me.grdDomains.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDomains.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdDomains.Location = New System.Drawing.Point(0, 27)
        Me.grdDomains.Name = "grdDomains"
        Me.grdDomains.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDomains.SelectedIndex = 0
        Me.grdDomains.Size = New System.Drawing.Size(313, 522)
        Me.grdDomains.TabIndex = 43
        Me.grdDomains.Text = "DataGridView1"
        Me.grdDomains.Toolbar_Expand = False
        Me.grdDomains.VisualStyle = Janus.Windows.GridEX.VisualStyle.OfficeXP
        Me.grdDomains.xCon = Nothing
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(313, 27)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "لیست اطلاعات دامنه "
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.CmdEdit)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 549)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(313, 63)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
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
        Me.cmdDelete.Location = New System.Drawing.Point(16, 23)
        Me.cmdDelete.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(91, 32)
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.Text = "حذف"
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Visible = False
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
        Me.CmdNew.Location = New System.Drawing.Point(208, 23)
        Me.CmdNew.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(91, 32)
        Me.CmdNew.TabIndex = 6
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
        Me.CmdEdit.Location = New System.Drawing.Point(112, 23)
        Me.CmdEdit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(91, 32)
        Me.CmdEdit.TabIndex = 7
        Me.CmdEdit.Text = "اصلاح"
        Me.CmdEdit.UseVisualStyleBackColor = False
        '
        'grdDomItems
        '
        Me.grdDomItems.CurrentRowIndex = -1
        Me.grdDomItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDomItems.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdDomItems.Location = New System.Drawing.Point(0, 27)
        Me.grdDomItems.Name = "grdDomItems"
        Me.grdDomItems.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDomItems.SelectedIndex = 0
        Me.grdDomItems.Size = New System.Drawing.Size(547, 522)
        Me.grdDomItems.TabIndex = 43
        Me.grdDomItems.Text = "DataGridView1"
        Me.grdDomItems.Toolbar_Expand = False
        Me.grdDomItems.VisualStyle = Janus.Windows.GridEX.VisualStyle.OfficeXP
        Me.grdDomItems.xCon = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblDomName)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(547, 27)
        Me.Panel1.TabIndex = 41
        '
        'lblDomName
        '
        Me.lblDomName.BackColor = My.MySettings.Default.Panel_Back_Color
        Me.lblDomName.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Panel_Back_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblDomName.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblDomName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblDomName.Location = New System.Drawing.Point(0, 0)
        Me.lblDomName.Name = "lblDomName"
        Me.lblDomName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDomName.Size = New System.Drawing.Size(372, 27)
        Me.lblDomName.TabIndex = 2
        Me.lblDomName.Text = "لیست اطلاعات دامنه "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.Location = New System.Drawing.Point(376, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(171, 27)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = " اقلام دامنه"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox2.Controls.Add(Me.btnDelItems)
        Me.GroupBox2.Controls.Add(Me.btnNewItems)
        Me.GroupBox2.Controls.Add(Me.btnEditItems)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Font = My.MySettings.Default.Text_Font
        Me.GroupBox2.Location = New System.Drawing.Point(0, 549)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(547, 63)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        '
        'btnDelItems
        '
        Me.btnDelItems.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnDelItems.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnDelItems.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnDelItems.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnDelItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelItems.Font = My.MySettings.Default.Text_Font
        Me.btnDelItems.ForeColor = My.MySettings.Default.Button_Color
        Me.btnDelItems.Location = New System.Drawing.Point(247, 23)
        Me.btnDelItems.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnDelItems.Name = "btnDelItems"
        Me.btnDelItems.Size = New System.Drawing.Size(91, 32)
        Me.btnDelItems.TabIndex = 8
        Me.btnDelItems.Text = "حذف اقلام"
        Me.btnDelItems.UseVisualStyleBackColor = False
        '
        'btnNewItems
        '
        Me.btnNewItems.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnNewItems.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnNewItems.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnNewItems.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnNewItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewItems.Font = My.MySettings.Default.Text_Font
        Me.btnNewItems.ForeColor = My.MySettings.Default.Button_Color
        Me.btnNewItems.Location = New System.Drawing.Point(443, 23)
        Me.btnNewItems.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnNewItems.Name = "btnNewItems"
        Me.btnNewItems.Size = New System.Drawing.Size(91, 32)
        Me.btnNewItems.TabIndex = 6
        Me.btnNewItems.Text = "اقلام جديد"
        Me.btnNewItems.UseVisualStyleBackColor = False
        '
        'btnEditItems
        '
        Me.btnEditItems.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnEditItems.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnEditItems.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnEditItems.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnEditItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditItems.Font = My.MySettings.Default.Text_Font
        Me.btnEditItems.ForeColor = My.MySettings.Default.Button_Color
        Me.btnEditItems.Location = New System.Drawing.Point(345, 23)
        Me.btnEditItems.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnEditItems.Name = "btnEditItems"
        Me.btnEditItems.Size = New System.Drawing.Size(91, 32)
        Me.btnEditItems.TabIndex = 7
        Me.btnEditItems.Text = "اصلاح اقلام"
        Me.btnEditItems.UseVisualStyleBackColor = False
        '
        'frmBaseInfo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(864, 612)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "frmBaseInfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست اطلاعات پایه"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDomName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelItems As System.Windows.Forms.Button
    Friend WithEvents btnNewItems As System.Windows.Forms.Button
    Friend WithEvents btnEditItems As System.Windows.Forms.Button
    Friend WithEvents grdDomains As RALVELINDataGridView
    Friend WithEvents grdDomItems As RALVELINDataGridView
End Class
