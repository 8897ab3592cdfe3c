Imports RALVELIN.BaseClass
''' <summary>
''' Extends the base salary configuration class with direct access to the Proc_Formula table. One
''' method reads every row, and the other inserts or updates a single row by ID through a
''' parameterized command on the shared E_Data connection.
''' </summary>
Public Class clsSalaryConfg
    Inherits RALVELIN.BaseClass.SalaryConfg
    Public Row As New clsRow
    ''' <summary>
    ''' Both methods share this field, and each call overwrites it before use.
    ''' </summary>
    Dim strSQL As String
    ''' <summary>
    ''' Returns every row and column of dbo.Proc_Formula through E_Data, with no filter.
    ''' </summary>
    Public Function SelProc_Formula() As DataTable
        strSQL = "select * from dbo.Proc_Formula"
        Return E_Data.ExecuteDataTable(strSQL)
    End Function
    ''' <summary>
    ''' Changes the Proc_Formula row of that ID, or adds it when there is none; returns the error, or "".
    ''' </summary>
    Public Function SaveProc_Formula(ByVal vID As Object, ByVal vProc_Name As String, ByVal vFormula As String) As String
        ' Both statements run as one batch, and @@ROWCOUNT reports on the UPDATE. So the INSERT
        ' runs only when no row had that ID: an existing ID is rewritten, and an unknown ID is
        ' added as a new row.
        strSQL = "UPDATE Proc_Formula SET Proc_Name = @Proc_Name, Formula = @Formula WHERE ID = @ID" & vbCrLf &
                 "IF @@ROWCOUNT = 0 INSERT INTO Proc_Formula (ID, Proc_Name, Formula) VALUES (@ID, @Proc_Name, @Formula)"
        Try
            ' The command runs on the shared E_Data.Con connection, and Using disposes only the
            ' command, not the connection.
            Using Cmd As New SqlClient.SqlCommand(strSQL, E_Data.Con)
                ' vID is typed Object, so AddWithValue takes the SQL parameter type from whatever
                ' runtime value is passed.
                Cmd.Parameters.AddWithValue("@ID", vID)
                Cmd.Parameters.AddWithValue("@Proc_Name", vProc_Name)
                Cmd.Parameters.AddWithValue("@Formula", vFormula)
                Cmd.ExecuteNonQuery()
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    Public Class clsRow
        Inherits RALVELIN.BaseClass.SalaryConfg.clsRow

    End Class

End Class
