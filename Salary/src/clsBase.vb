Imports System.Data.SqlClient
Public Class clsBase


    Public Sub New()
        ' Runs on every instance, including the one each clsDML creates.
        Mdl_Dir_LoadDir()
    End Sub

    Public Function ExecuteDataRow(ByVal SqlString As String, Optional ByVal ConnectionIndex As Integer = -1) As DataRow
        Dim tas As DataTable = ExecuteDataTable(SqlString, ConnectionIndex)
        ' Returns Nothing when the query yields no rows, so callers must check before use.
        If tas.Rows.Count > 0 Then
            Return tas.Rows(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' کلاس راهگشا برای عملیات های پرتکرار
    ''' </summary>
    ''' <param name="SqlString">دستور خود را تایپ کنید</param>
    ''' <param name="ConnectionIndex">آدرس دیتابیس را وارد کنید</param>
    ''' <returns>خروجی تابع یک جدول میباشد</returns>
    Public Function ExecuteDataTable(ByVal SqlString As String, Optional ByVal ConnectionIndex As Integer = -1) As DataTable

        Dim Adp As New SqlDataAdapter
        Dim dt As New DataTable
        Dim cmdDel As New SqlCommand
        Dim FinalString As String
        ' Reads take no shared locks and may return uncommitted rows. The letter replacement
        ' applies to the whole statement, including string literals.
        FinalString = " SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED; " & vbNewLine & SqlString.Replace("ک"c, "ك"c).Replace("ى"c, "ي"c)
        ' ساختن دستور اجرایی اس کیو ال
        cmdDel.CommandText = FinalString
        ' In seconds, about 2.8 hours.
        cmdDel.CommandTimeout = 9999
        ' بر اساس کدام ارتباط اجرا شود
        cmdDel.Connection = E_Data.Con
        Adp.SelectCommand = cmdDel
        Adp.Fill(dt)
        Try
            Return dt
        Catch ex As SqlException
            Throw ex
        End Try

    End Function

End Class
