<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefineDomains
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
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.pnlDomain = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.pnlDomainItem = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodeItem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTitleItems = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtToDate = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.pnlDomain.SuspendLayout()
        Me.pnlDomainItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 215)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 63)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = Global.Salary.My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = Global.Salary.My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(12, 20)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 22
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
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
        Me.CmdSave.Location = New System.Drawing.Point(308, 20)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 21
        Me.CmdSave.Text = "ذخيره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'pnlDomain
        '
        Me.pnlDomain.Controls.Add(Me.Label1)
        Me.pnlDomain.Controls.Add(Me.txtCode)
        Me.pnlDomain.Controls.Add(Me.Label2)
        Me.pnlDomain.Controls.Add(Me.txtTitle)
        Me.pnlDomain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDomain.Location = New System.Drawing.Point(0, 0)
        Me.pnlDomain.Name = "pnlDomain"
        Me.pnlDomain.Size = New System.Drawing.Size(420, 215)
        Me.pnlDomain.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label1.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label1.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label1.Location = New System.Drawing.Point(296, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 27)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "کد :"
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCode.Location = New System.Drawing.Point(180, 15)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(110, 34)
        Me.txtCode.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label2.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label2.Location = New System.Drawing.Point(296, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 27)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "عنوان :"
        '
        'txtTitle
        '
        Me.txtTitle.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(20, 55)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(270, 34)
        Me.txtTitle.TabIndex = 4
        '
        'pnlDomainItem
        '
        Me.pnlDomainItem.Controls.Add(Me.Label3)
        Me.pnlDomainItem.Controls.Add(Me.txtCodeItem)
        Me.pnlDomainItem.Controls.Add(Me.Label4)
        Me.pnlDomainItem.Controls.Add(Me.txtTitleItems)
        Me.pnlDomainItem.Controls.Add(Me.Label5)
        Me.pnlDomainItem.Controls.Add(Me.txtValue)
        Me.pnlDomainItem.Controls.Add(Me.Label6)
        Me.pnlDomainItem.Controls.Add(Me.txtFromDate)
        Me.pnlDomainItem.Controls.Add(Me.Label7)
        Me.pnlDomainItem.Controls.Add(Me.txtToDate)
        Me.pnlDomainItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDomainItem.Location = New System.Drawing.Point(0, 0)
        Me.pnlDomainItem.Name = "pnlDomainItem"
        Me.pnlDomainItem.Size = New System.Drawing.Size(420, 215)
        Me.pnlDomainItem.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label3.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label3.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label3.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label3.Location = New System.Drawing.Point(296, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 27)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "کد :"
        '
        'txtCodeItem
        '
        Me.txtCodeItem.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCodeItem.Location = New System.Drawing.Point(180, 15)
        Me.txtCodeItem.Name = "txtCodeItem"
        Me.txtCodeItem.Size = New System.Drawing.Size(110, 34)
        Me.txtCodeItem.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label4.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label4.Location = New System.Drawing.Point(296, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 27)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "عنوان :"
        '
        'txtTitleItems
        '
        Me.txtTitleItems.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTitleItems.Location = New System.Drawing.Point(20, 55)
        Me.txtTitleItems.Name = "txtTitleItems"
        Me.txtTitleItems.Size = New System.Drawing.Size(270, 34)
        Me.txtTitleItems.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label5.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label5.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label5.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label5.Location = New System.Drawing.Point(296, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 27)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "مقدار :"
        '
        'txtValue
        '
        Me.txtValue.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtValue.Location = New System.Drawing.Point(140, 95)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(150, 34)
        Me.txtValue.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label6.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label6.Location = New System.Drawing.Point(296, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 27)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "تاریخ شروع :"
        '
        'txtFromDate
        '
        Me.txtFromDate.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFromDate.Location = New System.Drawing.Point(180, 135)
        Me.txtFromDate.Mask = "9999/99/99"
        Me.txtFromDate.Name = "txtFromDate"
        Me.txtFromDate.Size = New System.Drawing.Size(110, 34)
        Me.txtFromDate.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label7.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label7.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label7.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label7.Location = New System.Drawing.Point(296, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 27)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "تاریخ پایان :"
        '
        'txtToDate
        '
        Me.txtToDate.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtToDate.Location = New System.Drawing.Point(180, 175)
        Me.txtToDate.Mask = "9999/99/99"
        Me.txtToDate.Name = "txtToDate"
        Me.txtToDate.Size = New System.Drawing.Size(110, 34)
        Me.txtToDate.TabIndex = 15
        '
        'frmDefineDomains
        '
        Me.AcceptButton = Me.CmdSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(420, 278)
        Me.Controls.Add(Me.pnlDomainItem)
        Me.Controls.Add(Me.pnlDomain)
        Me.Controls.Add(Me.GroupBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefineDomains"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف دامنه"
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlDomain.ResumeLayout(False)
        Me.pnlDomain.PerformLayout()
        Me.pnlDomainItem.ResumeLayout(False)
        Me.pnlDomainItem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents pnlDomain As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents pnlDomainItem As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodeItem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTitleItems As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFromDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtToDate As System.Windows.Forms.MaskedTextBox
End Class
