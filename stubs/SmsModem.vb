' Stands in for the GSM modem SMS library (namespace mCoreLibNameSpace): no serial port is opened;
' each message sent is written as one line (time, channel, number, text) to <app folder>\SMS\Outbox.txt.
Namespace mCoreLibNameSpace

    Public Class GsmModem
        Public ReadOnly Port As String, BaudRate As Integer, PinCode As String

        Public Sub New(ByVal Port As String, ByVal BaudRate As Integer, ByVal PinCode As String)
            Me.Port = Port : Me.BaudRate = BaudRate : Me.PinCode = PinCode
        End Sub

        Public Function Send(ByVal Number As String, ByVal Text As String) As Boolean
            Return SmsOutbox.Add("Modem " & Port, Number, Text)
        End Function
    End Class

    Friend Module SmsOutbox
        ''' <summary>
        ''' Appends one line to the outbox; an empty number sends nothing.
        ''' </summary>
        Function Add(ByVal Channel As String, ByVal Number As String, ByVal Text As String) As Boolean
            If Trim(Number) = "" Then Return False
            Dim Folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SMS")
            IO.Directory.CreateDirectory(Folder)
            IO.File.AppendAllText(IO.Path.Combine(Folder, "Outbox.txt"), Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & Channel & vbTab &
                                  Trim(Number) & vbTab & Replace(Replace(Text, vbCr, " "), vbLf, " ") & vbCrLf, System.Text.Encoding.UTF8)
            Return True
        End Function
    End Module
End Namespace
