Public Class clsBasevalue
    Inherits RALVELIN.BaseClass.Basevalue

    Public Shadows Row As New clsRow
    Dim strSQL As String
    Public Class clsRow
        Inherits RALVELIN.BaseClass.Basevalue.clsRow

    End Class

    ''' <summary>
    ''' اقلام اطلاعات پایه همراه با مقدار و تاریخ آنها
    ''' </summary>
    Public Function selBaseValue(ByVal vCondition As String, ByVal vCoulmns As String) As DataTable

        Return E_Data.ExecuteDataTable("select " & vCoulmns & " from vwBaseValues where " & vCondition & " order by CODE ")

    End Function

    ''' <summary>
    ''' فیلدهای یک ماهیت با ثوابت حکمی نظام استخدامی؛ فیلد بدون ثابت با ID خالی می آید
    ''' </summary>
    Public Function selConstantHokm(ByVal vCondition As String, ByVal vNezamCode As Long, ByVal vNature As RALVELIN.BaseClass.Common.NatureFields, ByVal vWhere As String) As DataTable

        strSQL = "select BV.ID, BV.BV_ID, AF.ID AF_ID, AF.Code CODE, AF.Field_Frs_Name TITLE, BV.Value, BV.From_Date, BV.To_Date " & vbNewLine & _
                 "from All_Fields_Info AF left join vwBaseValues BV on BV.CODE = AF.ID " & vCondition & vbNewLine & _
                 " AND BV.BI_ID in(select ID from BaseInfo where DOMI_ID=14 AND CODE=" & vNezamCode & ")" & vbNewLine & _
                 "WHERE AF.SystemType=" & CLng(vNature) & " AND " & vWhere & " order by AF.Code "

        Return E_Data.ExecuteDataTable(strSQL)

    End Function

End Class
