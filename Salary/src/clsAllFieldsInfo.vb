Public Class clsAllFieldsInfo
    Inherits RALVELIN.BaseClass.AllFieldsInfo

    Public Shadows Row As New clsRow
    Public Class clsRow
        Inherits RALVELIN.BaseClass.AllFieldsInfo.clsRow

    End Class

    Public ReadOnly Property MaxID As Long
        Get
            Return Row.MAXID
        End Get
    End Property

    ''' <summary>
    ''' فیلدهای قابل استفاده در فرمول: اقلام تنظیمات اولیه یا فیلدهای تعریف شده و فیلدهای پرسنلی (Mdls_Update.LSQl)
    ''' </summary>
    Public Function SelFields(ByVal IsConfg As Boolean, ByVal IS_Reward As Boolean) As DataTable

        If IsConfg Then Return E_Data.ExecuteDataTable("select ItemName Field_Frs_Name, ItemVALUE Field_Eng_Name from Salary_Confg order by CODE ")
        Return E_Data.ExecuteDataTable(LSQl)

    End Function

    ''' <summary>
    ''' نظام های استخدامی با وضعیت پرداخت، بیمه و مالیات فیلد (ID=-1 همه خالی)
    ''' </summary>
    Public Function GetInclude(ByVal vID As Long, ByVal vCondition As String) As DataTable

        Return E_Data.ExecuteDataTable("select B.ID, B.CODE Code, B.CODE NezamCode, B.TITLE NezamName " & vbNewLine & _
                 ", case when (ISNULL(AF.Employee_Nezam,0) & B.CODE) = 0 then 0 else 1 end Employee_Nezam " & vbNewLine & _
                 ", case when (ISNULL(AF.Include_Insurance,0) & B.CODE) = 0 then 0 else 1 end Include_Insurance " & vbNewLine & _
                 ", case when (ISNULL(AF.Include_Tax,0) & B.CODE) = 0 then 0 else 1 end Include_Tax " & vbNewLine & _
                 "from BaseInfo B left join All_Fields_Info AF on AF.ID=" & vID & vbNewLine & _
                 "where B.DOMI_ID=14 " & IIf(vCondition.Trim = "", "", " AND " & vCondition) & " order by B.CODE ")

    End Function

    ''' <summary>
    ''' آیا فیلد در فرمول فیلد دیگری آمده است؟ نام فیلدهای به کار برنده در vFields برمی گردد
    ''' </summary>
    Public Function ControlFormulaFields(ByVal vFieldEngName As String, ByRef vFields As String) As Boolean

        Dim dt As DataTable = Row.Select(" FormulaText like '%" & Replace(vFieldEngName, "'", "''") & "%'", " Field_Frs_Name ")
        vFields = RALVELIN.BaseClass.Z_Public_Mdl.GetStringFromTableRows(dt, "Field_Frs_Name")
        Return dt.Rows.Count > 0

    End Function

End Class
