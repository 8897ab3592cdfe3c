<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewOutFile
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
        Me.btnOpen = New System.Windows.Forms.Button
        Me.CmdPrint = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.grdTempOut = New Salary.RALVELINDataGridView
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.btnOpen)
        Me.GroupBox1.Controls.Add(Me.CmdPrint)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = My.MySettings.Default.Text_Font
        Me.GroupBox1.Location = New System.Drawing.Point(0, 552)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(1070, 65)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.BackColor = My.MySettings.Default.cmd_BackColor
        Me.btnOpen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnOpen.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnOpen.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnOpen.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpen.Font = My.MySettings.Default.Text_Font
        Me.btnOpen.ForeColor = My.MySettings.Default.Button_Color
        Me.btnOpen.Location = New System.Drawing.Point(924, 23)
        Me.btnOpen.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(136, 34)
        Me.btnOpen.TabIndex = 12
        Me.btnOpen.Text = "بارگذاری از روی فایل"
        Me.btnOpen.UseVisualStyleBackColor = False
        Me.btnOpen.Visible = False
        '
        'CmdPrint
        '
        Me.CmdPrint.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdPrint.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdPrint.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdPrint.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdPrint.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPrint.Font = My.MySettings.Default.Text_Font
        Me.CmdPrint.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdPrint.Location = New System.Drawing.Point(111, 20)
        Me.CmdPrint.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(87, 37)
        Me.CmdPrint.TabIndex = 11
        Me.CmdPrint.Text = "چاپ"
        Me.CmdPrint.UseVisualStyleBackColor = False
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
        Me.CmdExit.Location = New System.Drawing.Point(14, 20)
        Me.CmdExit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(87, 37)
        Me.CmdExit.TabIndex = 10
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'grdTempOut
        '
        Me.grdTempOut.CurrentRowIndex = -1
        Me.grdTempOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTempOut.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdTempOut.Location = New System.Drawing.Point(0, 0)
        Me.grdTempOut.Name = "grdTempOut"
        Me.grdTempOut.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdTempOut.SelectedIndex = 0
        Me.grdTempOut.Size = New System.Drawing.Size(1070, 552)
        Me.grdTempOut.TabIndex = 33
        Me.grdTempOut.Text = "DataGridView1"
        Me.grdTempOut.Toolbar_Expand = False
        Me.grdTempOut.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.grdTempOut.xCon = Nothing
        '
        'frmViewOutFile
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1070, 617)
        Me.Controls.Add(Me.grdTempOut)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MinimizeBox = False
        Me.Name = "frmViewOutFile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "نمایش اطلاعات انتقالی به فایل خروجی"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdTempOut As Salary.RALVELINDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
End Class
