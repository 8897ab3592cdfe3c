Imports System.Windows.Forms
Imports RALVELIN.BaseClass
Imports RALVELIN.Data


''' <summary>
''' Reads and copies Salary_Constant rows for one salary header (SH_ID), joined to person data and
''' to All_Fields_Info. The two select methods keep only fields whose Calculation_TYPE is 23 and
''' whose SystemType is in a caller-supplied list, and they build their text in the class-level
''' strSQL field. Send_Next_Month copies a header's rows under another header ID. All SQL is built
''' by concatenating caller values and is run through E_Data.
''' </summary>
Public Class clsSalaryConstant
    Inherits RALVELIN.BaseClass.SalaryConstant
    Dim strSQL As String
    Public Row As New clsRow

    ''' <summary>
    ''' vTypeFields, vEMP and Hoze are placed verbatim inside IN(...), so each must already be a
    ''' comma-separated SQL list. SQL_Return decides whether the method runs the query or only hands
    ''' back its text.
    ''' </summary>
    Public Function SelListConstant(ByVal vTypeFields As String, vSH_ID As Int64, vAI_ID As Int64, vEMP As String, _
                           ByVal Hoze As String, ByRef SQL_Return As String) As DataTable
        Dim dt As DataTable
        strSQL = "Select  AI.Field_Eng_Name ,AI.Field_Frs_Name,AI.Code " & vbCrLf _
            & " ,PEO.NAME, PEO.FAMILY, AI.SysTemType ,SC.*  " & vbCrLf _
            & " from Salary_Constant SC  " & vbCrLf _
            & " inner join vwPEO_PST_Last PEO ON SC.EMP= PEO.EMP   " & vbCrLf _
            & " inner join All_Fields_Info AI On SC.AI_ID= AI.ID  " & vbCrLf _
            & " Where SH_ID=" & vSH_ID & vbCrLf _
            & "   AND AI.Calculation_TYPE =" & 23 & "  " _
                  & " AND AI.SystemType IN(" & vTypeFields & ")" & vbCrLf
        ' A blank employee list adds no employee filter, so every employee under the header is
        ' returned.
        If vEMP.Trim <> "" Then strSQL &= "   AND SC.EMP IN(" & vEMP & ")"
        ' A Hoze of "-1" adds no HozeKhedmat filter.
        If Hoze <> "-1" Then strSQL &= " AND HozeKhedmat In(" & Hoze & ")" & vbCrLf
        ' A negative vAI_ID keeps all fields. Zero or more keeps only that field, so 12 returns
        ' just the rows with AI_ID 12.
        If vAI_ID >= 0 Then strSQL &= " AND SC.AI_ID=" & vAI_ID
        ' In VB a string compared with Nothing is treated as "". So a non-empty SQL_Return
        ' receives the SQL text, no query runs, and the function returns Nothing; an empty one
        ' runs the query and returns its table.
        If SQL_Return <> Nothing Then
            SQL_Return = strSQL
        Else
            dt = E_Data.ExecuteDataTable(strSQL)
        End If
        Return dt

    End Function

    ''' <summary>
    ''' Inserts a copy of every Salary_Constant row of header M_Jary with SH_ID set to M_Next,
    ''' keeping the other listed columns unchanged. The result is whatever E_Data.ExecuteNonquery
    ''' returns.
    ''' </summary>
    Public Function Send_Next_Month(ByVal M_Jary As Int32, _
                                    ByVal M_Next As Int32, vAI_ID As Int32) As Boolean
        Dim strSQL As String
        strSQL = " insert into Salary_Constant(PEO_ID ,EMP ,SH_ID ,AI_ID ,FromDate ,ToDate ,TotalPrice ,ReturnPrice ,Remainder ,PaymentPrice ,Status ,DescInBijack ,Descriptions) "
        strSQL &= " Select PEO_ID ,EMP ," & M_Next & " ,AI_ID ,FromDate ,ToDate ,TotalPrice ,ReturnPrice ,Remainder ,PaymentPrice ,Status ,DescInBijack ,Descriptions" & _
                  " From Salary_Constant "
        strSQL &= " Where SH_ID =  " & M_Jary

        ' A negative vAI_ID copies all fields; otherwise only rows of that AI_ID are copied.
        If vAI_ID >= 0 Then strSQL &= " AND Salary_Constant.AI_ID=" & vAI_ID
        Return E_Data.ExecuteNonquery(Nothing, strSQL)
    End Function
    ''' <summary>
    ''' Differs from SelListConstant in several ways. It joins PEOPLE directly, requires Status_TYPE
    ''' 1 and PersActive equal to Pers_Active, always filters on vAI_ID (even a negative one) and
    ''' always runs the query.
    ''' </summary>
    Public Function SelConstant(ByVal vTypeFields As String, vSH_ID As Int64, vAI_ID As Int64, vEMP As String) As DataTable
        strSQL = "select  AI.Field_Eng_Name ,AI.Field_Frs_Name,AI.Code " & vbCrLf
        strSQL &= " ,PEO.NAME, PEO.FAMILY ,SC.*  " & vbCrLf
        strSQL &= " from Salary_Constant SC  " & vbCrLf
        strSQL &= " inner join PEOPLE PEO ON SC.EMP= PEO.EMP   " & vbCrLf
        strSQL &= " inner join All_Fields_Info AI On SC.AI_ID= AI.ID  " & vbCrLf
        strSQL &= " where PEO.Status_TYPE=1   " & vbCrLf
        strSQL &= "   AND ISNULL(PEO.PersActive,0)= " & Pers_Active & vbCrLf
        strSQL &= "   AND SH_ID=" & vSH_ID & vbCrLf
        strSQL &= "   AND AI.Calculation_TYPE =" & 23
        strSQL &= "   AND AI.SystemType IN(" & vTypeFields & ")" & vbCrLf
        ' A blank employee list becomes -1, which keeps IN() from being empty, so only rows with
        ' an EMP of -1 can match.
        If vEMP.Trim = "" Then vEMP = "-1"
        strSQL &= "   AND SC.EMP IN(" & vEMP & ")"
        strSQL &= " AND SC.AI_ID=" & vAI_ID
        Return E_Data.ExecuteDataTable(strSQL)

    End Function

    Public Class clsRow
        Inherits RALVELIN.BaseClass.SalaryConstant.clsRow

    End Class

End Class
