<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SMS_Internet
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
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.timTool = New System.Windows.Forms.Timer(Me.components)
        Me.ToltError = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTime = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CH_TIME = New System.Windows.Forms.CheckBox
        Me.CH_SEND = New System.Windows.Forms.CheckBox
        Me.CH_GSM = New System.Windows.Forms.CheckBox
        Me.Z_SH1 = New Salary.Z_SH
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
        Me.CmdSave.Location = New System.Drawing.Point(467, 25)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 181)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(576, 68)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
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
        'txtTime
        '
        Me.txtTime.Enabled = False
        Me.txtTime.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTime.Location = New System.Drawing.Point(201, 30)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTime.Size = New System.Drawing.Size(62, 26)
        Me.txtTime.TabIndex = 1
        Me.txtTime.Text = "5"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(145, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "دقيقه"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CH_TIME
        '
        Me.CH_TIME.Location = New System.Drawing.Point(269, 27)
        Me.CH_TIME.Name = "CH_TIME"
        Me.CH_TIME.Size = New System.Drawing.Size(324, 32)
        Me.CH_TIME.TabIndex = 0
        Me.CH_TIME.Text = "دريافت و پردارش خودكار پيامها از اينترنت هر"
        Me.CH_TIME.UseVisualStyleBackColor = True
        '
        'CH_SEND
        '
        Me.CH_SEND.Location = New System.Drawing.Point(269, 60)
        Me.CH_SEND.Name = "CH_SEND"
        Me.CH_SEND.Size = New System.Drawing.Size(324, 32)
        Me.CH_SEND.TabIndex = 3
        Me.CH_SEND.Text = "همه ارسالها به وسيله سامانه اينترنتي انجام شود"
        Me.CH_SEND.UseVisualStyleBackColor = True
        '
        'CH_GSM
        '
        Me.CH_GSM.Location = New System.Drawing.Point(76, 98)
        Me.CH_GSM.Name = "CH_GSM"
        Me.CH_GSM.Size = New System.Drawing.Size(517, 32)
        Me.CH_GSM.TabIndex = 4
        Me.CH_GSM.Text = "ارسال جواب پيامهاي دريافتي از مودم به وسيله  سامانه اينترنتي انجام شود"
        Me.CH_GSM.UseVisualStyleBackColor = True
        '
        'Z_SH1
        '
        Me.Z_SH1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(12, 141)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(576, 36)
        Me.Z_SH1.TabIndex = 5
        Me.Z_SH1.z_Caption = "پنل پيش فرض:"
        Me.Z_SH1.z_Filde_Name = "SMS_I_Panel"
        Me.Z_SH1.z_ID = "0"
        Me.Z_SH1.z_ID_Name = "Code_IPn"
        Me.Z_SH1.z_Name_Name = "Name_IPn"
        Me.Z_SH1.z_Noe = Salary.Z_SH.Ze_Noe_Main.zn_SMS_Panel
        Me.Z_SH1.z_NoeCode = 0
        Me.Z_SH1.z_SQL = Nothing
        Me.Z_SH1.z_Text = ""
        '
        'frm_SMS_Internet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = My.MySettings.Default.Form_BackColor
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(600, 257)
        Me.Controls.Add(Me.Z_SH1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.CH_TIME)
        Me.Controls.Add(Me.CH_SEND)
        Me.Controls.Add(Me.CH_GSM)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_SMS_Internet"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظیمات پیامک اينترنتي"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents timTool As System.Windows.Forms.Timer
    Friend WithEvents ToltError As System.Windows.Forms.ToolTip
    Friend WithEvents CH_TIME As System.Windows.Forms.CheckBox
    Friend WithEvents CH_SEND As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents CH_GSM As System.Windows.Forms.CheckBox
    Friend WithEvents Z_SH1 As Salary.Z_SH
End Class
