Imports RALVELIN.BaseClass
Imports RALVELIN.Data
Imports System.Data
''' <summary>
''' Reads and writes the monthly Salary_TimeCard work-day rows. For a person who started mid-month,
''' insured days (WorkDayIns) are reduced by the days before the start. An optional formula stored
''' under Salary_Confg CODE 6 can adjust insured days. ControlWorkDayIns reports whether that
''' formula row exists, and ComputeWorkDayIns evaluates it for one employee.
''' </summary>
Public Class clsSalaryTimecard
    Inherits RALVELIN.BaseClass.SalaryTimecard
    Dim strSQL As String
    Public Row As New clsRow
    Public Function SelTimCard(ByVal YearMonth As String, SQL_Filter As String) As DataTable
        MDL_Tmp_Type_Hokm()
        ' The time card is left-joined, so active people without a card for the month still appear
        ' with null ST columns. New_Work is the start day minus 1 when StartWork falls in this
        ' month and 0 otherwise, so a start on day 10 gives 9.
        strSQL = "Select distinct PEO.EMP,PEO.NAME ,peo.FAMILY  " & vbCrLf _
            & " ,ST.* " & vbCrLf _
            & " ,B.TITLE as Noe_Hokm,PEO.EXECUTE_DATE,PEO.StartWork,case when left(PEO.StartWork,7) = '" & YearMonth & "' then cast(RIGHT(PEO.StartWork,2) as tinyint)-1 else 0 end as New_Work " & vbCrLf _
            & " from vwPEO_PST_Last PEO inner Join BaseInfo B On PEO.Type_Hokm = B.ID left join  Salary_TimeCard  ST ON PEO.EMP= ST.EMP AND ST.YearMonth ='" & YearMonth & "' " & vbCrLf _
            & " where ISNULL(PEO.PersActive,0)= " & Pers_Active & vbCrLf _
            & " " & SQL_Filter

        Return E_Data.ExecuteDataTable(strSQL)
    End Function

    ''' <summary>
    ''' Works in two steps with no transaction around them. It first inserts cards for matching
    ''' people who have none for the month, then overwrites WorkDay and WorkDayIns on all matching
    ''' cards. Any exception returns False, and rows inserted before the failure stay in place.
    ''' </summary>
    Public Function Set_TimCard(ByVal YearMonth As String, SQL_Filter As String, WorkDay As Int64) As Boolean
        Try
            ' ST.id is null keeps only people without a card for the month. WorkDayIns is WorkDay
            ' minus New_Work, so 30 days with a start on day 10 gives 21.
            strSQL = "insert into Salary_TimeCard (emp,YearMonth,WorkDay,WorkDayIns) " & vbCrLf _
                & " Select PEO.EMP,'" & YearMonth & "'," & WorkDay & "," & WorkDay & " -case when left(pst.StartWork,7) = '" & YearMonth & "' then cast(RIGHT(pst.StartWork,2) as tinyint)-1 else 0 end as New_Work  " & vbCrLf _
                & " from PEOPLE PEO Left join  Salary_TimeCard  ST ON PEO.EMP= ST.EMP AND ST.YearMonth ='" & YearMonth & "' " & vbCrLf _
                & " Inner Join vwPEO_PST PST On PST.ID = PEO.ID    " & vbCrLf _
                & " Where PEO.Status_TYPE=1  " & vbCrLf _
                & " AND ISNULL(PEO.PersActive,0)= " & Pers_Active & vbCrLf _
                & " AND ST.id is null " & SQL_Filter

            E_Data.ExecuteNonquery(Nothing, strSQL)
            ' Reapplies the same values to existing cards, and to those just inserted, for
            ' everyone matching SQL_Filter.
            strSQL = " Update ST Set WorkDay = " & WorkDay & ",WorkDayIns = " & WorkDay & " -case when left(pst.StartWork,7) = '" & YearMonth & "' then cast(RIGHT(pst.StartWork,2) as tinyint)-1 else 0 end" & vbCrLf _
                & " from PEOPLE PEO Left join  Salary_TimeCard  ST ON PEO.EMP= ST.EMP AND ST.YearMonth ='" & YearMonth & "' " & vbCrLf _
                & " Inner Join vwPEO_PST PST On PST.ID = PEO.ID    " & vbCrLf _
                & " Where PEO.Status_TYPE=1  " & vbCrLf _
                & " AND ISNULL(PEO.PersActive,0)= " & Pers_Active & vbCrLf _
                & " " & SQL_Filter
            E_Data.ExecuteNonquery(Nothing, strSQL)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns True when at least one Salary_Confg row has CODE 6, the row ComputeWorkDayIns reads
    ''' its formula from.
    ''' </summary>
    Public Function ControlWorkDayIns(vEMP As String, vYearMonth As String) As Boolean
        strSQL = " select Count(*) from Salary_Confg  " & vbCrLf _
            & " where CODE=6 "
        If E_Data.ExecuteScalar(Nothing, strSQL) > 0 Then Return True Else Return False
    End Function
    Public Function ComputeWorkDayIns(vEMP As String, vWorkDay As Int32, vWorkDayIns As Int32, vYearMonth As String) As Int32
        ' WorkDayIns is replaced before WorkDay so that the shorter name cannot corrupt the longer
        ' one; "WorkDayIns-2" with 28 becomes "28-2". A blank formula returns vWorkDay. Otherwise
        ' the formula is evaluated on the month's card when the employee's MAX(InsuranceType) is
        ' above 0. A negative value gives 0, and 0 gives NULL because the CASE has no ELSE.
        strSQL = "declare @Formula varchar(8000) " & vbCrLf _
       & "	,@SQL varchar(MAX) " & vbCrLf _
       & " select  @Formula= REPLACE(REPLACE(ItemVALUE , 'WorkDayIns','" & vWorkDayIns & "')" _
       & "  , 'WorkDay','" & vWorkDay & "')  from Salary_Confg  " & vbCrLf _
       & " where CODE=6 " & vbCrLf _
       & "  Print @Formula " & vbCrLf _
                 & " if ltrim(rtrim(@Formula))='' select " & vWorkDay & " as WorkDayIns " & vbCrLf _
    & " else " _
       & "begin set @SQL= 'select Case when (select  MAX(InsuranceType) from people  " _
       & "  where EMP = " & vEMP & ")>0 then" & vbCrLf _
       & "(select  '+@Formula+'   as  WorkDayIns" & vbCrLf _
       & "		from Salary_TimeCard ST  " & vbCrLf _
       & "		where YearMonth=''" & vYearMonth & "''   " & vbCrLf _
       & "		AND EMP =" & vEMP & vbCrLf _
       & " AND " & vbCrLf _
       & "		(select  MAX(InsuranceType) from people " & vbCrLf _
       & " where EMP =" & vEMP & "  ) >0 )  " & vbCrLf _
                & "when (select  MAX(InsuranceType) from people " _
                    & "   where EMP =" & vEMP & "   )<0 then 0" & vbCrLf _
                     & "end as 	WorkDayIns '" & vbCrLf _
                     & " print @SQL " & vbCrLf _
       & "--begin tran" _
       & "--rollback " & vbCrLf _
       & "exec(@SQL)  " & vbCrLf _
       & " END --ELSE "
        Dim dt As DataTable = E_Data.ExecuteDataTable(strSQL)
        ' A NULL or non-positive result from the query becomes 0 here, so callers receive a
        ' positive count or 0.
        If dt IsNot Nothing And
            Common.NVL(dt.Rows(0).Item("WorkDayIns"), 0) > 0 Then
            Return Common.NVL(dt.Rows(0).Item("WorkDayIns"), 0)
        Else : Return 0
        End If

    End Function
    Public Class clsRow
        Inherits RALVELIN.BaseClass.SalaryTimecard.clsRow

    End Class

End Class
