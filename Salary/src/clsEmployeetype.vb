''' <summary>
''' Typed wrapper over the Employeetype base class, exposing its row type.
''' </summary>
Public Class clsEmployeetype
    Inherits RALVELIN.BaseClass.Employeetype

    Public Row As New clsRow

    Public Class clsRow
        Inherits RALVELIN.BaseClass.Employeetype.clsRow

        Public Sub New()

        End Sub

    End Class

End Class
