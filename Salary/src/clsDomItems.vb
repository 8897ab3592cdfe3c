''' <summary>
''' Reads DOM_ITEMS rows for one DOM_ID, returning only the requested columns, or every column when
''' none are given.
''' </summary>
Public Class clsDomItems
    Inherits RALVELIN.BaseClass.DomItems

    Public Row As New clsRow
    Dim strSQL As String
    Public Class clsRow
        Inherits RALVELIN.BaseClass.DomItems.clsRow

        Public Sub New()

        End Sub

    End Class

    Public Function GetDomains(ByVal vDOM_ID As Long, ByVal vCoulmns As String) As DataTable

        ' A blank or whitespace-only column list falls back to all columns.
        If vCoulmns.Trim = "" Then
            vCoulmns = " *"
        End If

        strSQL = "select " & vCoulmns & " from DOM_ITEMS " & vbNewLine & _
                 "WHERE DOM_ID=" & vDOM_ID

        Return E_Data.ExecuteDataTable(strSQL)

    End Function

End Class
