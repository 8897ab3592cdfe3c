Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_K_Taghvim
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lbl_Fa = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Lbl_En = New System.Windows.Forms.Label
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.CmdSelect2 = New System.Windows.Forms.Button
        Me.lblBed = New System.Windows.Forms.Label
        Me.lblBes = New System.Windows.Forms.Label
        Me.lbl_Ar = New System.Windows.Forms.Label
        Me.lbl_ENMah = New System.Windows.Forms.Label
        Me.lbl_ARMah = New System.Windows.Forms.Label
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tool_Yad = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lbl_Fa
        '
        Me.lbl_Fa.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Fa.Font = New System.Drawing.Font("H_Titr", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Fa.Location = New System.Drawing.Point(75, 0)
        Me.lbl_Fa.Name = "lbl_Fa"
        Me.lbl_Fa.Size = New System.Drawing.Size(45, 39)
        Me.lbl_Fa.TabIndex = 0
        Me.lbl_Fa.Text = "31"
        Me.lbl_Fa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Fa.UseMnemonic = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(-4, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "________________________________"
        Me.Label2.UseMnemonic = False
        '
        'Lbl_En
        '
        Me.Lbl_En.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_En.Font = New System.Drawing.Font("Impact", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_En.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_En.Name = "Lbl_En"
        Me.Lbl_En.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_En.TabIndex = 2
        Me.Lbl_En.Text = "26"
        Me.Lbl_En.UseMnemonic = False
        '
        'CmdSelect
        '
        Me.CmdSelect.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSelect.Location = New System.Drawing.Point(85, 44)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(26, 23)
        Me.CmdSelect.TabIndex = 34
        Me.CmdSelect.Text = "..."
        Me.CmdSelect.UseMnemonic = False
        Me.CmdSelect.UseVisualStyleBackColor = False
        '
        'CmdSelect2
        '
        Me.CmdSelect2.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSelect2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdSelect2.Location = New System.Drawing.Point(85, 76)
        Me.CmdSelect2.Name = "CmdSelect2"
        Me.CmdSelect2.Size = New System.Drawing.Size(26, 23)
        Me.CmdSelect2.TabIndex = 35
        Me.CmdSelect2.Text = "..."
        Me.CmdSelect2.UseMnemonic = False
        Me.CmdSelect2.UseVisualStyleBackColor = False
        '
        'lblBed
        '
        Me.lblBed.BackColor = System.Drawing.Color.Transparent
        Me.lblBed.Font = New System.Drawing.Font("H_Titr", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBed.ForeColor = System.Drawing.Color.Red
        Me.lblBed.Location = New System.Drawing.Point(0, 39)
        Me.lblBed.Name = "lblBed"
        Me.lblBed.Size = New System.Drawing.Size(85, 30)
        Me.lblBed.TabIndex = 36
        Me.lblBed.Text = "362010000"
        Me.lblBed.UseMnemonic = False
        '
        'lblBes
        '
        Me.lblBes.BackColor = System.Drawing.Color.Transparent
        Me.lblBes.Font = New System.Drawing.Font("H_Titr", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBes.ForeColor = System.Drawing.Color.Blue
        Me.lblBes.Location = New System.Drawing.Point(1, 69)
        Me.lblBes.Name = "lblBes"
        Me.lblBes.Size = New System.Drawing.Size(84, 31)
        Me.lblBes.TabIndex = 37
        Me.lblBes.Text = "362010000"
        Me.lblBes.UseMnemonic = False
        '
        'lbl_Ar
        '
        Me.lbl_Ar.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ar.Font = New System.Drawing.Font("Arabic Transparent", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Ar.Location = New System.Drawing.Point(-1, 19)
        Me.lbl_Ar.Name = "lbl_Ar"
        Me.lbl_Ar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Ar.Size = New System.Drawing.Size(35, 16)
        Me.lbl_Ar.TabIndex = 38
        Me.lbl_Ar.Text = "31"
        Me.lbl_Ar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Ar.UseMnemonic = False
        '
        'lbl_ENMah
        '
        Me.lbl_ENMah.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ENMah.Font = New System.Drawing.Font("Impact", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ENMah.Location = New System.Drawing.Point(23, 3)
        Me.lbl_ENMah.Name = "lbl_ENMah"
        Me.lbl_ENMah.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ENMah.TabIndex = 39
        Me.lbl_ENMah.Text = "September"
        Me.lbl_ENMah.UseMnemonic = False
        '
        'lbl_ARMah
        '
        Me.lbl_ARMah.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ARMah.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ARMah.Location = New System.Drawing.Point(23, 20)
        Me.lbl_ARMah.Name = "lbl_ARMah"
        Me.lbl_ARMah.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_ARMah.Size = New System.Drawing.Size(60, 16)
        Me.lbl_ARMah.TabIndex = 40
        Me.lbl_ARMah.Text = "جمادي الاول"
        Me.lbl_ARMah.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_ARMah.UseMnemonic = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ShowAlways = True
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Tool_Yad
        '
        Me.Tool_Yad.AutoPopDelay = 5000
        Me.Tool_Yad.BackColor = System.Drawing.Color.DarkKhaki
        Me.Tool_Yad.InitialDelay = 1000
        Me.Tool_Yad.ReshowDelay = 100
        Me.Tool_Yad.ShowAlways = True
        Me.Tool_Yad.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Z_K_Taghvim
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lbl_Fa)
        Me.Controls.Add(Me.lbl_ARMah)
        Me.Controls.Add(Me.lbl_ENMah)
        Me.Controls.Add(Me.lbl_Ar)
        Me.Controls.Add(Me.lblBes)
        Me.Controls.Add(Me.lblBed)
        Me.Controls.Add(Me.CmdSelect2)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.Lbl_En)
        Me.Controls.Add(Me.Label2)
        Me.Name = "Z_K_Taghvim"
        Me.Size = New System.Drawing.Size(115, 102)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Fa As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_En As System.Windows.Forms.Label
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents CmdSelect2 As System.Windows.Forms.Button
    Friend WithEvents lblBed As System.Windows.Forms.Label
    Friend WithEvents lblBes As System.Windows.Forms.Label
    Friend WithEvents lbl_Ar As System.Windows.Forms.Label
    Friend WithEvents lbl_ENMah As System.Windows.Forms.Label
    Friend WithEvents lbl_ARMah As System.Windows.Forms.Label
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Tool_Yad As System.Windows.Forms.ToolTip

End Class
