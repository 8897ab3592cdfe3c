Public Class frmCreateVoucherIterim

    Sub New(ByVal cboPayMonth As String, ByVal strEMP As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        grdVoucher.xCon = E_Data.Con

        ' Single quotes are doubled so each value stays inside its SQL string literal.
        grdVoucher.Initialize("EXEC SP_CreateVoucher  '" & Replace(cboPayMonth, "'", "''") & "'  , '" & Replace(strEMP, "'", "''") & "'", True, "", "")

        ' Columns 0 and 1 get no total; every later column is summed.
        For i As Integer = 2 To grdVoucher.Columns.Count - 1
            grdVoucher.Grid.RootTable.Columns(i).AggregateFunction =
Janus.Windows.GridEX.AggregateFunction.Sum
        Next

    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click


        Me.Close()

    End Sub

End Class
