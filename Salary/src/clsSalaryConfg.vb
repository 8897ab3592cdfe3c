Imports RALVELIN.BaseClass
Public Class clsSalaryConfg
    Inherits RALVELIN.BaseClass.SalaryConfg
    Public Row As New clsRow
    Dim strSQL As String
    Public Function SelProc_Formula() As DataTable
        strSQL = "select * from dbo.Proc_Formula"
        Return E_Data.ExecuteDataTable(strSQL)
    End Function
    Public Class clsRow
        Inherits RALVELIN.BaseClass.SalaryConfg.clsRow

    End Class

End Class
