<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlstPersonely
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
        Me.grBoxNew = New System.Windows.Forms.GroupBox
        Me.Cmd_Select = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdNew = New System.Windows.Forms.Button
        Me.CmdEdit = New System.Windows.Forms.Button
        Me.grdLstPeople = New Salary.RALVELINDataGridView
        Me.cmdEdit_EMP = New System.Windows.Forms.Button
        Me.grBoxNew.SuspendLayout()
        Me.SuspendLayout()
        '
        'grBoxNew
        '
        Me.grBoxNew.BackColor = My.MySettings.Default.Form_BackColor
        Me.grBoxNew.Controls.Add(Me.cmdEdit_EMP)
        Me.grBoxNew.Controls.Add(Me.Cmd_Select)
        Me.grBoxNew.Controls.Add(Me.cmdDelete)
        Me.grBoxNew.Controls.Add(Me.CmdExit)
        Me.grBoxNew.Controls.Add(Me.CmdNew)
        Me.grBoxNew.Controls.Add(Me.CmdEdit)
        Me.grBoxNew.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.grBoxNew.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grBoxNew.Location = New System.Drawing.Point(0, 559)
        Me.grBoxNew.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.grBoxNew.Name = "grBoxNew"
        Me.grBoxNew.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.grBoxNew.Size = New System.Drawing.Size(978, 67)
        Me.grBoxNew.TabIndex = 31
        Me.grBoxNew.TabStop = False
        '
        'Cmd_Select
        '
        Me.Cmd_Select.BackColor = My.MySettings.Default.cmd_BackColor
        Me.Cmd_Select.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Cmd_Select.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Cmd_Select.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Cmd_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Select.Font = My.MySettings.Default.Text_Font
        Me.Cmd_Select.ForeColor = My.MySettings.Default.Button_Color
        Me.Cmd_Select.Location = New System.Drawing.Point(109, 22)
        Me.Cmd_Select.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Cmd_Select.Name = "Cmd_Select"
        Me.Cmd_Select.Size = New System.Drawing.Size(87, 37)
        Me.Cmd_Select.TabIndex = 11
        Me.Cmd_Select.Text = "انتخاب"
        Me.Cmd_Select.UseVisualStyleBackColor = False
        Me.Cmd_Select.Visible = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = My.MySettings.Default.Text_Font
        Me.cmdDelete.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdDelete.Location = New System.Drawing.Point(685, 22)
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
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = My.MySettings.Default.Text_Font
        Me.CmdExit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdExit.Location = New System.Drawing.Point(12, 22)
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
        Me.CmdNew.Location = New System.Drawing.Point(881, 22)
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
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEdit.Font = My.MySettings.Default.Text_Font
        Me.CmdEdit.ForeColor = My.MySettings.Default.Button_Color
        Me.CmdEdit.Location = New System.Drawing.Point(783, 22)
        Me.CmdEdit.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(87, 37)
        Me.CmdEdit.TabIndex = 5
        Me.CmdEdit.Text = "اصلاح"
        Me.CmdEdit.UseVisualStyleBackColor = False
        '
        'grdLstPeople
        '
        Me.grdLstPeople.CurrentRowIndex = -1
        Me.grdLstPeople.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLstPeople.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.grdLstPeople.Location = New System.Drawing.Point(0, 0)
        Me.grdLstPeople.Name = "grdLstPeople"
        Me.grdLstPeople.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdLstPeople.SelectedIndex = 0
        Me.grdLstPeople.Size = New System.Drawing.Size(978, 559)
        Me.grdLstPeople.TabIndex = 0
        Me.grdLstPeople.Text = "DataGridView1"
        Me.grdLstPeople.Toolbar_Expand = False
        Me.grdLstPeople.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdLstPeople.xCon = Nothing
        '
        'cmdEdit_EMP
        '
        Me.cmdEdit_EMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit_EMP.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdEdit_EMP.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdEdit_EMP.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Button_Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdEdit_EMP.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Text_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdEdit_EMP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEdit_EMP.Font = My.MySettings.Default.Text_Font
        Me.cmdEdit_EMP.ForeColor = My.MySettings.Default.Button_Color
        Me.cmdEdit_EMP.Location = New System.Drawing.Point(456, 22)
        Me.cmdEdit_EMP.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmdEdit_EMP.Name = "cmdEdit_EMP"
        Me.cmdEdit_EMP.Size = New System.Drawing.Size(123, 37)
        Me.cmdEdit_EMP.TabIndex = 12
        Me.cmdEdit_EMP.Text = "اصلاح مشخصات"
        Me.cmdEdit_EMP.UseVisualStyleBackColor = False
        '
        'frmlstPersonely
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(978, 626)
        Me.Controls.Add(Me.grdLstPeople)
        Me.Controls.Add(Me.grBoxNew)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frmlstPersonely"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست پرسنل"
        Me.grBoxNew.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdLstPeople As Salary.RALVELINDataGridView
    Friend WithEvents grBoxNew As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents Cmd_Select As System.Windows.Forms.Button
    Friend WithEvents cmdEdit_EMP As System.Windows.Forms.Button
End Class
