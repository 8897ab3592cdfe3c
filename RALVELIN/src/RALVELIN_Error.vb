Namespace [Error]
    ''' <summary>Message boxes (right-to-left) and the error box that also writes the error log file.</summary>
    Public Class RALVELIN_Error
        ''' <summary>Kinds of message; the values are the MsgBoxStyle they show, so a plain MsgBoxStyle works too.</summary>
        Public Enum Noe_Msgbox
            Ok = 0 : Ok_Only = 0 : vbMsgboxOnly = 0 : No_Icon = 0
            Box_Critical = 16 : ERR = 16 : Msg_Error = 16
            YesNo = 36 : Yes_No = 36 : msgYesNo = 36 : MsgBox_Yes_No = 36 : Msg_Yes_No = 36 : Msg_YesNO = 36 : QUESTION = 36
            vbExclamation = 48 : MsgBox_Oh_Exclamation = 48 : Msgbox_Exclamation = 48 : cExclamation = 48 : Exclamation_Msgbox = 48 : Msg_TypeExclamation = 48 : Msg_Warning = 48
            vbinformation = 64 : vbO_Info = 64 : cInformation = 64 : Information_Msgbox = 64 : INFO = 64
        End Enum

        ''' <summary>Buttons: OK (the kind decides), Yes/No, or No as the default button.</summary>
        Public Enum Noe_Button
            vbOKOnly = 0 : cOk = 0 : OK_J = 0 : Btn_Ok = 0 : OK_Button = 0 : Button1 = 0 : [Default] = 0 : btnDefault = 0 : None = 0
            YesNo = 4
            Button_No = 256
        End Enum

        Private ReadOnly Log_File As String

        Public Sub New(ByVal E_Public As [Public].Poblic, ByVal Log_File As String)
            Me.Log_File = Log_File
        End Sub

        Public Function MDL_MsgBox(ByVal Matn As String, Optional ByVal Noe As Noe_Msgbox = Noe_Msgbox.Ok, Optional ByVal Titr As String = "" _
                                   , Optional ByVal Button As Noe_Button = Noe_Button.vbOKOnly) As MsgBoxResult
            ' Buttons that neither enum names (Abort/Retry/Ignore ...) show a plain message; an OK-only message answers Yes.
            Dim Style = CType(CInt(Noe) Or CInt(Button), MsgBoxStyle)
            If (Style And 7) <> MsgBoxStyle.YesNo Then Style = Style And Not 7
            Dim Answer = MsgBox(Matn, Style Or MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight, IIf(Titr = "", Nothing, Titr))
            Return If(Answer = MsgBoxResult.Ok, MsgBoxResult.Yes, Answer)
        End Function

        Public Sub Error_Box(ByVal xErr As ErrObject, ByVal Meform As Form, ByVal Name As String, Optional ByVal is_Msg As Boolean = True, Optional ByVal s As String = "")
            Box(Meform, Name & " " & s, xErr.Number & ": " & xErr.Description, is_Msg)
        End Sub

        Public Sub Error_Box(ByVal ex As Exception, Optional ByVal Meform As Form = Nothing, Optional ByVal is_Msg As Boolean = True _
                             , Optional ByVal s As String = "", Optional ByVal x As Object = Nothing)
            Box(Meform, s, ex.Message, is_Msg)
        End Sub

        ''' <summary>Appends "date, form, where, message" to the log file and shows the message when asked.</summary>
        Private Sub Box(ByVal Meform As Form, ByVal Where As String, ByVal Matn As String, ByVal is_Msg As Boolean)
            Try
                Directory.CreateDirectory(Path.GetDirectoryName(Log_File))
                File.AppendAllText(Log_File, Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & If(Meform Is Nothing, "", Meform.Name) & vbTab &
                                   (Where & vbTab & Matn).Replace(vbCr, "").Replace(vbLf, " ") & vbCrLf)
            Catch
            End Try
            If is_Msg Then MDL_MsgBox(Matn, Noe_Msgbox.ERR, "خطا")
        End Sub

        ''' <summary>Tells that the field is empty and puts the focus on its control.</summary>
        Public Sub EmptyError(ByVal Ctl As Control, ByVal Caption As String, ByVal s As String)
            MDL_MsgBox(Trim(Caption) & " نمی تواند خالی باشد", Noe_Msgbox.vbExclamation, s)
            Ctl.Focus()
        End Sub
    End Class
End Namespace
