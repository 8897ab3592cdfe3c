<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Back_UP_Setting
    Inherits System.Windows.Forms.Form

    'Form معادل Dispose را بازنویسی می کند تا لیست اجزا را پاک کند.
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
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPass2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_Dir = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Che_Auto = New System.Windows.Forms.CheckBox
        Me.Che_Sub = New System.Windows.Forms.CheckBox
        Me.Che_Enc = New System.Windows.Forms.CheckBox
        Me.txtPass1 = New System.Windows.Forms.TextBox
        Me.Che_Client = New System.Windows.Forms.CheckBox
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.timTool = New System.Windows.Forms.Timer(Me.components)
        Me.ToltError = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(6, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(337, 25)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(300, 263)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 29)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "كلمه عبور فايل پشتيبان:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(317, 308)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 29)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "تكرار كلمه عبور فايل:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPass2
        '
        Me.txtPass2.Enabled = False
        Me.txtPass2.Font = New System.Drawing.Font("Wingdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtPass2.Location = New System.Drawing.Point(12, 309)
        Me.txtPass2.MaxLength = 100
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(108)
        Me.txtPass2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPass2.Size = New System.Drawing.Size(155, 25)
        Me.txtPass2.TabIndex = 10
        Me.txtPass2.Text = "********"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(328, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 29)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "مسير پشتيبان گيري:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Dir
        '
        Me.txt_Dir.Font = New System.Drawing.Font("Arabic Transparent", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Dir.Location = New System.Drawing.Point(52, 45)
        Me.txt_Dir.MaxLength = 100
        Me.txt_Dir.Name = "txt_Dir"
        Me.txt_Dir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Dir.Size = New System.Drawing.Size(276, 26)
        Me.txt_Dir.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 337)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(446, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'Che_Auto
        '
        Me.Che_Auto.AutoSize = True
        Me.Che_Auto.Location = New System.Drawing.Point(152, 87)
        Me.Che_Auto.Name = "Che_Auto"
        Me.Che_Auto.Size = New System.Drawing.Size(310, 33)
        Me.Che_Auto.TabIndex = 3
        Me.Che_Auto.Text = "فعال بودن پشتيبان گيري خود كار هنگام خروج"
        Me.Che_Auto.UseVisualStyleBackColor = True
        '
        'Che_Sub
        '
        Me.Che_Sub.AutoSize = True
        Me.Che_Sub.Location = New System.Drawing.Point(186, 165)
        Me.Che_Sub.Name = "Che_Sub"
        Me.Che_Sub.Size = New System.Drawing.Size(276, 33)
        Me.Che_Sub.TabIndex = 5
        Me.Che_Sub.Text = "ايجاد پوشه براي هر شركت و دوره مالي"
        Me.Che_Sub.UseVisualStyleBackColor = True
        '
        'Che_Enc
        '
        Me.Che_Enc.AutoSize = True
        Me.Che_Enc.Location = New System.Drawing.Point(228, 227)
        Me.Che_Enc.Name = "Che_Enc"
        Me.Che_Enc.Size = New System.Drawing.Size(234, 33)
        Me.Che_Enc.TabIndex = 6
        Me.Che_Enc.Text = "رمزگذاري كردن فايلهاي پشتيبان"
        Me.Che_Enc.UseVisualStyleBackColor = True
        '
        'txtPass1
        '
        Me.txtPass1.Enabled = False
        Me.txtPass1.Font = New System.Drawing.Font("Wingdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtPass1.Location = New System.Drawing.Point(12, 267)
        Me.txtPass1.MaxLength = 100
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(108)
        Me.txtPass1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPass1.Size = New System.Drawing.Size(155, 25)
        Me.txtPass1.TabIndex = 8
        Me.txtPass1.Text = "********"
        '
        'Che_Client
        '
        Me.Che_Client.AutoSize = True
        Me.Che_Client.Location = New System.Drawing.Point(224, 126)
        Me.Che_Client.Name = "Che_Client"
        Me.Che_Client.Size = New System.Drawing.Size(238, 33)
        Me.Che_Client.TabIndex = 4
        Me.Che_Client.Text = "اجازه پشتيبان گيري توسط كلاينتها"
        Me.Che_Client.UseVisualStyleBackColor = True
        '
        'CmdSelect
        '
        Me.CmdSelect.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect.Location = New System.Drawing.Point(12, 43)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(34, 30)
        Me.CmdSelect.TabIndex = 2
        Me.CmdSelect.Text = "..."
        Me.CmdSelect.UseVisualStyleBackColor = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'timTool
        '
        Me.timTool.Interval = 2000
        '
        'ToltError
        '
        Me.ToltError.AutoPopDelay = 5000
        Me.ToltError.InitialDelay = 1000
        Me.ToltError.ReshowDelay = 100
        Me.ToltError.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Warning
        Me.ToltError.ToolTipTitle = "خطا"
        '
        'frm_ST_Back_UP_Setting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = My.MySettings.Default.Form_BackColor
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(474, 413)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.Che_Client)
        Me.Controls.Add(Me.txtPass1)
        Me.Controls.Add(Me.Che_Enc)
        Me.Controls.Add(Me.Che_Sub)
        Me.Controls.Add(Me.Che_Auto)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Dir)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPass2)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ST_Back_UP_Setting"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظيمات بانك اطلاعاتي"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Dir As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Che_Auto As System.Windows.Forms.CheckBox
    Friend WithEvents Che_Sub As System.Windows.Forms.CheckBox
    Friend WithEvents Che_Enc As System.Windows.Forms.CheckBox
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents Che_Client As System.Windows.Forms.CheckBox
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents timTool As System.Windows.Forms.Timer
    Friend WithEvents ToltError As System.Windows.Forms.ToolTip
End Class
