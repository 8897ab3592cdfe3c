<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Date
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TXT1 = New System.Windows.Forms.TextBox
        Me.TXT2 = New System.Windows.Forms.TextBox
        Me.TXT3 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Calend = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TXT1
        '
        Me.TXT1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT1.Location = New System.Drawing.Point(36, 3)
        Me.TXT1.MaxLength = 4
        Me.TXT1.Name = "TXT1"
        Me.TXT1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT1.Size = New System.Drawing.Size(51, 29)
        Me.TXT1.TabIndex = 0
        Me.TXT1.Text = "1387"
        Me.TXT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT2.Location = New System.Drawing.Point(98, 3)
        Me.TXT2.MaxLength = 2
        Me.TXT2.Name = "TXT2"
        Me.TXT2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT2.Size = New System.Drawing.Size(27, 29)
        Me.TXT2.TabIndex = 1
        Me.TXT2.Text = "01"
        Me.TXT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT3
        '
        Me.TXT3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT3.Location = New System.Drawing.Point(138, 3)
        Me.TXT3.MaxLength = 2
        Me.TXT3.Name = "TXT3"
        Me.TXT3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT3.Size = New System.Drawing.Size(29, 29)
        Me.TXT3.TabIndex = 2
        Me.TXT3.Text = "01"
        Me.TXT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(85, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 29)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "/"
        '
        'Label2
        '
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(123, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 29)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "/"
        '
        'Calend
        '
        Me.Calend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Calend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Calend.Image = My.Resources.Resources.cal1
        Me.Calend.Location = New System.Drawing.Point(-1, -1)
        Me.Calend.Name = "Calend"
        Me.Calend.Size = New System.Drawing.Size(37, 37)
        Me.Calend.TabIndex = 12
        Me.Calend.UseVisualStyleBackColor = False
        '
        'Z_Date
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Calend)
        Me.Controls.Add(Me.TXT3)
        Me.Controls.Add(Me.TXT2)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "Z_Date"
        Me.Size = New System.Drawing.Size(170, 35)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents TXT3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Calend As System.Windows.Forms.Button

End Class
