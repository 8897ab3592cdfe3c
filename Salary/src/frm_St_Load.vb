''' <summary>
''' On load, calls subMain.Main only when MeDate equals Nothing, then closes the form either way.
''' </summary>
Public Class frm_ST_Load

    Private Sub frmLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MeDate = Nothing Then

            subMain.Main()
            Me.Close()
        Else
            Me.Close()
        End If

    End Sub
End Class
