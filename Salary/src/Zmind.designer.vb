<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zmind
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Zmind))
        Me.PicSetting = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PicEnd = New System.Windows.Forms.PictureBox()
        Me.lblTxT = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicHelp = New System.Windows.Forms.PictureBox()
        Me.PicMin = New System.Windows.Forms.PictureBox()
        Me.PicLock = New System.Windows.Forms.PictureBox()
        CType(Me.PicSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicSetting
        '
        Me.PicSetting.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PicSetting, "PicSetting")
        Me.PicSetting.Name = "PicSetting"
        Me.PicSetting.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicSetting, resources.GetString("PicSetting.ToolTip"))
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "End1.jpg")
        Me.ImageList1.Images.SetKeyName(1, "End2.jpg")
        Me.ImageList1.Images.SetKeyName(2, "End3.jpg")
        Me.ImageList1.Images.SetKeyName(3, "End4.jpg")
        Me.ImageList1.Images.SetKeyName(4, "Setting1.jpg")
        Me.ImageList1.Images.SetKeyName(5, "Setting2.jpg")
        Me.ImageList1.Images.SetKeyName(6, "Setting3.jpg")
        Me.ImageList1.Images.SetKeyName(7, "Setting4.jpg")
        Me.ImageList1.Images.SetKeyName(8, "Help1.jpg")
        Me.ImageList1.Images.SetKeyName(9, "Help2.jpg")
        Me.ImageList1.Images.SetKeyName(10, "Help3.jpg")
        Me.ImageList1.Images.SetKeyName(11, "Help4.jpg")
        Me.ImageList1.Images.SetKeyName(12, "Min1.jpg")
        Me.ImageList1.Images.SetKeyName(13, "Min2.jpg")
        Me.ImageList1.Images.SetKeyName(14, "Min3.jpg")
        Me.ImageList1.Images.SetKeyName(15, "Min4.jpg")
        Me.ImageList1.Images.SetKeyName(16, "Lock1.jpg")
        Me.ImageList1.Images.SetKeyName(17, "Lock2.jpg")
        Me.ImageList1.Images.SetKeyName(18, "Lock3.jpg")
        Me.ImageList1.Images.SetKeyName(19, "Lock4.jpg")
        '
        'PicEnd
        '
        Me.PicEnd.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PicEnd, "PicEnd")
        Me.PicEnd.Name = "PicEnd"
        Me.PicEnd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicEnd, resources.GetString("PicEnd.ToolTip"))
        '
        'lblTxT
        '
        resources.ApplyResources(Me.lblTxT, "lblTxT")
        Me.lblTxT.ForeColor = System.Drawing.Color.White
        Me.lblTxT.Name = "lblTxT"
        '
        'PicHelp
        '
        Me.PicHelp.Cursor = System.Windows.Forms.Cursors.Help
        resources.ApplyResources(Me.PicHelp, "PicHelp")
        Me.PicHelp.Name = "PicHelp"
        Me.PicHelp.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicHelp, resources.GetString("PicHelp.ToolTip"))
        '
        'PicMin
        '
        Me.PicMin.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PicMin, "PicMin")
        Me.PicMin.Name = "PicMin"
        Me.PicMin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicMin, resources.GetString("PicMin.ToolTip"))
        '
        'PicLock
        '
        Me.PicLock.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PicLock, "PicLock")
        Me.PicLock.Name = "PicLock"
        Me.PicLock.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicLock, resources.GetString("PicLock.ToolTip"))
        '
        'Zmind
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicLock)
        Me.Controls.Add(Me.PicMin)
        Me.Controls.Add(Me.PicHelp)
        Me.Controls.Add(Me.PicEnd)
        Me.Controls.Add(Me.PicSetting)
        Me.Controls.Add(Me.lblTxT)
        Me.Name = "Zmind"
        resources.ApplyResources(Me, "$this")
        CType(Me.PicSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicSetting As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PicEnd As System.Windows.Forms.PictureBox
    Friend WithEvents lblTxT As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PicHelp As System.Windows.Forms.PictureBox
    Friend WithEvents PicMin As System.Windows.Forms.PictureBox
    Friend WithEvents PicLock As System.Windows.Forms.PictureBox

End Class
