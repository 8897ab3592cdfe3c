Imports System.Windows.Forms

''' <summary>Issue 16: the calendar (frm_K_G_Taghvim) steps one Persian month from any day.</summary>
<Collection("Database")>
Public Class CalendarTests
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub NextAndPreviousMonth_StepOnePersianMonth_FromTheLastDays()
        Assert.EndsWith(Mdl_Date_Mah(8, False) & " 1405", Stepped("1405/07/30", Function(f) f.cmdNext))
        Assert.EndsWith(Mdl_Date_Mah(1, False) & " 1405", Stepped("1405/02/31", Function(f) f.cmdPer))
    End Sub

    ''' <summary>The calendar opened on the day, after a click of the button; returns its title.</summary>
    Private Shared Function Stepped(day As String, button As Func(Of frm_K_G_Taghvim, Button)) As String
        Using f As New frm_K_G_Taghvim With {.TableName = day}
            f.Show()
            button(f).PerformClick()
            Return f.Text
        End Using
    End Function
End Class
