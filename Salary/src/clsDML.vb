''' <summary>
''' Builds a query for the DOM_ITEMS rows that match one DOM_ID and returns them through clsBase.
''' </summary>
Public Class clsDML
    Dim _clsBase As New clsBase
    ' متغیر برای اعمال کوئری
    Dim strSQL As String
    Public Function GetDomains(ByVal vDOM_ID As Long) As DataTable
        strSQL = " select * from DOM_ITEMS " & vbNewLine & "where DOM_ID=" & vDOM_ID
        GetDomains = _clsBase.ExecuteDataTable(strSQL)

    End Function

End Class
