' Extends the base item formula with its own nested row type, a shadowing Row instance and SQL
' text.
Imports System.Data.SqlClient
Imports RALVELIN.BaseClass


Public Class clsItemFormula
    Inherits RALVELIN.BaseClass.ItemFormula

    Public Shadows Row As New clsRow


    Public strSQL As String

    Public Class clsRow
        Inherits RALVELIN.BaseClass.ItemFormula.clsRow

    End Class

End Class
