''' <summary>
''' Builds EXEC statements for the salary report stored procedures and returns them as text without
''' running them, so executing them is up to the caller. Every function overwrites the shared strSQL
''' field and then returns it, so the field holds only the statement built last.
''' </summary>
Public Class clsReports
    Dim strSQL As String
    ''' <summary>
    ''' Each string argument is wrapped in single quotes exactly as given. vKarfarmaee is the
    ''' exception and becomes a bare 1 or 0, so True puts , 1, after the first quoted value and
    ''' False puts , 0, there.
    ''' </summary>
    Public Function DS_Taable(ByVal vYearMonth As String, vKarfarmaee As Boolean, _
                              ByVal vHoze As String, ByVal vNezam As String, _
                              ByVal vInsType As String) As String

        strSQL = "  exec Sal_Rpt_Mazaya_Kartable '" & vYearMonth & "' , " _
                        & IIf(vKarfarmaee, "1", "0") & ",'" & vHoze & "' ,'" & vNezam & "' ,'" & vInsType & "'"
        Return strSQL
    End Function
    ''' <summary>
    ''' Has the same five-value call shape as DS_Bime but calls SAL_RPT_Lists. vWorkShop goes last
    ''' and is quoted like the others.
    ''' </summary>
    Public Function DS_MazayaKosor(ByVal vYearMonth As String, _
                              ByVal vHoze As String, ByVal vNezam As String, _
                              ByVal vInsType As String, ByVal vWorkShop As String) As String

        strSQL = "  EXEC  SAL_RPT_Lists   '" & vYearMonth & "' ,'" & vHoze & "' ,'" & vNezam & "' ,'" & vInsType & "', '" & vWorkShop & "'"
        Return strSQL
    End Function
    Public Function DS_Bime(ByVal vYearMonth As String, _
                         ByVal vHoze As String, ByVal vNezam As String, _
                         ByVal vInsType As String, ByVal vWorkShop As String) As String

        strSQL = "  EXEC  Sal_Rpt_Bime   '" & vYearMonth & "'  ,'" & vHoze & "' ,'" & vNezam & "' ,'" & vInsType & "', '" & vWorkShop & "'"
        Return strSQL
    End Function

    ''' <summary>
    ''' DS_InfoHokm and DS_MazayaHokm take the same execution-date and employee pair and differ only
    ''' in the procedure they call.
    ''' </summary>
    Public Function DS_InfoHokm(ByVal vExecuteDate As String, vEMP As String) As String
        strSQL = "  EXEC  Sal_Rpt_InfoHokm   '" & vExecuteDate & "' , '" & vEMP & "'"
        Return strSQL
    End Function
    Public Function DS_MazayaHokm(ByVal vExecuteDate As String, vEMP As String) As String
        strSQL = "  EXEC  Sal_Rpt_MazayaHokm   '" & vExecuteDate & "' , '" & vEMP & "'"
        Return strSQL
    End Function
    ''' <summary>
    ''' Passes only the employee value to the _All procedure, with no execution date.
    ''' </summary>
    Public Function DS_MazayaHokm_All(vEMP As String) As String
        strSQL = "  EXEC  Sal_Rpt_MazayaHokm_All '" & vEMP & "'"
        Return strSQL
    End Function
End Class
