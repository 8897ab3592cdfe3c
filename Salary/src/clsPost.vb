''' <summary>
''' Extends the base Post class and exposes a new clsRow instance through Row.
''' </summary>
Public Class clsPost
Inherits RALVELIN.BaseClass.Post
    Public Row As New clsRow
    Public Class clsRow
        Inherits RALVELIN.BaseClass.Post.clsRow

    End Class
End Class
