Imports System.Data.SqlClient
Imports mCoreLibNameSpace
Imports SMS_DLL

''' <summary>
''' Sends SMS through the internet panel when SMS_I_Setting.IS_I_Def says everything goes that
''' way (panel SMS_I_Setting.Code_IPn), otherwise through the GSM modem of SMS_Setting.
''' </summary>
Module Mdls_SMS

    ''' <summary>
    ''' Needs the User_SMS right. Returns True once the message is handed to the modem or panel.
    ''' </summary>
    Public Function Mdl_SMS_Send(ByVal Meform As Form, ByVal Mobile As String, ByVal Matn As String) As Boolean
        On Error GoTo L0
        If Not Mdl_User_SMS(True) Then Exit Function
        Dim DtSet As New DataTable, Dt As New DataTable
        If Not Mdl_DB_Open_Data(Meform, DtSet, "Select IS_I_Def,Code_IPn From SMS_I_Setting") Then Exit Function
        If DtSet.Rows.Count > 0 AndAlso MDL_Null_Load(DtSet.Rows(0)("IS_I_Def")) = True Then
            Dim Cmd As New SqlCommand("Select User_IPn,Gid_IPN From SMS_I_Panel Where Code_IPn = @Code_IPn", E_Data.Con)
            Cmd.Parameters.AddWithValue("@Code_IPn", Val(MDL_Null_Load(DtSet.Rows(0)("Code_IPn"))))
            Dim Da As New SqlDataAdapter(Cmd)
            Da.Fill(Dt)
            If Dt.Rows.Count = 0 Then
                E_Error.MDL_MsgBox("پنل اينترنتي پيش فرض تعريف نشده است")
                Exit Function
            End If
            ' The password is kept as frm_SMS_Panel encrypts it.
            Dim Panel As New WebPanel(Dt.Rows(0)("User_IPn").ToString, Mdl_DecryptStr(Dt.Rows(0)("Gid_IPN").ToString, "ENCRYPTION_KEY_PLACEHOLDER"))
            Mdl_SMS_Send = Panel.Send(Mobile, Matn)
        Else
            If Not Mdl_DB_Open_Data(Meform, Dt, "Select CM_Port,Parameter,PINCode From SMS_Setting") Then Exit Function
            If Dt.Rows.Count = 0 Then
                E_Error.MDL_MsgBox("تنظیمات مودم ثبت نشده است")
                Exit Function
            End If
            Dim Modem As New GsmModem("COM" & Val(MDL_Null_Load(Dt.Rows(0)("CM_Port"))), Val(MDL_Null_Load(Dt.Rows(0)("Parameter"))), Dt.Rows(0)("PINCode").ToString)
            Mdl_SMS_Send = Modem.Send(Mobile, Matn)
        End If
        If Mdl_SMS_Send Then
            E_Error.MDL_MsgBox("پيامك ارسال شد")
        Else
            E_Error.MDL_MsgBox("ارسال پيامك انجام نشد")
        End If
        Exit Function
L0:
        E_Error.Error_Box(Err, Meform, "Mdl_SMS_Send", True, "")
        Return False
    End Function

    ''' <summary>
    ''' Opens the one-message form for a listed record (its code goes to TableCode) with the mobile
    ''' number filled in.
    ''' </summary>
    Public Sub Mdl_SMS_One_Send(ByVal Meform As Form, ByVal ID As Double, ByVal Mobile As Object)
        Dim F As New frm_SMS_One
        F.nMobile = MDL_Null_Load(Mobile)
        MDL_Form_Load(Meform, F, ID, Nothing, False)
        F.Dispose()
    End Sub
End Module
