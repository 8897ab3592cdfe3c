<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIssueHokm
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
        Me.components = New System.ComponentModel.Container
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.grdPerson = New RALVELINDataGridView
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TM_CmdIssueHokmsAll = New System.Windows.Forms.ToolStripMenuItem
        Me.TM_CmdDefiniteAll = New System.Windows.Forms.ToolStripMenuItem
        Me.TM_cmdNotDefiniteAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TM_cmdDeleteAll = New System.Windows.Forms.ToolStripMenuItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.grdHokms = New RALVELINDataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TM_cmdDetailsHokm = New System.Windows.Forms.ToolStripMenuItem
        Me.TM_PrintHokm = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TM_CmdIssueHokm = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TS_CmdDefinite = New System.Windows.Forms.ToolStripMenuItem
        Me.TM_cmdNotDefinite = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TM_cmdDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdDeleteAll = New System.Windows.Forms.Button
        Me.PrintHokm = New System.Windows.Forms.Button
        Me.cmdNotDefiniteAll = New System.Windows.Forms.Button
        Me.CmdDefiniteAll = New System.Windows.Forms.Button
        Me.CmdIssueHokmsAll = New System.Windows.Forms.Button
        Me.cmdDetailsHokm = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chBoxQatee = New System.Windows.Forms.CheckBox
        Me.chBoxPishNevis = New System.Windows.Forms.CheckBox
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblHokms = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdIssueHokm = New System.Windows.Forms.Button
        Me.CmdDefinite = New System.Windows.Forms.Button
        Me.cmdNotDefinite = New System.Windows.Forms.Button
        Me.CMD_find = New System.Windows.Forms.Button
        Me.txtfind = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdPerson)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdHokms)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdDeleteAll)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PrintHokm)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdNotDefiniteAll)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdDefiniteAll)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdIssueHokmsAll)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdDetailsHokm)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdDelete)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdNotDefinite)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(951, 587)
        Me.SplitContainer1.SplitterDistance = 458
        Me.SplitContainer1.TabIndex = 0
        '
        'grdPerson
        '
        Me.grdPerson.ContextMenuStrip = Me.ContextMenuStrip2
        Me.grdPerson.CurrentRowIndex = -1
        Me.grdPerson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPerson.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdPerson.Location = New System.Drawing.Point(0, 27)
        Me.grdPerson.Name = "grdPerson"
        Me.grdPerson.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdPerson.SelectedIndex = 0
        Me.grdPerson.Size = New System.Drawing.Size(458, 560)
        Me.grdPerson.TabIndex = 43
        Me.grdPerson.Text = "DataGridView1"
        Me.grdPerson.Toolbar_Expand = False
        Me.grdPerson.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdPerson.xCon = Nothing
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TM_CmdIssueHokmsAll, Me.TM_CmdDefiniteAll, Me.TM_cmdNotDefiniteAll, Me.ToolStripSeparator4, Me.TM_cmdDeleteAll})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(177, 98)
        '
        'TM_CmdIssueHokmsAll
        '
        Me.TM_CmdIssueHokmsAll.Name = "TM_CmdIssueHokmsAll"
        Me.TM_CmdIssueHokmsAll.Size = New System.Drawing.Size(176, 22)
        Me.TM_CmdIssueHokmsAll.Text = "صدور حکم کلی"
        '
        'TM_CmdDefiniteAll
        '
        Me.TM_CmdDefiniteAll.Name = "TM_CmdDefiniteAll"
        Me.TM_CmdDefiniteAll.Size = New System.Drawing.Size(176, 22)
        Me.TM_CmdDefiniteAll.Text = "قطعی کردن کلی"
        '
        'TM_cmdNotDefiniteAll
        '
        Me.TM_cmdNotDefiniteAll.Name = "TM_cmdNotDefiniteAll"
        Me.TM_cmdNotDefiniteAll.Size = New System.Drawing.Size(176, 22)
        Me.TM_cmdNotDefiniteAll.Text = "غیر قطعی کردن کلی"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(173, 6)
        '
        'TM_cmdDeleteAll
        '
        Me.TM_cmdDeleteAll.Name = "TM_cmdDeleteAll"
        Me.TM_cmdDeleteAll.Size = New System.Drawing.Size(176, 22)
        Me.TM_cmdDeleteAll.Text = "حذف کلی"
        '
        'Label3
        '
        Me.Label3.BackColor = My.MySettings.Default.Panel_Back_Color
        Me.Label3.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Panel_Back_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(458, 27)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "لیست پرسنل"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdHokms
        '
        Me.grdHokms.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdHokms.ContextMenuStrip = Me.ContextMenuStrip1
        Me.grdHokms.CurrentRowIndex = -1
        Me.grdHokms.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdHokms.Location = New System.Drawing.Point(3, 67)
        Me.grdHokms.Name = "grdHokms"
        Me.grdHokms.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdHokms.SelectedIndex = 0
        Me.grdHokms.Size = New System.Drawing.Size(485, 468)
        Me.grdHokms.TabIndex = 43
        Me.grdHokms.Text = "DataGridView1"
        Me.grdHokms.Toolbar_Expand = False
        Me.grdHokms.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdHokms.xCon = Nothing
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TM_cmdDetailsHokm, Me.TM_PrintHokm, Me.ToolStripSeparator3, Me.TM_CmdIssueHokm, Me.ToolStripSeparator1, Me.TS_CmdDefinite, Me.TM_cmdNotDefinite, Me.ToolStripSeparator2, Me.TM_cmdDelete})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(177, 154)
        '
        'TM_cmdDetailsHokm
        '
        Me.TM_cmdDetailsHokm.Name = "TM_cmdDetailsHokm"
        Me.TM_cmdDetailsHokm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.TM_cmdDetailsHokm.Size = New System.Drawing.Size(176, 22)
        Me.TM_cmdDetailsHokm.Text = "اصلاح حکم"
        '
        'TM_PrintHokm
        '
        Me.TM_PrintHokm.Name = "TM_PrintHokm"
        Me.TM_PrintHokm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.TM_PrintHokm.Size = New System.Drawing.Size(176, 22)
        Me.TM_PrintHokm.Text = "چاپ حکم"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(173, 6)
        '
        'TM_CmdIssueHokm
        '
        Me.TM_CmdIssueHokm.Name = "TM_CmdIssueHokm"
        Me.TM_CmdIssueHokm.Size = New System.Drawing.Size(176, 22)
        Me.TM_CmdIssueHokm.Text = "صدور حکم جدید"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(173, 6)
        '
        'TS_CmdDefinite
        '
        Me.TS_CmdDefinite.Name = "TS_CmdDefinite"
        Me.TS_CmdDefinite.Size = New System.Drawing.Size(176, 22)
        Me.TS_CmdDefinite.Text = "قطعی کردن حکم"
        '
        'TM_cmdNotDefinite
        '
        Me.TM_cmdNotDefinite.Name = "TM_cmdNotDefinite"
        Me.TM_cmdNotDefinite.Size = New System.Drawing.Size(176, 22)
        Me.TM_cmdNotDefinite.Text = "غیر قطعی کردن حکم"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(173, 6)
        '
        'TM_cmdDelete
        '
        Me.TM_cmdDelete.Name = "TM_cmdDelete"
        Me.TM_cmdDelete.Size = New System.Drawing.Size(176, 22)
        Me.TM_cmdDelete.Text = "حذف حکم"
        '
        'cmdDeleteAll
        '
        Me.cmdDeleteAll.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdDeleteAll.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDeleteAll.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDeleteAll.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDeleteAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeleteAll.Font = My.MySettings.Default.Text_Font
        Me.cmdDeleteAll.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdDeleteAll.Location = New System.Drawing.Point(176, 279)
        Me.cmdDeleteAll.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdDeleteAll.Name = "cmdDeleteAll"
        Me.cmdDeleteAll.Size = New System.Drawing.Size(101, 32)
        Me.cmdDeleteAll.TabIndex = 11
        Me.cmdDeleteAll.Text = "حذف کلی"
        Me.cmdDeleteAll.UseVisualStyleBackColor = False
        Me.cmdDeleteAll.Visible = False
        '
        'PrintHokm
        '
        Me.PrintHokm.BackColor = My.MySettings.Default.cmd_BackColor
        Me.PrintHokm.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrintHokm.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrintHokm.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrintHokm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PrintHokm.Font = My.MySettings.Default.Text_Font
        Me.PrintHokm.ForeColor = My.MySettings.Default.Button_Color
        Me.PrintHokm.Location = New System.Drawing.Point(14, 189)
        Me.PrintHokm.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.PrintHokm.Name = "PrintHokm"
        Me.PrintHokm.Size = New System.Drawing.Size(120, 32)
        Me.PrintHokm.TabIndex = 12
        Me.PrintHokm.Text = "چاپ حکم"
        Me.PrintHokm.UseVisualStyleBackColor = False
        Me.PrintHokm.Visible = False
        '
        'cmdNotDefiniteAll
        '
        Me.cmdNotDefiniteAll.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdNotDefiniteAll.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdNotDefiniteAll.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdNotDefiniteAll.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdNotDefiniteAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNotDefiniteAll.Font = My.MySettings.Default.Text_Font
        Me.cmdNotDefiniteAll.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdNotDefiniteAll.Location = New System.Drawing.Point(156, 244)
        Me.cmdNotDefiniteAll.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdNotDefiniteAll.Name = "cmdNotDefiniteAll"
        Me.cmdNotDefiniteAll.Size = New System.Drawing.Size(130, 32)
        Me.cmdNotDefiniteAll.TabIndex = 11
        Me.cmdNotDefiniteAll.Text = "غیر قطعی کردن کلی"
        Me.cmdNotDefiniteAll.UseVisualStyleBackColor = False
        Me.cmdNotDefiniteAll.Visible = False
        '
        'CmdDefiniteAll
        '
        Me.CmdDefiniteAll.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdDefiniteAll.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdDefiniteAll.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdDefiniteAll.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdDefiniteAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDefiniteAll.Font = My.MySettings.Default.Text_Font
        Me.CmdDefiniteAll.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdDefiniteAll.Location = New System.Drawing.Point(185, 209)
        Me.CmdDefiniteAll.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdDefiniteAll.Name = "CmdDefiniteAll"
        Me.CmdDefiniteAll.Size = New System.Drawing.Size(116, 32)
        Me.CmdDefiniteAll.TabIndex = 10
        Me.CmdDefiniteAll.Text = "قطعی کردن کلی "
        Me.CmdDefiniteAll.UseVisualStyleBackColor = False
        Me.CmdDefiniteAll.Visible = False
        '
        'CmdIssueHokmsAll
        '
        Me.CmdIssueHokmsAll.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdIssueHokmsAll.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdIssueHokmsAll.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdIssueHokmsAll.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdIssueHokmsAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdIssueHokmsAll.Font = My.MySettings.Default.Text_Font
        Me.CmdIssueHokmsAll.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdIssueHokmsAll.Location = New System.Drawing.Point(185, 174)
        Me.CmdIssueHokmsAll.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdIssueHokmsAll.Name = "CmdIssueHokmsAll"
        Me.CmdIssueHokmsAll.Size = New System.Drawing.Size(101, 32)
        Me.CmdIssueHokmsAll.TabIndex = 9
        Me.CmdIssueHokmsAll.Text = "صدور حکم کلی"
        Me.CmdIssueHokmsAll.UseVisualStyleBackColor = False
        Me.CmdIssueHokmsAll.Visible = False
        '
        'cmdDetailsHokm
        '
        Me.cmdDetailsHokm.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdDetailsHokm.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDetailsHokm.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDetailsHokm.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDetailsHokm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDetailsHokm.Font = My.MySettings.Default.Text_Font
        Me.cmdDetailsHokm.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdDetailsHokm.Location = New System.Drawing.Point(14, 159)
        Me.cmdDetailsHokm.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdDetailsHokm.Name = "cmdDetailsHokm"
        Me.cmdDetailsHokm.Size = New System.Drawing.Size(120, 32)
        Me.cmdDetailsHokm.TabIndex = 11
        Me.cmdDetailsHokm.Text = "نمایش جزئیات حکم"
        Me.cmdDetailsHokm.UseVisualStyleBackColor = False
        Me.cmdDetailsHokm.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = My.MySettings.Default.Form_BackColor
        Me.Panel2.Controls.Add(Me.CMD_find)
        Me.Panel2.Controls.Add(Me.txtfind)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.chBoxQatee)
        Me.Panel2.Controls.Add(Me.chBoxPishNevis)
        Me.Panel2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel2.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Font = My.MySettings.Default.Text_Font
        Me.Panel2.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Panel2.Location = New System.Drawing.Point(0, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(489, 34)
        Me.Panel2.TabIndex = 45
        '
        'chBoxQatee
        '
        Me.chBoxQatee.AutoSize = True
        Me.chBoxQatee.Checked = True
        Me.chBoxQatee.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chBoxQatee.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxQatee.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.chBoxQatee.Location = New System.Drawing.Point(12, 4)
        Me.chBoxQatee.Name = "chBoxQatee"
        Me.chBoxQatee.Size = New System.Drawing.Size(88, 28)
        Me.chBoxQatee.TabIndex = 0
        Me.chBoxQatee.Text = "احکام قطعی"
        Me.chBoxQatee.UseVisualStyleBackColor = True
        '
        'chBoxPishNevis
        '
        Me.chBoxPishNevis.AutoSize = True
        Me.chBoxPishNevis.Checked = True
        Me.chBoxPishNevis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chBoxPishNevis.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxPishNevis.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.chBoxPishNevis.Location = New System.Drawing.Point(106, 4)
        Me.chBoxPishNevis.Name = "chBoxPishNevis"
        Me.chBoxPishNevis.Size = New System.Drawing.Size(116, 28)
        Me.chBoxPishNevis.TabIndex = 0
        Me.chBoxPishNevis.Text = "احکام پیش نویس"
        Me.chBoxPishNevis.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = My.MySettings.Default.Text_Font
        Me.cmdDelete.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdDelete.Location = New System.Drawing.Point(14, 309)
        Me.cmdDelete.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(121, 32)
        Me.cmdDelete.TabIndex = 15
        Me.cmdDelete.Text = "حذف موردی"
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblHokms)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(489, 27)
        Me.Panel1.TabIndex = 41
        '
        'lblHokms
        '
        Me.lblHokms.BackColor = My.MySettings.Default.Panel_Back_Color
        Me.lblHokms.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Panel_Back_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblHokms.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblHokms.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblHokms.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblHokms.Location = New System.Drawing.Point(0, 0)
        Me.lblHokms.Name = "lblHokms"
        Me.lblHokms.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHokms.Size = New System.Drawing.Size(489, 27)
        Me.lblHokms.TabIndex = 1
        Me.lblHokms.Text = "لیست احکام"
        Me.lblHokms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox2.Controls.Add(Me.CmdExit)
        Me.GroupBox2.Controls.Add(Me.CmdIssueHokm)
        Me.GroupBox2.Controls.Add(Me.CmdDefinite)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 526)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(476, 56)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(5, 19)
        Me.CmdExit.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(86, 33)
        Me.CmdExit.TabIndex = 29
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdIssueHokm
        '
        Me.CmdIssueHokm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdIssueHokm.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdIssueHokm.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdIssueHokm.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdIssueHokm.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdIssueHokm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdIssueHokm.Font = My.MySettings.Default.Text_Font
        Me.CmdIssueHokm.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdIssueHokm.Location = New System.Drawing.Point(347, 20)
        Me.CmdIssueHokm.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdIssueHokm.Name = "CmdIssueHokm"
        Me.CmdIssueHokm.Size = New System.Drawing.Size(121, 32)
        Me.CmdIssueHokm.TabIndex = 12
        Me.CmdIssueHokm.Text = "صدور حکم جدید"
        Me.CmdIssueHokm.UseVisualStyleBackColor = False
        '
        'CmdDefinite
        '
        Me.CmdDefinite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdDefinite.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdDefinite.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdDefinite.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdDefinite.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdDefinite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDefinite.Font = My.MySettings.Default.Text_Font
        Me.CmdDefinite.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdDefinite.Location = New System.Drawing.Point(221, 20)
        Me.CmdDefinite.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdDefinite.Name = "CmdDefinite"
        Me.CmdDefinite.Size = New System.Drawing.Size(121, 32)
        Me.CmdDefinite.TabIndex = 13
        Me.CmdDefinite.Text = "قطعی کردن حکم"
        Me.CmdDefinite.UseVisualStyleBackColor = False
        '
        'cmdNotDefinite
        '
        Me.cmdNotDefinite.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdNotDefinite.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdNotDefinite.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdNotDefinite.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdNotDefinite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNotDefinite.Font = My.MySettings.Default.Text_Font
        Me.cmdNotDefinite.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdNotDefinite.Location = New System.Drawing.Point(13, 265)
        Me.cmdNotDefinite.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdNotDefinite.Name = "cmdNotDefinite"
        Me.cmdNotDefinite.Size = New System.Drawing.Size(121, 32)
        Me.cmdNotDefinite.TabIndex = 14
        Me.cmdNotDefinite.Text = "غیر قطعی  موردی"
        Me.cmdNotDefinite.UseVisualStyleBackColor = False
        Me.cmdNotDefinite.Visible = False
        '
        'CMD_find
        '
        Me.CMD_find.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CMD_find.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CMD_find.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CMD_find.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CMD_find.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMD_find.Font = My.MySettings.Default.Text_Font
        Me.CMD_find.ForeColor = My.MySettings.Default.Button_Color
        Me.CMD_find.Location = New System.Drawing.Point(233, 3)
        Me.CMD_find.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CMD_find.Name = "CMD_find"
        Me.CMD_find.Size = New System.Drawing.Size(67, 31)
        Me.CMD_find.TabIndex = 101
        Me.CMD_find.Text = "جستجو"
        Me.CMD_find.UseVisualStyleBackColor = False
        '
        'txtfind
        '
        Me.txtfind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtfind.BackColor = System.Drawing.Color.White
        Me.txtfind.Location = New System.Drawing.Point(301, 3)
        Me.txtfind.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.txtfind.Name = "txtfind"
        Me.txtfind.Size = New System.Drawing.Size(155, 31)
        Me.txtfind.TabIndex = 103
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.Font = My.MySettings.Default.Text_Font
        Me.Label2.ForeColor = My.MySettings.Default.Text_ForeColor
        Me.Label2.Location = New System.Drawing.Point(458, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 24)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "نام:"
        '
        'frmIssueHokm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(951, 587)
        Me.Controls.Add(Me.SplitContainer1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "frmIssueHokm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "صدور احکام"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblHokms As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grdHokms As RALVELINDataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chBoxQatee As System.Windows.Forms.CheckBox
    Friend WithEvents chBoxPishNevis As System.Windows.Forms.CheckBox
    Friend WithEvents grdPerson As RALVELINDataGridView
    Friend WithEvents cmdDeleteAll As System.Windows.Forms.Button
    Friend WithEvents CmdIssueHokmsAll As System.Windows.Forms.Button
    Friend WithEvents CmdDefiniteAll As System.Windows.Forms.Button
    Friend WithEvents CmdIssueHokm As System.Windows.Forms.Button
    Friend WithEvents CmdDefinite As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdNotDefinite As System.Windows.Forms.Button
    Friend WithEvents cmdNotDefiniteAll As System.Windows.Forms.Button
    Friend WithEvents PrintHokm As System.Windows.Forms.Button
    Friend WithEvents cmdDetailsHokm As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TM_cmdDetailsHokm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TM_PrintHokm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TS_CmdDefinite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TM_cmdNotDefinite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TM_cmdDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TM_CmdIssueHokmsAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TM_CmdIssueHokm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TM_CmdDefiniteAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TM_cmdNotDefiniteAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TM_cmdDeleteAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CMD_find As System.Windows.Forms.Button
    Friend WithEvents txtfind As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
