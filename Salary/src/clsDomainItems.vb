''' <summary>
''' Typed wrapper over the DomainItems base class, exposing its row type.
''' </summary>
Public Class clsDomainItems
    Inherits RALVELIN.BaseClass.DomainItems

    Public Row As New clsRow

    Public Class clsRow
        Inherits RALVELIN.BaseClass.DomainItems.clsRow

        Public Sub New()

        End Sub

    End Class

End Class
