<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RALVELINDataGridView
    Inherits System.Windows.Forms.ListControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents _JanusGrid As Janus.Windows.GridEX.GridEX
    Private WithEvents _ToolBar As System.Windows.Forms.ToolStrip

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            Try
                MyBase.Dispose(disposing)
            Catch ex As Exception
            End Try
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me._JanusGrid = New Janus.Windows.GridEX.GridEX
        Me._ToolBar = New System.Windows.Forms.ToolStrip
        Me.SuspendLayout()
        _ToolBar.Dock = DockStyle.Top
        _JanusGrid.Dock = DockStyle.Fill

        Me.Controls.Add(_JanusGrid)
        Me.Controls.Add(_ToolBar)
        Me.Name = "DataGridView"
        Me.Size = New System.Drawing.Size(487, 392)
        Me.ResumeLayout(False)

    End Sub
End Class
