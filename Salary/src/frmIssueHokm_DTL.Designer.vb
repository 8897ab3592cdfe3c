<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIssueHokm_DTL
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTypeHokm = New Salary.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtExecuteDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIssueDate = New System.Windows.Forms.MaskedTextBox()
        Me.chBoxContract = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHokm_Per = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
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
        Me.GroupBox1.TabIndex = 10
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
        Me.CmdExit.TabIndex = 12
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
        Me.CmdSave.TabIndex = 11
        Me.CmdSave.Text = "صدور حکم"
        Me.CmdSave.UseVisualStyleBackColor = False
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
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نوع حکم :"
        '
        'cboTypeHokm
        '
        Me.cboTypeHokm.Location = New System.Drawing.Point(20, 15)
        Me.cboTypeHokm.Name = "cboTypeHokm"
        Me.cboTypeHokm.Size = New System.Drawing.Size(270, 34)
        Me.cboTypeHokm.TabIndex = 1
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
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاریخ اجرا :"
        '
        'txtExecuteDate
        '
        Me.txtExecuteDate.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtExecuteDate.Location = New System.Drawing.Point(180, 55)
        Me.txtExecuteDate.Mask = "9999/99/99"
        Me.txtExecuteDate.Name = "txtExecuteDate"
        Me.txtExecuteDate.Size = New System.Drawing.Size(110, 34)
        Me.txtExecuteDate.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label3.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label3.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label3.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label3.Location = New System.Drawing.Point(296, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 27)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "تاریخ صدور :"
        '
        'txtIssueDate
        '
        Me.txtIssueDate.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtIssueDate.Location = New System.Drawing.Point(180, 95)
        Me.txtIssueDate.Mask = "9999/99/99"
        Me.txtIssueDate.Name = "txtIssueDate"
        Me.txtIssueDate.Size = New System.Drawing.Size(110, 34)
        Me.txtIssueDate.TabIndex = 5
        '
        'chBoxContract
        '
        Me.chBoxContract.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxContract.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chBoxContract.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.chBoxContract.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.chBoxContract.Location = New System.Drawing.Point(250, 138)
        Me.chBoxContract.Name = "chBoxContract"
        Me.chBoxContract.Size = New System.Drawing.Size(160, 28)
        Me.chBoxContract.TabIndex = 6
        Me.chBoxContract.Text = "حکم قراردادی"
        Me.chBoxContract.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.Salary.My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", Global.Salary.My.MySettings.Default, "Text_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.Font = Global.Salary.My.MySettings.Default.Text_Font
        Me.Label4.ForeColor = Global.Salary.My.MySettings.Default.Text_ForeColor
        Me.Label4.Location = New System.Drawing.Point(296, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 27)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "درصد قرارداد :"
        '
        'txtHokm_Per
        '
        Me.txtHokm_Per.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtHokm_Per.Location = New System.Drawing.Point(210, 175)
        Me.txtHokm_Per.Name = "txtHokm_Per"
        Me.txtHokm_Per.Size = New System.Drawing.Size(80, 34)
        Me.txtHokm_Per.TabIndex = 8
        Me.txtHokm_Per.Enabled = False
        Me.txtHokm_Per.Text = "100"
        '
        'frmIssueHokm_DTL
        '
        Me.AcceptButton = Me.CmdSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = Global.Salary.My.MySettings.Default.Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(420, 278)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboTypeHokm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtExecuteDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtIssueDate)
        Me.Controls.Add(Me.chBoxContract)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtHokm_Per)
        Me.Controls.Add(Me.GroupBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.Salary.My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIssueHokm_DTL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "صدور حکم"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTypeHokm As Salary.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtExecuteDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIssueDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chBoxContract As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtHokm_Per As System.Windows.Forms.TextBox
End Class
