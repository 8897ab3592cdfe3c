Imports RALVELIN.Error
Imports W2D_D2W

Public Class clsCreateoutfile
    Inherits RALVELIN.BaseClass.Createoutfile

    ''' <summary>
    ''' Row gives access to the base class's row queries; both disk exports use its Select to fetch
    ''' the field definitions of one file.
    ''' </summary>
    Public Row As New clsRow
    ''' <summary>
    ''' Holds the SQL or text most recently built; every method overwrites it, and
    ''' CreateOutFileDiskTXT uses it to accumulate the whole file body.
    ''' </summary>
    Public strSQL As String
    ''' <summary>
    ''' FoxPro access shared by setConn and CreateOutFileDiskFOX; the connection index setConn
    ''' returns is what the FOX export takes as vconnIndex.
    ''' </summary>
    Dim vFox As New RALVELIN.Data.FoxPro
    Dim _Common As New RALVELIN.BaseClass.Common
    Public Class clsRow
        Inherits RALVELIN.BaseClass.Createoutfile.clsRow
        Public Sub New()
        End Sub
    End Class
#Region "Select "

    Public Function SelFile() As DataTable
        ' Rows whose CF_ID is null or 0 are file definitions, while field rows point at their
        ' definition's ID through CF_ID.
        strSQL = " select * from CreateOutFile  where ISNULL(CF_ID,0)=0 "
        Return E_Data.ExecuteDataTable(strSQL)
    End Function

    Public Function SelFieldsFile(ByVal vCF_ID As Integer) As DataTable
        ' Joins each field to its Domain_Items entry so the FieldType's TITLE comes back, in the
        ' same Priority order as the export columns.
        strSQL = " select  DI.TITLE, CF.* from CreateOutFile CF inner join Domain_Items DI ON CF.FieldType = DI.ID "
        strSQL &= " where ISNULL(CF_ID,0)= " & vCF_ID
        strSQL &= " Order By Priority"
        Return E_Data.ExecuteDataTable(strSQL)
    End Function

    Public Function SelTempOut(ByVal vCF_ID As Long) As DataTable
        ' Does anything only when the global temp table ##TempOutFile_11 exists; it builds a
        ' select list of Field_Eng_Name aliased to Field_Frs_Name, so fields A/X and B/Y give "A
        ' as 'X',B as 'Y'" once RIGHT drops the leading comma.
        strSQL = " IF EXISTS(SELECT NAME FROM tempdb.dbo.sysobjects WHERE NAME='##TempOutFile_11')   
   Begin 
             declare @a varchar(MAX) , @SQL varchar(MAX) 
        set @a=''
        select  @a= @a+','+ Field_Eng_Name +' as '+''''+ Field_Frs_Name +'''' from dbo.CreateOutFile
        where CF_ID=" & vCF_ID & "
        set @a= RIGHT(@a, len(@a)-1)
       --print @a 
        set @SQL=' select '+@a+' from ##TempOutFile_11   '   
        print @SQL 
        Exec(@SQL) 
   END "
        Return E_Data.ExecuteDataTable(strSQL)
    End Function

    Public Function SelDiskFile(ByVal vYearMonth As String, ByVal vCF_ID As Long _
                                                , ByVal vInsuranceType As Integer, ByVal vWorkShopCODE As String, ByVal vHozeKhedmat As String) As DataTable
        ' The definition's IS_Reward flag picks the stored procedure; both take the same
        ' arguments, with an empty formula in third place.
        Dim IS_Reward As Boolean = MDL_DB_Find_Data(MdiMainForm, "Select IS_Reward From CreateOutFile Where ID =" & vCF_ID)
        If IS_Reward = False Then
            ' Single quotes in string arguments are doubled so they stay inside their SQL
            ' literals.
            strSQL = "EXEC SP_CreateOutFiles  '" & Replace(vYearMonth, "'", "''") & "'," & vCF_ID & ",'', " & vInsuranceType & ",'" & Replace(vWorkShopCODE, "'", "''") & "','" & Replace(vHozeKhedmat, "'", "''") & "'"
        Else
            strSQL = "EXEC SP_CreateOutFiles_Reward  '" & Replace(vYearMonth, "'", "''") & "'," & vCF_ID & ",'', " & vInsuranceType & ",'" & Replace(vWorkShopCODE, "'", "''") & "','" & Replace(vHozeKhedmat, "'", "''") & "'"
        End If

        Try
            Return E_Data.ExecuteDataTable(strSQL)
        Catch ex As Exception
            E_Error.Error_Box(ex, frm_ST_Load)
            Exit Function
        End Try

    End Function

#End Region

#Region "Actions "
    Public Function setConn(ByVal Path As String, ByVal ConnectionIndex As Integer) As Integer
        ConnectionIndex = vFox.GetFoxProConnection(Path)
        Return ConnectionIndex
    End Function
    Public Function CreateOutFileDiskTXT(ByVal vYearMonth As String, ByVal vCF_ID As Long, ByVal OutFileName As String,
                                         ByVal vSeparator As String, ByVal vDest As String, ByVal vconnIndex As Integer, ByVal vInsuranceType As Integer, vWorkShopCODE As String,
                                         ByVal vHozeKhedmat As String) As Boolean
        ' Rows come from the stored procedure, and their column names must match each field's
        ' Field_Eng_Name.
        Dim oDT As DataTable = SelDiskFile(vYearMonth, vCF_ID, vInsuranceType, vWorkShopCODE, vHozeKhedmat)
        If oDT Is Nothing Then Return False

        Dim dtFields As DataTable = Row.Select(" CF_ID=" & vCF_ID, " * ", "Priority")

        Dim FieldsUpdate As String = ""
        strSQL = ""

        ' Each data row becomes one line: field values joined by vSeparator in definition order,
        ' with text fields wrapped in curly quotes.
        For Each oRow As DataRow In oDT.Rows
            For Each fRow As DataRow In dtFields.Rows
                ' FieldTypes not named in either case are left out of the line entirely.
                Select Case fRow("FieldType")
                    Case _Common.FieldType.Survey_NU
                        FieldsUpdate = FieldsUpdate & oRow.Item(fRow("Field_Eng_Name")) & vSeparator

                    Case _Common.FieldType.Survey_staTic, _Common.FieldType.Lookups, _Common.FieldType.User_Defined
                        FieldsUpdate = FieldsUpdate & "‘" & oRow.Item(fRow("Field_Eng_Name")) & "’" & vSeparator

                End Select

            Next

            ' Drops the last character, which is the separator after the final field.
            FieldsUpdate = Left(FieldsUpdate, Len(FieldsUpdate) - 1)
            strSQL &= FieldsUpdate & vbCrLf
            FieldsUpdate = ""

        Next

        ' Adds a backslash only when vDest lacks one, so "C:\Out" and "list.txt" give
        ' "C:\Out\list.txt".
        vDest &= IIf(vDest.Substring(vDest.Length - 1) = "\", "", "\") & OutFileName
        Try
            ' Replaces any existing file and writes UTF-16 text; every line, including the last,
            ' ends with CRLF.
            My.Computer.FileSystem.WriteAllText(vDest, strSQL, False, System.Text.Encoding.Unicode)
        Catch ex As Exception
            Throw ex
        End Try

        Return True
    End Function

    Public Function CreateOutFileDiskFOX(ByVal vYearMonth As String, ByVal vCF_ID As Long, ByVal OutFileName As String,
                                         ByVal vconnIndex As Integer, ByVal vInsuranceType As Integer, vWorkShopCODE As String,
                                         ByVal vHozeKhedmat As String) As Boolean
        Dim oDT As DataTable = SelDiskFile(vYearMonth, vCF_ID, vInsuranceType, vWorkShopCODE, vHozeKhedmat)
        If oDT Is Nothing Then Return False
        Dim dtFields As DataTable = Row.Select(" CF_ID=" & vCF_ID, " * ", "Priority")
        Dim txtInsert As String
        Dim FieldsUpdate As String = ""
        Dim vItemValue As String = ""
        strSQL = ""


        ' Removes the last four characters, so "LIST.DBF" becomes the table name "LIST".
        OutFileName = Left(OutFileName, Len(OutFileName) - 4)
        ' Empties the table first so it holds only this run's rows.
        vFox.ExecuteNonQueryToFoxPro(" Delete From  " & OutFileName & "" & vbCrLf, vconnIndex)


        ' The column list comes from the same field rows that later supply the values, which keeps
        ' names and values aligned.
        txtInsert = " INSERT INTO " & OutFileName & " ( " &
                    RALVELIN.BaseClass.Z_Public_Mdl.GetStringFromTableRows(dtFields, "Field_Eng_Name") & " )"

        Dim iRow As Long
        Try
            ' One INSERT is built and executed for each data row.
            For Each oRow As DataRow In oDT.Rows
                iRow += 1
                strSQL = txtInsert & vbCrLf & " VALUES( "
                For Each fRow As DataRow In dtFields.Rows
                    vItemValue = oRow.Item(fRow("Field_Eng_Name"))
                    Select Case fRow("FieldType")
                        Case _Common.FieldType.Survey_NU
                            ' Numbers go through Val and Math.Round to whole values; Math.Round
                            ' sends halves to the even neighbour, so "12.5" gives 12 and "13.5"
                            ' gives 14.
                            FieldsUpdate = FieldsUpdate & Math.Round(Val(vItemValue), 0) & ","

                        Case _Common.FieldType.Survey_staTic, _Common.FieldType.Lookups, _Common.FieldType.User_Defined
                            ' Text is passed through Convertor_dw first and then quoted as a
                            ' FoxPro literal.
                            FieldsUpdate = FieldsUpdate & FoxStringLiteral(Convertor_dw(vItemValue)) & " ,"
                    End Select


                Next

                FieldsUpdate = Left(FieldsUpdate, Len(FieldsUpdate) - 1) & ")"
                strSQL &= FieldsUpdate
                FieldsUpdate = ""

                vFox.ExecuteNonQueryToFoxPro(strSQL, vconnIndex)
                strSQL = ""
            Next

            Return True
        Catch ex As Exception
            ' Shows the value being read and the 1-based row count before rethrowing.
            MsgBox(ex.Message & vbCrLf & vItemValue & vbCrLf & iRow)
            Throw ex
        End Try

    End Function

    Private Function FoxStringLiteral(ByVal value As String) As String
        ' Each single quote splits the literal around CHR(39), so it's becomes 'it'+CHR(39)+'s'.
        Return "'" & Replace(value, "'", "'+CHR(39)+'") & "'"
    End Function

    Public Function Convertor_dw(ByVal value As String) As String
        ' A new converter is made per call, with its message box switched off so a bad value does
        ' not halt the export with a dialog.
        Dim obj As New ClsWin2Dos_Iran()
        obj.ShowMsgBoxErrorIfOccur = False
        obj.Set_LA_to_OneChar = True

        Return obj.Win2Dos(value)
    End Function


#End Region

    Public Function TestFormul(ByVal vFormula As String, ByVal vCF_ID As Long, ByVal IS_Reward As Boolean) As Boolean
        ' Test runs use the last definitive salary month, falling back to the current month; with
        ' neither, the test fails without touching the database.
        Dim vYearMonth As String = New clsSalaryHeader().SalaryMonthLastDefinite()
        If vYearMonth = "" Then
            vYearMonth = New clsSalaryHeader().SalaryCurrentMonth()
            If vYearMonth = "" Then Return False
        End If

        If IS_Reward = False Then
            ' The formula goes in the third argument, with insurance type 0 and empty workshop and
            ' vHozeKhedmat values; any rows returned are discarded.
            strSQL = "EXEC SP_CreateOutFiles    '" & Replace(vYearMonth, "'", "''") & "'," & vCF_ID & ", '" & Replace(vFormula, "'", "''") & "',0,'',''"
        Else
            strSQL = "EXEC SP_CreateOutFiles_Reward    '" & Replace(vYearMonth, "'", "''") & "'," & vCF_ID & ", '" & Replace(vFormula, "'", "''") & "',0,'',''"
        End If

        Try
            ' Success means only that the procedure ran without raising an error.
            E_Data.ExecuteNonquery(Nothing, strSQL)
            Return True
        Catch ex As Exception
            E_Error.Error_Box(ex)
            Return False
        End Try


    End Function

End Class
