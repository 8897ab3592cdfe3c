<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Time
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
        Me.TXT_H = New System.Windows.Forms.TextBox()
        Me.TXT_M = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TXT_H
        '
        Me.TXT_H.BackColor = System.Drawing.Color.White
        Me.TXT_H.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT_H.Location = New System.Drawing.Point(-1, 3)
        Me.TXT_H.MaxLength = 2
        Me.TXT_H.Name = "TXT_H"
        Me.TXT_H.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_H.Size = New System.Drawing.Size(27, 29)
        Me.TXT_H.TabIndex = 1
        Me.TXT_H.Text = "01"
        Me.TXT_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_M
        '
        Me.TXT_M.BackColor = System.Drawing.Color.White
        Me.TXT_M.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT_M.Location = New System.Drawing.Point(39, 3)
        Me.TXT_M.MaxLength = 2
        Me.TXT_M.Name = "TXT_M"
        Me.TXT_M.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_M.Size = New System.Drawing.Size(29, 29)
        Me.TXT_M.TabIndex = 2
        Me.TXT_M.Text = "01"
        Me.TXT_M.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, -5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 37)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = ":"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Z_Time
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TXT_M)
        Me.Controls.Add(Me.TXT_H)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "Z_Time"
        Me.Size = New System.Drawing.Size(69, 35)
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents TXT_H As System.Windows.Forms.TextBox
    Friend WithEvents TXT_M As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
