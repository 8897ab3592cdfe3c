' Stands in for the internet SMS panel library (namespace SMS_DLL): nothing goes to the outside
' service; each message sent is written to the same outbox as the modem stand-in (SmsModem.vb).
Namespace SMS_DLL

    Public Class WebPanel
        Public ReadOnly UserName As String, Password As String

        Public Sub New(ByVal UserName As String, ByVal Password As String)
            Me.UserName = UserName : Me.Password = Password
        End Sub

        Public Function Send(ByVal Number As String, ByVal Text As String) As Boolean
            Return mCoreLibNameSpace.SmsOutbox.Add("Panel " & UserName, Number, Text)
        End Function
    End Class
End Namespace
