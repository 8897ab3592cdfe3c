' Stands in for FastColoredTextBoxNS.FastColoredTextBox (a code editor with syntax colouring): a plain
' multi-line, left-to-right text box without colouring.
Namespace FastColoredTextBoxNS

    Public Enum Language : SQL : End Enum

    Public Class FastColoredTextBox
        Inherits TextBox
        Public AllowSeveralTextStyleDrawing As Boolean, AutoScrollMinSize As Size, DescriptionFile As String, Language As Language

        Public Sub New()
            Multiline = True
            AcceptsReturn = True
            AcceptsTab = True
            WordWrap = False
            ScrollBars = ScrollBars.Both
            RightToLeft = RightToLeft.No
        End Sub
    End Class

End Namespace
