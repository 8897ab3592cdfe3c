' Reads and changes tax brackets in TAX_TABLE through MdlsDataBank.E_Data, building SQL text in
' the shared strSQl field. Text arguments have their single quotes doubled before they are placed
' in quoted literals; numbers are concatenated as they are. The change methods return True on
' success and turn any exception into False.
Imports System.Data
Imports System.Data.SqlClient
Imports RALVELIN.BaseClass

Public Class clsTax
    Private strSQl As String

    Public Sub New()
    End Sub

    Public Function GetTaxTableInGrid(Year As String) As DataTable
        ' The self-join sums, for each bracket TT1, the tax of every bracket TT2 whose lower bound
        ' is below TT1's upper bound, which gives the cumulative tax at TT1's upper bound. With
        ' brackets 0–1000 at 10 and 1000–3000 at 20, TAX_FEE is 100 for the first and (10000 +
        ' 40000) / 100 = 500 for the second. Both sides are limited to brackets whose START_DATE
        ' begins with Year.
        strSQl = "SELECT TT1.*, ROUND(SUM((TT2.MAX_BOUND - TT2.MIN_BOUND) * TT2.RATE) / 100, 0) " & _
                 " AS TAX_FEE " & _
                 " FROM   dbo.TAX_TABLE TT1 INNER JOIN " & _
                 "  dbo.TAX_TABLE TT2 ON TT1.MAX_BOUND > TT2.MIN_BOUND " & _
                 " WHERE  SUBSTRING(TT1.START_DATE, 1, 4) = '" & Replace(Year, "'", "''") & "' " & _
                 " AND SUBSTRING(TT2.START_DATE, 1, 4) = '" & Replace(Year, "'", "''") & "' " & _
                 "GROUP BY TT1.ID, TT1.START_DATE, TT1.END_DATE, TT1.MIN_BOUND, TT1.MAX_BOUND, TT1.RATE "
        Return MdlsDataBank.E_Data.ExecuteDataTable(strSQl)
    End Function

    Public Function AddTax(ByVal START_DATE As String, ByVal END_DATE As String, ByVal MIN_BOUND As Long,
                           ByVal MAX_BOUND As Long, ByVal RATE As Integer) As Boolean
        strSQl = " insert into TAX_TABLE(START_DATE, END_DATE, MIN_BOUND, MAX_BOUND, RATE) " & vbCrLf & _
                 " VALUES('" & Replace(START_DATE, "'", "''") & "', '" & Replace(END_DATE, "'", "''") & "' ," & MIN_BOUND & ", " & MAX_BOUND & ", " & RATE & ") "
        Try
            MdlsDataBank.E_Data.ExecuteNonquery(Nothing, strSQl)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Function Edit(ID As Integer, ByVal START_DATE As String, ByVal END_DATE As String, ByVal MIN_BOUND As Integer, ByVal MAX_BOUND As Integer, Rate As Integer) As Boolean
        strSQl = "UPDATE dbo.TAX_TABLE " & _
                 " SET START_DATE='" & Replace(START_DATE, "'", "''") & "', END_DATE='" & Replace(END_DATE, "'", "''") & "', MIN_BOUND=" & MIN_BOUND & ", MAX_BOUND=" & MAX_BOUND & ", RATE=" & _
                 Rate & " WHERE ID=" & ID
        Try
            MdlsDataBank.E_Data.ExecuteNonquery(Nothing, strSQl)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DelTax(ByVal aID As Long) As Boolean
        Try
            MdlsDataBank.E_Data.ExecuteNonquery(Nothing, " delete TAX_TABLE where ID=" & aID)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
