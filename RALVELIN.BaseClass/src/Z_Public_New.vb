Option Strict Off

Imports RALVELIN.Data

Public Module Z_Public_Mdl

    Public E_Data As Databank


    Public Function GetStringFromTableRows(ByVal dtData As DataTable, ByVal FieldName As String) As String
        Dim strDataRet As String = ""
        Dim i As Integer

        For i = 0 To dtData.Rows.Count - 1
            strDataRet = strDataRet & (dtData.Rows(i).Item(FieldName) & ", ")
        Next

        If strDataRet <> "" Then
            ' Drops the trailing ", " left by the loop, so rows "A" and "B" give "A, B"; an empty
            ' table skips this and returns "".
            strDataRet = strDataRet.Substring(0, strDataRet.Length - 2)
        End If

        Return strDataRet
    End Function

End Module

Public Class Public_New

    Sub New(ByRef _E_Data As Databank)
        ' Writes to the module-wide E_Data, so each new instance replaces the Databank every
        ' caller of the module sees.
        E_Data = _E_Data
    End Sub

End Class
