Imports RALVELIN.Data
Imports RALVELIN.BaseClass
''' <summary>
''' Works with Salary_Header, the per-month salary header rows keyed by YearMonth, compute type and
''' status. It finds which month is current or last finalized, finalizes a month and runs the salary
''' computation inside E_Data transactions, and lists the people to compute for a month. Several
''' methods only return EXEC text for the caller to run. Most methods write to the shared strSQL
''' field before executing it, so the field holds only the last statement.
''' </summary>
Public Class clsSalaryHeader
    Inherits RALVELIN.BaseClass.SalaryHeader

    Dim strSQL As String
    Public Row As New clsRow

    ''' <summary>
    ''' ISNULL inside MAX turns null months into '', which ranks lowest. If no header has compute
    ''' type 23 and status 26 or 27, the aggregate yields NULL.
    ''' </summary>
    Public Function getLastYearMonth() As String
        strSQL = "select MAX(ISNULL(YearMonth,'')) from Salary_Header " & vbCrLf _
            & "where  Compute_Type=" & 23 & vbCrLf _
            & " AND Status in(" & 26 & "," & 27 & ")"
        Return E_Data.ExecuteScalar(Nothing, strSQL)
    End Function
    ''' <summary>
    ''' Runs SP_InsConstantForNewMonth with the month, the current user's code and the computer name
    ''' inside transaction "BT". Any failure is rolled back and rethrown, so the function returns
    ''' True only after a commit.
    ''' </summary>
    Public Function Dodefinite(CurYearMonth As String) As Boolean
        strSQL = " Exec SP_InsConstantForNewMonth  '" & CurYearMonth & "'," & z_User.Code_User & ",'" & MdlsPoblic.ComputerName & "'"
        Try
            E_Data.Begin_Transaction("BT")
            E_Data.ExecuteNonquery(Nothing, strSQL)
            E_Data.Commit_Transaction("BT")
            Return True
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns the header ID for one month and compute type. ISNULL only covers a row whose ID is
    ''' null.
    ''' </summary>
    Public Function GetSalaryH_ID(vYearMonth As String, TypeSalaryCompute As RALVELIN.BaseClass.Common.TypeSalaryCompute) As Int64
        strSQL = " select ISNULL(ID,0) from salary_Header  WHERE YearMOnth='" & vYearMonth & "' AND Compute_Type=" & TypeSalaryCompute
        Return E_Data.ExecuteScalar(Nothing, strSQL)
    End Function
    ''' <summary>
    ''' Only builds and returns the EXEC text for SP_SelBijackInfo with the employee and month.
    ''' </summary>
    Public Function SelBijackInfo(vEMP As String, vYearMonth As String, ComputeType As Common.TypeSalaryCompute) As String

        strSQL = " EXEC SP_SelBijackInfo '" & vEMP & "' , '" & vYearMonth & "' "

        Return strSQL
    End Function

    ''' <summary>
    ''' Any error from the DROP, such as a missing table, is caught here and is not raised to the
    ''' caller.
    ''' </summary>
    Public Function DropTempTable(TempName As String) As Boolean
        Try
            E_Data.ExecuteNonquery(Nothing, "drop table  " & TempName)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns True in two cases. One is when Salary_Header holds exactly one row in total. The
    ''' other is when the compute-type-23 header of the month that dbo.PriorMonth returns has status
    ''' 27.
    ''' </summary>
    Public Function CtrlDefinitivePriorMonth(vYearMonth As String) As Boolean
        strSQL = " select status from Salary_Header " & vbCrLf _
            & " where YearMonth= dbo.PriorMonth('" & vYearMonth & "') AND Compute_Type=23 "
        ' Or does not short-circuit in VB, so both scalar queries always run.
        If E_Data.ExecuteScalar(Nothing, " select count(*) from Salary_Header ") = 1 _
            Or E_Data.ExecuteScalar(Nothing, strSQL) = 27 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Like SelBijackInfo, this only returns EXEC text for the caller to run.
    ''' </summary>
    Public Function SelBijackSalary(vEMP As String, vYearMonth As String) As String

        strSQL = "    EXEC  SP_SelBijackSalary '" & vEMP & "' , '" & vYearMonth & "' "
        Return strSQL
    End Function
    ''' <summary>
    ''' Lists people whose Bedehi_Manfi is below zero for the month. ISNULL makes a null value count
    ''' as 0, so those rows are excluded.
    ''' </summary>
    Public Function BedehiManfi(vYearMonth As String) As DataTable
        strSQL = " select PEo.EMP, PEo.Name, PEo.Family, SD.MandeManfi, SD.EarningPay from Salary_Header SH inner join Salary_Details SD ON SH.ID= SD.SH_ID  " & vbCrLf _
     & "  inner join people PEO ON SD.PEO_ID= PEO.ID  " & vbCrLf _
     & " WHERE SH.YearMonth='" & vYearMonth & "'" & vbCrLf _
     & "   AND ComputeType=23 " & vbCrLf _
            & "   AND ISNULL(Bedehi_Manfi,0)<0 " & vbCrLf
        Return E_Data.ExecuteDataTable(strSQL)
    End Function

    ''' <summary>
    ''' IS_Old chooses the row source. False starts from PEOPLE, so uncomputed people appear too.
    ''' True starts from the month's Salary_Details, so only people already computed appear.
    ''' </summary>
    Public Function SelListperCompute(ByVal vYearMonth As String, SQL_Filter As String, IS_Old As Boolean) As DataTable
        MDL_Tmp_Type_Hokm()

        ' The header ID is looked up for compute type 23 and used in both queries.
        Dim H_ID As Int64 = GetSalaryH_ID(vYearMonth, CType(23, Common.TypeSalaryCompute))
        If Not IS_Old Then
            ' Salary_Details is left-joined on the header ID, so its columns are NULL for people
            ' not yet computed. Get_Value_Hokm is called with the month plus "/31". SQL_Filter is
            ' appended directly after the PersActive test, so it must begin with " AND".
            strSQL = "select DISTINCT PEO.ID as PEO_ID,  PEO.EMP,PEO.NAME ,peo.FAMILY   " & vbCrLf _
                    & ", SumEarning, EarningPay, SumReduce, SumLoan,B.TITLE as Hokm_Title,WorkDayIns " & vbCrLf _
                    & " from PEOPLE PEO left join  Salary_Details   SD ON PEO.EMP= SD.EMP  AND SD.SH_ID=" & H_ID & vbCrLf _
                    & " LEFT join Salary_Header SH ON SD.SH_ID= SH.ID AND SH.YearMonth ='" & vYearMonth & "' " & vbCrLf _
                    & " LEFT Join Salary_TimeCard TM On TM.EMP = PEO.EMP AND TM.YearMonth ='" & vYearMonth & "' " & vbCrLf _
                    & " inner Join Post PST On PST.PEO_ID = PEO.ID " & vbCrLf _
                    & " inner join BaseInfo B On Peo.Type_Hokm = B.ID " & vbCrLf _
                    & " Where " _
                    & " PEO.ID in(Select DISTINCT MAX_ID From PEOPLE) AND " & vbCrLf _
                    & " dbo.Get_Value_Hokm(PEO.EMP,'" & vYearMonth & "/31') = 0 " & vbCrLf _
                    & " AND ISNULL(PEO.PersActive,0)=" & Pers_Active & SQL_Filter & vbCrLf _
                    & " order By PEo.EMP "
        Else
            ' SQL_Filter follows the SH_ID test here too, so it needs the same leading " AND".
            strSQL = "Select DISTINCT SD.PEO_ID as PEO_ID, SD.EMP,PEO.NAME ,PEO.FAMILY , SumEarning, EarningPay, SumReduce, SumLoan,WorkDayIns,B.TITLE as Hokm_Title " & vbCrLf _
                     & " from Salary_Details SD  " & vbCrLf _
                    & " inner Join People PEO ON PEO.ID = SD.PEO_ID " & vbCrLf _
                    & " LEFT Join Salary_TimeCard TM On TM.EMP = PEO.EMP AND TM.YearMonth ='" & vYearMonth & "' " & vbCrLf _
                    & " inner Join Post PST On PST.PEO_ID = SD.PEO_ID " & vbCrLf _
                    & " inner join BaseInfo B On Peo.Type_Hokm = B.ID " & vbCrLf _
                    & " Where SD.SH_ID= " & H_ID & SQL_Filter & vbCrLf _
                     & " order By SD.EMP "
        End If


        Return E_Data.ExecuteDataTable(strSQL)

    End Function

    Public Function SalaryCompute(ID_User As Int64, vYearMonth As String, strEMP As String) As Boolean
        Dim WorkDay As Int64 = Split(strEMP, ",").Length / 2
        If WorkDay < 30 Then WorkDay = 30




        ' The employee list is passed as one quoted string together with the month and compute
        ' type 23.
        strSQL = "EXEC SP_ComputeSalary '" & strEMP & "' , '" & vYearMonth & "' ," & 23
        ' The work runs in transaction "BT"; a failure is rolled back and rethrown, so the method
        ' returns True only after a commit.
        Try
            E_Data.Begin_Transaction("BT")
            E_Data.ExecuteNonquery(Nothing, strSQL)
            E_Data.Commit_Transaction("BT")
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            Throw ex
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Picks the month to work on in order. An open header (compute type 23, status 26) comes
    ''' first. Next is the month after the latest status-27 header. Last is the Salary_Confg CODE 5
    ''' value, and "-1" is returned when none of these is found.
    ''' </summary>
    Public Function SalaryCurrentMonth() As String
        Dim dt As New DataTable

        ' The rows are ordered by YearMonth, so when several headers are open the earliest one
        ' wins.
        dt = New clsSalaryHeader.clsRow().Select("  Compute_Type=" & 23 _
                                                 & " AND STATUS=" & 26, " YearMonth ", " YearMonth ")
        If dt.Rows.Count > 0 Then Return dt.Rows(0).Item("YearMonth")

        ' This filter has no Compute_Type test, so status-27 headers of every compute type count.
        dt = New clsSalaryHeader.clsRow().Select(" STATUS=" & 27 _
                                               , " MAX(YearMonth) as YearMonth ", "")
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then

            ' An empty maximum falls back to "1391/01". Day "/29" is appended and AddNMonth adds
            ' one month, so a maximum of "yyyy/mm" is passed as "yyyy/mm/29" with 1.
            Dim vCurYearMonth As String = New Common().AddNMonth( _
                                            IIf(dt.Rows(0).Item("YearMonth").ToString = "" _
                                                , "1391/01" _
                                                , dt.Rows(0).Item("YearMonth").ToString) & "/29", 1)
            ' Only the first seven characters, the year and month part, are kept.
            Return vCurYearMonth.Substring(0, 7)

        Else
            Dim clsConfg As New clsSalaryConfg

            dt = clsConfg.Row.Select(" CODE=5 ", " * ", "")
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Return dt.Rows(0).Item("ItemValue")
            Else : Return "-1"
            End If
        End If
    End Function
    ''' <summary>
    ''' Sorting YearMonth in descending order puts the latest status-27 month of compute type 23
    ''' first. The method returns "" when there is none.
    ''' </summary>
    Public Function SalaryMonthLastDefinite() As String
        Dim dt As New DataTable
        dt = New clsSalaryHeader.clsRow().Select("  Compute_Type=" & 23 _
                                               & " AND STATUS=" & 27, " YearMonth ", " YearMonth DESC ")
        If dt.Rows.Count > 0 Then Return dt.Rows(0).Item("YearMonth")
        Return ""
    End Function
    Public Class clsRow
        Inherits RALVELIN.BaseClass.SalaryHeader.clsRow

    End Class
End Class
