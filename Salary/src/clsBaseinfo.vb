''' <summary>
''' Base-info lookups: GetDomBaseInfo returns the chosen columns of one domain's rows, ordered by
''' CODE, and a blank column list selects every column.
''' </summary>
Public Class clsBaseinfo
    Inherits RALVELIN.BaseClass.Baseinfo

    Public Shadows Row As New clsRow
    Public Class clsRow
        Inherits RALVELIN.BaseClass.Baseinfo.clsRow

    End Class

    Public Function GetDomBaseInfo(ByVal vDOMI_ID As Long, ByVal vCoulmns As String) As DataTable

        If vCoulmns.Trim = "" Then
            vCoulmns = " *"
        End If

        Return Row.Select(" DOMI_ID=" & vDOMI_ID, vCoulmns, " CODE ")

    End Function

End Class
