Namespace [Public]
    ''' <summary>Shared helpers of the forms: the "please wait" panel and the keyboard language.</summary>
    Public Class Poblic
        Private ReadOnly Panel_Back_Color As Color

        Public Sub New(ByVal Panel_Back_Color As Color, ByVal cmd_BackColor As Color)
            Me.Panel_Back_Color = Panel_Back_Color
        End Sub

        ''' <summary>Shows a panel with the text in the middle of the form, on top, until Mdl_Wait_Remove.</summary>
        Public Sub Mdl_Wait(ByVal Meform As Form, Optional ByVal lblText As String = "لطفا چند لحظه صبر كنيد...")
            Dim Pnl_Wait As New Panel With {.Name = "Pnl_Wait", .Width = 200, .Height = 100, .BackColor = Panel_Back_Color, .BorderStyle = BorderStyle.FixedSingle}
            Pnl_Wait.Controls.Add(New Label With {.Text = lblText, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .RightToLeft = RightToLeft.Yes})
            Meform.Controls.Add(Pnl_Wait)
            Pnl_Wait.Left = (Meform.ClientSize.Width - Pnl_Wait.Width) \ 2
            Pnl_Wait.Top = (Meform.ClientSize.Height - Pnl_Wait.Height) \ 2
            Pnl_Wait.BringToFront()
            Meform.Refresh()
        End Sub

        Public Sub Mdl_Wait_Remove(ByVal Meform As Form)
            Dim Pnl_Wait As Control = Meform.Controls("Pnl_Wait")
            If Pnl_Wait IsNot Nothing Then Pnl_Wait.Dispose()
        End Sub

        ''' <summary>Switches the keyboard to the installed language of that locale (1033 English, 1065 Persian), if there is one.</summary>
        Public Sub Mdl_Chang_Lang(ByVal LCID As Integer)
            For Each Lang As InputLanguage In InputLanguage.InstalledInputLanguages
                If Lang.Culture.LCID = LCID Then InputLanguage.CurrentInputLanguage = Lang : Exit Sub
            Next
        End Sub
    End Class
End Namespace
