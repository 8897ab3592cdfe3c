Imports System.IO
Imports RALVELIN

''' <summary>
''' Builds T-SQL text for the PEOPLE table and its child tables, runs it through the inherited
''' E_Data object and returns the result as DataTables, strings or flags; most methods take vEMP as
''' a comma-separated list that is placed directly inside an IN( ) clause.
''' </summary>
Public Class clsPeople
    Inherits RALVELIN.BaseClass.People
    ''' <summary>
    ''' Shared scratch buffer for the statement being built; each method overwrites it before
    ''' running, so it only holds the most recent statement built on this instance.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Shadows the base Row field with the nested clsRow type defined at the end of this class.
    ''' </summary>
    Public Shadows Row As New clsRow

    ''' <summary>
    ''' Runs SP_ComputeHokm inside transaction "BT" and returns an empty string on success, or the
    ''' exception message after rollback; every argument, including the numeric vTypeHokm, is passed
    ''' as a quoted string literal.
    ''' </summary>
    Public Function ComputeHokm(ByVal vPEO_ID As String, ByVal vEMP As String, ByVal vExecute_Date As String, ByVal vIssue_Date As String, ByVal vTypeHokm As Int64) As String
        E_Data.Begin_Transaction("BT")

        strSQL = " EXEC SP_ComputeHokm  '" & vPEO_ID & "','" & vEMP & "', '" & vExecute_Date & "', '" & vIssue_Date & "', '" & vTypeHokm & "'"
        Try
            E_Data.ExecuteNonquery(Nothing, strSQL)
            E_Data.Commit_Transaction("BT")
            Return ""
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Same transaction pattern as ComputeHokm, but it returns True on success and rethrows after
    ''' rollback; Hokm_Per is appended unquoted as the last argument, e.g. PEO_ID 12, EMP 5, type 3
    ''' and 50 give EXEC SP_ComputeContract '12','5', ..., '3',50.
    ''' </summary>
    Public Function ComputeContract(ByVal vPEO_ID As String, ByVal vEMP As String, ByVal vExecute_Date As String, ByVal vIssue_Date As String, ByVal vTypeHokm As Int64, ByVal Hokm_Per As Integer) As Boolean
        E_Data.Begin_Transaction("BT")

        strSQL = " EXEC SP_ComputeContract  '" & vPEO_ID & "','" & vEMP & "', '" & vExecute_Date & "', '" & vIssue_Date & "', '" & vTypeHokm & "'," & Hokm_Per

        Try
            E_Data.ExecuteNonquery(Nothing, strSQL)
            E_Data.Commit_Transaction("BT")
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            Throw ex
        End Try
        Return True
    End Function

    Private Function SelInterimHokmBeingControl(ByVal vEMP As String) As Boolean

        strSQL = "  "
    End Function

    Public Function ControlHokmInComputeSalary(ByVal vEMP As String) As String
        Dim Dt_Hokm As DataTable
        Try
            ' The temp table may remain from an earlier call on the same connection; it is dropped
            ' first so SELECT INTO can recreate it, and the error raised when it does not exist is
            ' swallowed.
            E_Data.ExecuteNonquery(Nothing, " Drop Table #MAXHokm ")
        Catch ex As Exception

        End Try
        ' A two-statement batch: the first stores, per EMP, the highest PEOPLE.ID among
        ' HokmPErsonnel rows with Status_H=2 that have a PEOPLE_PROP row; the second returns EMPs
        ' whose Salary_Details row points at that ID under a submitted salary header. For example,
        ' EMP 7 with definite IDs 10 and 15 yields 15, and 7 is returned if a submitted salary
        ' detail uses PEO_ID 15.
        strSQL = "select Emp, MAX(PEO.ID) MAX_PeoId  " & vbCrLf & _
                 "into #MAXHokm " & vbCrLf & _
                 "from PEOPLE PEO inner join PEOPLE_PROP PP ON PEO.ID= PP.PEO_ID  " & vbCrLf & _
                 "where Status_TYPE =" & BaseClass.Common.StatusPEOType.HokmPErsonnel & " " & vbCrLf & _
                 "	AND Status_H=2 " & vbCrLf & _
                 "	AND PEO.EMP in(" & vEMP & ") " & vbCrLf & _
                 "group by EMP " & vbCrLf & _
                 "select MH.EMP " & vbCrLf & _
                 "from SALARY_Header SH inner join Salary_Details SD ON SH.ID= SD.SH_ID  " & vbCrLf & _
                 " inner join #MAXHokm MH ON SD.EMP= MH.EMP " & vbCrLf & _
                 "			AND SD.PEO_ID = MH.MAX_PeoId " & vbCrLf & _
                 " where SH.Status=" & BaseClass.Common.TypeSalary.SalarySubmitted & _
                 "	AND SD.PEO_ID = MH.MAX_PeoId "

        Dt_Hokm = E_Data.ExecuteDataTable(strSQL)
        ' Joins the EMP column of the matching rows into one string; an empty string means no
        ' listed EMP has a submitted salary on its latest definite record.
        If Dt_Hokm.Rows.Count > 0 Then Return BaseClass.Z_Public_Mdl.GetStringFromTableRows(Dt_Hokm, "EMP")
        Return ""
    End Function

    ''' <summary>
    ''' Switches the latest record per EMP between Status_H 1 and 2: DoDefinite True moves rows in
    ''' status 3 or 1 to 2, and False moves rows in status 3 or 2 to 1. Returns an empty string or
    ''' the error message.
    ''' </summary>
    Public Function HokmDefinite(ByVal vEMP As String, ByVal DoDefinite As Boolean) As String
        strSQL = " "
        E_Data.Begin_Transaction("BT")
        ' The "latest" row is matched by the text key EMP_EXECUTE_DATE against the maximum
        ' EXECUTE_DATE per EMP among rows in the source statuses. For example, EMP 7 with status-1
        ' rows dated A and B, where B sorts higher, gives key 7_B, so only the row dated B
        ' changes; the subquery does not filter on Status_TYPE.
        strSQL = " Update PEOPLE SET Status_H=" & IIf(DoDefinite, 2, 1) & " WHERE EMP in(" & vEMP & ") " & _
                 " AND Status_TYPE=" & BaseClass.Common.StatusPEOType.HokmPErsonnel & " AND Status_H in(3," & IIf(DoDefinite, 1, 2) & ")" & vbCrLf & _
                 " AND cast(EMP as varchar(20)) +'_'+cast(EXECUTE_DATE as varchar(20)) " & vbCrLf & _
                  "  in(SELECT cast(PEO.EMP as varchar(20)) +'_'+ MAX(PEO.EXECUTE_DATE) FROM PEOPLE PEO  WHERE PEO.EMP in(" & vEMP & ") " & vbCrLf & _
                  "     AND PEO.Status_H in(3," & IIf(DoDefinite, 1, 2) & ")" & vbCrLf & _
                  "     GROUP by PEO.EMP ) " & vbCrLf
        ' When undoing, EMPs that already have any row with Status_H=1 are left out of the update
        ' entirely.
        If DoDefinite = False Then
            strSQL += " AND EMP not in(SELECT EMP FROM PEOPLE    WHERE Status_H=1 AND  EMP in(" & vEMP & ") ) " & vbCrLf
        Else
            ' After making rows definite, a cursor walks each EMP and EXECUTE_DATE pair among
            ' Status_TYPE=2, Status_H=2 rows and sets every row below that pair's highest ID to 3.
            ' For example, IDs 20, 21 and 22 on the same date leave 22 at 2 and move 20 and 21 to
            ' 3; rows just set to 2 by the update above are included.
            strSQL += " Declare @Emp int " & vbCrLf & _
                    "		, @ExecDate varchar(10) " & vbCrLf & _
                    "		,@MaxId bigint " & vbCrLf & _
                    "     declare #CPEOPLE cursor static for   " & vbCrLf & _
                     "       select EMP, EXECUTE_DATE, MAX(ID) MaxId " & vbCrLf & _
                     "       from PEOPLE  " & vbCrLf & _
                     "       where  Status_TYPE=2  AND Status_H=2  " & vbCrLf & _
                     "		AND EMP in(" & vEMP & ") " & vbCrLf & _
                     "       Group by EMP,EXECUTE_DATE " & vbCrLf & _
                     "      open #CPEOPLE  " & vbCrLf & _
                     "      fetch first from  #CPEOPLE  into @EMP,@ExecDate,@MaxId  " & vbCrLf & _
                     "      while @@fetch_status=0  " & vbCrLf & _
                     "      begin " & vbCrLf & _
                     "         Update PEOPLE SET Status_H=3  " & vbCrLf & _
                     "         WHERE EMP =@EMP  AND Status_TYPE=2 AND Status_H=2 " & vbCrLf & _
                     "			 AND EXECUTE_DATE =@ExecDate  " & vbCrLf & _
                     "			 AND ID <@MaxId  " & vbCrLf & _
                     "		fetch Next from  #CPEOPLE  into @EMP,@ExecDate,@MaxId  " & vbCrLf & _
                     "      end --while @@fetch_status=0  " & vbCrLf & _
                     "      deallocate #CPEOPLE"
        End If
        Try
            E_Data.ExecuteNonquery(Nothing, strSQL)
            ' MAX_ID is refreshed inside the same transaction, so a failure here also rolls back
            ' the status change.
            Set_MAX_ID(vEMP)
            E_Data.Commit_Transaction("BT")
            Return ""
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Deletes only the non-definite HokmPErsonnel rows (Status_H=1) of the listed EMPs, all inside
    ''' transaction "BT".
    ''' </summary>
    Public Function DeleteHokm(ByVal vEMP As String) As String
        E_Data.Begin_Transaction("BT")

        ' POST and PEOPLE_PROP rows are deleted before PEOPLE because they are found by joining
        ' through PEOPLE; once the PEOPLE rows are gone, those joins would match nothing.
        strSQL = "  Delete PS From People PEO inner join POST PS ON PEO.ID =PS.PEO_ID where PEO.Status_TYPE=" & BaseClass.Common.StatusPEOType.HokmPErsonnel & " AND PEO.Status_H=1 AND  PEO.EMP in(" & vEMP & ") " & vbCrLf & _
                 "delete PP FROM PEOPLE PEO inner join PEOPLE_PROP PP ON PEO.ID = PP.PEO_ID where PEO.Status_TYPE=" & BaseClass.Common.StatusPEOType.HokmPErsonnel & " AND PEO.Status_H=1 AND  PEO.EMP in(" & vEMP & ") " & vbCrLf & _
                  "delete PEO FROM PEOPLE PEO  where PEO.Status_TYPE=" & BaseClass.Common.StatusPEOType.HokmPErsonnel & " AND Status_H=1 AND  PEO.EMP in(" & vEMP & ") "

        Try
            E_Data.ExecuteNonquery(Nothing, strSQL)
            Set_MAX_ID(vEMP)
            E_Data.Commit_Transaction("BT")
            Return ""
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Sets MAX_ID on every PEOPLE row of the listed EMPs to that EMP's highest ID with Status_H=2.
    ''' For example, rows 10 (status 2) and 15 (status 1) both get MAX_ID 10; an EMP with no
    ''' status-2 row gets NULL because the subquery returns no row.
    ''' </summary>
    Public Function Set_MAX_ID(ByVal EMO As String) As Boolean
        Dim SQL As String = "UPDATE PEO SET MAX_ID = (Select Max(PEOPLE.ID) From PEOPLE Where PEOPLE.EMP = PEO.EMP AND PEOPLE.Status_H=2 Group By PEOPLE.emp) FROM PEOPLE PEO WHERE PEO.EMP IN(" & EMO & ")"
        Return E_Data.ExecuteNonquery(Nothing, SQL)
    End Function

    ''' <summary>
    ''' Returns the listed EMPs' HokmPErsonnel rows still at Status_H=1; the table is empty when all
    ''' of them are definite.
    ''' </summary>
    Public Function CtrlDefeniteHokm(ByVal vEMP As String) As DataTable
        ' Check Definite Hokm
        strSQL = "  select * from PEOPLE  PEO where PEO.Status_TYPE=" & BaseClass.Common.StatusPEOType.HokmPErsonnel & " AND PEO.Status_H=1 AND  PEO.EMP in(" & vEMP & ") "

        Dim dt As DataTable = E_Data.ExecuteDataTable(strSQL)
        Return dt

    End Function

    ''' <summary>
    ''' Counts PEOPLE rows for one EMP; more than one row means a record has already been issued, so
    ''' it returns False and, unless IS_MSG is False, shows a message box. Zero or one row returns
    ''' True.
    ''' </summary>
    Public Function IS_Hokm_Saved(ByVal Meform As Form, ByVal EMP As Double, Optional ByVal IS_MSG As Boolean = True) As Boolean
        If MDL_DB_Find_Data(Meform, "Select Count(ID) From People Where EMP =" & EMP) > 1 Then
            If IS_MSG = True Then
                E_Error.MDL_MsgBox("برای این شخص حکم صادر شده و قابل اصلاح نمی باشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.No_Icon, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OK_J)
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Generic query on vwPEO_PST. Conditions is raw SQL appended after WHERE 1=1 with an AND
    ''' prefix, and empty Columns means all columns. For example, Conditions "EMP=5" with no columns
    ''' gives select * from vwPEO_PST WHERE 1=1 AND EMP=5.
    ''' </summary>
    Public Function SelPeo_PST(ByVal Conditions As String, ByVal Columns As String) As DataTable

        If Conditions.Trim <> "" Then Conditions = " AND " & Conditions
        If Columns.Trim = "" Then Columns = " * "

        strSQL = "select " & Columns & " from vwPEO_PST " & vbCrLf &
                 "WHERE 1=1 " & vbCrLf & Conditions

        Dim dt As DataTable = E_Data.ExecuteDataTable(strSQL)
        Return dt

    End Function

    ''' <summary>
    ''' Same Conditions and Columns handling as SelPeo_PST, but against vwPEO_PST_Last.
    ''' </summary>
    Public Function SelPeo_PST_Last(ByVal Conditions As String, ByVal Columns As String) As DataTable
        If Conditions.Trim <> "" Then Conditions = " AND " & Conditions
        If Columns.Trim = "" Then Columns = " * "

        strSQL = "select " & Columns & " from vwPEO_PST_Last " & vbCrLf &
                 "WHERE 1=1 " & vbCrLf & Conditions

        Dim dt As DataTable = E_Data.ExecuteDataTable(strSQL)
        Return dt

    End Function

    ''' <summary>
    ''' Returns one current row per person: rows whose ID appears as some row's MAX_ID, or rows
    ''' whose MAX_ID is NULL. SQL_Filter is appended raw after that parenthesized condition, so it
    ''' should begin with AND or OR; the inner join to BaseInfo domain 14 drops people whose
    ''' EMPLOYEE_NEZAM has no matching code.
    ''' </summary>
    Public Function SelPeo_PST(ByVal SQL_Filter As String) As DataTable
        Dim SQL As String
        SQL = "Select PEO.ID ,EMP,NAME,FAMILY,dbo.Get_S_Groh(HozeKhedmat) as HozeKhedmat_Title,BI_POST.TITLE as Post_Title,dbo.Get_S_Groh_S(HozeKhedmat,1) as [Hoze_1],dbo.Get_S_Groh_S(HozeKhedmat,0) as [Hoze_2],B.TITLE as EMPLOYEE_NEZAM "
        SQL += " ,BV.TITLE AS Type_Hokm_Title"
        SQL += " from PEOPLE PEO inner Join BaseInfo B On B.Code = PEO.EMPLOYEE_NEZAM AND B.DOMI_ID = 14 Left join  vwBaseValues BV on PEO.Type_Hokm  = BV.ID left join POST PST ON PEO.ID =PST.PEO_ID  left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID " & vbCrLf & _
                "            Where (PEO.ID in(Select DISTINCT MAX_ID From PEOPLE) OR PEO.MAX_ID IS NULL)" & vbCrLf & _
                "            " & SQL_Filter & vbCrLf & _
                "            Order By EMP"
        Dim dt As DataTable = E_Data.ExecuteDataTable(SQL)
        Return dt

    End Function

    ''' <summary>
    ''' Same current-row rule and joins as the filtered overload, without a filter or the hoze
    ''' columns, and with name and post only.
    ''' </summary>
    Public Function SelPeo_PST_PP() As DataTable
        Dim SQL As String
        SQL = "Select PEO.ID,PEO.EMP,Name,Family,BI_POST.TITLE Post_Title ,dbo.Get_S_Groh(HozeKhedmat) AS HozeKhedmat_Title,B.Title "
        SQL += " from PEOPLE  PEO "
        SQL += " left join POST PST ON PEO.ID =PST.PEO_ID  "
        SQL += " left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID "
        SQL += " inner Join BaseInfo B On B.Code = PEO.EMPLOYEE_NEZAM AND B.DOMI_ID = 14 "
        SQL += " Where PEO.ID in(Select DISTINCT MAX_ID From PEOPLE) OR PEO.MAX_ID IS NULL"
        SQL += " Order By EMP "
        Dim dt As DataTable = E_Data.ExecuteDataTable(SQL)
        Return dt

    End Function

    Public Function SelPeo_Hokm(ByVal Conditions As String, ByVal Columns As String) As DataTable

        If Conditions.Trim <> "" Then Conditions = " AND " & Conditions
        ' By default it also adds TypeHokmCode, which is CODE_H as text with 0 when it is NULL,
        ' along with the joined base-value columns.
        If Columns.Trim = "" Then Columns = "  cast(isnull(CODE_H,0) as varchar(20)) as TypeHokmCode , PEO.*,  BV.DOM_ID,BV.DOMI_ID,BV.CODE,BV.TITLE,BV.BV_ID,BV.Value,BV.From_Date,BV.To_Date  "
        strSQL = " Select " & Columns & " from vwPEO_PSTHokm PEO Left join  vwBaseValues BV on PEO.Type_Hokm  = BV.ID  " & vbCrLf
        strSQL += " where 1=1 " & vbCrLf
        strSQL += Conditions
        ' Conditions is placed before the ORDER BY, so it must not contain its own ordering.
        strSQL += " Order By EXECUTE_DATE "
        Dim dt As DataTable = E_Data.ExecuteDataTable(strSQL)
        Return dt

    End Function

    ''' <summary>
    ''' Same Conditions and Columns handling as SelPeo_PST, applied directly to PEOPLE_PROP.
    ''' </summary>
    Public Function SelPEO_PROP(ByVal Conditions As String, ByVal Columns As String) As DataTable

        If Conditions.Trim <> "" Then Conditions = " AND " & Conditions
        If Columns.Trim = "" Then Columns = " * "

        strSQL = "select " & Columns & " from PEOPLE_PROP " & vbCrLf &
                 "WHERE 1=1 " & vbCrLf & Conditions

        Dim dt As DataTable = E_Data.ExecuteDataTable(strSQL)
        Return dt
    End Function

    ''' <summary>
    ''' Returns NAME and Family joined by one space for the given EMP, as ExecuteScalar delivers it.
    ''' </summary>
    Public Function GetFullName(ByVal vEMP As Int64) As String
        strSQL = "select NAME +' '+Family from PEOPLE  " & vbCrLf & _
                "WHERE EMP=" & vEMP

        Return E_Data.ExecuteScalar(Nothing, strSQL)

    End Function

    ''' <summary>
    ''' Builds the grid layout text: each field becomes "FarsiName:EngName:100" plus a suffix by
    ''' type, and entries are separated by ";" and a line break. For example, a Price field gives
    ''' ":Price::::1:" followed by its own Has_Print value, or "True" when the Has_Print argument is
    ''' False; a ComboBox field gives "Name:Col:100::ComboBox;".
    ''' </summary>
    Public Function InitTextCradgrd(ByVal dtFields As DataTable, ByVal Has_Print As Boolean) As String
        Dim str As String = ""
        For Each dr As DataRow In dtFields.Rows
            str &= dr("Field_Frs_Name") & ":" & dr("Field_Eng_Name") & ":" & "100"
            If dr("Field_Type") = BaseClass.Common.FieldType.Price Then
                str += ":Price" & "::::1:"
                If Has_Print Then
                    str &= dr("Has_Print") & ";" & vbCrLf
                Else
                    str += "True" & ";" & vbCrLf
                End If
            ElseIf dr("Field_Type") = BaseClass.Common.FieldType.DateTime Then
                str += ";" & vbCrLf
            ElseIf dr("Field_Type") = BaseClass.Common.FieldType.min Then
                str += ";" & vbCrLf
            ElseIf dr("Field_Type") = BaseClass.Common.FieldType.String Then
                str += ";" & vbCrLf
            ElseIf dr("Field_Type") = BaseClass.Common.FieldType.ComboBox Then
                str += "::ComboBox" & ";" & vbCrLf
            ElseIf dr("Field_Type") = BaseClass.Common.FieldType.CheckBox Then
                str += "::CheckBox" & ";" & vbCrLf
            End If
        Next
        ' Trimming removes the last line break, so the final separator semicolon can then be cut
        ' off.
        str = str.Trim
        If str.EndsWith(";") Then str = str.Substring(0, Len(str) - 1)

        Return str
    End Function
    ''' <summary>
    ''' Attaches a dropdown to each ComboBox-type field, filled from the base info of that field's
    ''' DOMI_ID, with ID as the value and TITLE as the text. The RowFilter stays set on
    ''' dtFields.DefaultView after this returns.
    ''' </summary>
    Public Function setComboGrid(ByVal dtFields As DataTable, ByVal grd As RALVELINDataGridView) As Boolean
        dtFields.DefaultView.RowFilter = " Field_Type=" & BaseClass.Common.FieldType.ComboBox
        Dim dtComboSalaryItem As DataTable = dtFields.DefaultView.ToTable
        Dim dtVal As New DataTable
        For Each drdtVal As DataRow In dtComboSalaryItem.Rows

            dtVal = (New clsBaseinfo).GetDomBaseInfo(drdtVal("DOMI_ID"), "")
            grd.InitDropDown(dtVal, drdtVal("Field_Eng_Name"), "ID", "TITLE")

        Next
    End Function
    ''' <summary>
    ''' Sets up an editable card-view grid for one SystemType; it returns False and leaves the grid
    ''' untouched when no field definitions exist.
    ''' </summary>
    Public Function InitCradgrdRALVELIN(ByVal dt As DataTable, ByVal aSystemType As Int64, ByVal grd As RALVELINDataGridView, Optional ByVal Has_Print As Boolean = True) As Boolean
        Dim drs As DataTable = (New clsAllFieldsInfo.clsRow).Select(" SystemType=" & aSystemType, "*", "")
        If drs.Rows.Count = 0 Then Return False
        grd.Initialize2(InitTextCradgrd(drs, Has_Print), False)
        ' Dropdowns are attached after Initialize2 has applied the column layout, because they
        ' refer to columns by Field_Eng_Name.
        setComboGrid(drs, grd)
        ' An empty source table gets one blank row so the card view has a card to edit; this
        ' changes the caller's table.
        If dt.Rows.Count = 0 Then
            Dim r As DataRow = dt.NewRow
            dt.Rows.Add(r)
        End If
        grd.DataSource = dt
        grd.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        grd.Grid.View = Janus.Windows.GridEX.View.CardView
        grd.Grid.CardViewGridlines = Janus.Windows.GridEX.CardViewGridlines.FieldsOnly
        grd.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        grd.ReadOnlyAll = False
        Return True
    End Function

    ''' <summary>
    ''' Inserts or updates the PEOPLE_PROP row of aPEO_ID: if rows exist, it updates the first one
    ''' found by its ID, otherwise it inserts. The columns come from All_Fields_Info for
    ''' aNaturalFields and the values from vdr by Field_Eng_Name. There is no transaction here; on
    ''' failure it returns False and fills vMSGError.
    ''' </summary>
    Public Function SavePeople_Prop(ByVal aPEO_ID As Int64, ByVal vdr As DataRow, ByVal aStatus_TYPE As RALVELIN.BaseClass.Common.StatusPEOType, ByVal aNaturalFields As RALVELIN.BaseClass.Common.NatureFields, ByRef vMSGError As String) As Boolean
        strSQL = " select ID from  PEOPLE_PROP where PEO_ID=" & aPEO_ID
        Dim dtCntRow As DataTable = E_Data.ExecuteDataTable(strSQL)
        Dim Type_Save As BaseClass.Common.TypeMode
        If dtCntRow.Rows.Count > 0 Then
            Type_Save = RALVELIN.BaseClass.Common.TypeMode.Update
        Else
            Type_Save = RALVELIN.BaseClass.Common.TypeMode.Insert
        End If
        Dim dtField As New DataTable
        Dim dr As DataRow
        Dim ID As Int64
        If Type_Save = RALVELIN.BaseClass.Common.TypeMode.Update Then
            ID = dtCntRow.Rows(0).Item("ID")
        End If

        strSQL = " select * from All_Fields_Info " & vbCrLf & _
                 " where SystemType =" & aNaturalFields
        dtField = E_Data.ExecuteDataTable(strSQL)
        Select Case Type_Save
            Case BaseClass.Common.TypeMode.Insert
                strSQL = " INSERT INTO PEOPLE_PROP(PEO_ID "
                Dim strVal As String = " VALUES( " & aPEO_ID & vbCrLf
                For Each dr In dtField.Rows
                    strSQL &= ", " & dr("Field_Eng_Name")
                    ' String, min and DateTime values become quoted literals, or null when
                    ' MDL_Null_Save returns DBNull; other types are inlined as MDL_Null_Save
                    ' returns them. For example, fields A (String) and B (Price) with values x and
                    ' 5 give INSERT INTO PEOPLE_PROP(PEO_ID , A, B ) VALUES( 12 , 'x', 5 ).
                    If dr("Field_Type") = RALVELIN.BaseClass.Common.FieldType.String Or dr("Field_Type") = RALVELIN.BaseClass.Common.FieldType.min Or dr("Field_Type") = RALVELIN.BaseClass.Common.FieldType.DateTime Then
                        strVal &= ", " & IIf(IsDBNull(MDL_Null_Save(vdr(dr("Field_Eng_Name")))), " null ", SqlTextLiteral(vdr(dr("Field_Eng_Name"))))
                    Else
                        strVal &= ", " & MDL_Null_Save(vdr(dr("Field_Eng_Name")))
                    End If
                Next
                strSQL += vbCrLf & ") " & vbCrLf
                strVal += vbCrLf & ") " & vbCrLf
                strSQL += strVal
            Case BaseClass.Common.TypeMode.Update
                strSQL = " UPDATE PEOPLE_PROP SET  "
                For Each dr In dtField.Rows
                    If dr("Field_Type") = RALVELIN.BaseClass.Common.FieldType.String Or dr("Field_Type") = RALVELIN.BaseClass.Common.FieldType.min Or dr("Field_Type") = RALVELIN.BaseClass.Common.FieldType.DateTime Then
                        strSQL &= dr("Field_Eng_Name") & "=" & IIf(IsDBNull(MDL_Null_Save(vdr(dr("Field_Eng_Name")))), " null ", SqlTextLiteral(vdr(dr("Field_Eng_Name")))) & ","
                    Else
                        strSQL &= dr("Field_Eng_Name") & "=" & IIf(IsDBNull(vdr(dr("Field_Eng_Name"))), " null ", (vdr(dr("Field_Eng_Name")))) & ","
                    End If

                Next
                ' Every assignment ends with a comma, so the trimmed text loses its last character
                ' before WHERE ID is added, e.g. "A='x',B=5," becomes "A='x',B=5".
                strSQL = strSQL.Trim
                strSQL = strSQL.Substring(0, Len(strSQL.Trim) - 1) & vbCrLf & _
                       " WHERE ID=" & ID
        End Select
        Try
            E_Data.ExecuteNonquery(Nothing, strSQL)
            Return True
        Catch ex As Exception
            vMSGError = ex.Message
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Wraps a value in single quotes and doubles any embedded quote, so ab'c becomes 'ab''c';
    ''' Convert.ToString turns Nothing into an empty string, giving ''.
    ''' </summary>
    Private Shared Function SqlTextLiteral(ByVal value As Object) As String
        Return "'" & Convert.ToString(value).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Drops a column by name from PEOPLE_PROP for SystemType 2 or below, and from Salary_Details
    ''' otherwise; errors are shown through Error_Box and return False.
    ''' </summary>
    Public Function DelFieldPeopleProp(ByVal vFieldName As String, ByVal SystemType As Integer) As Boolean
        If SystemType <= 2 Then   ' siatem type 1 vackary 2 maziat 1.5
            strSQL = " alter Table PEOPLE_PROP Drop Column  " & vFieldName
        Else
            strSQL = " alter Table Salary_Details Drop Column  " & vFieldName
        End If
        Try
            E_Data.ExecuteNonquery(Nothing, strSQL)
            Return True
        Catch ex As Exception
            E_Error.Error_Box(ex, Nothing, True, "", Nothing)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Counts the listed EMPs' PEOPLE rows with Status_TYPE=2.
    ''' </summary>
    Public Function CtrlDelPeople(ByVal vEMP As String) As Int64
        strSQL = " select count(*) from people WHERE Status_TYPE=2 and EMP in(" & vEMP & ") "
        Return E_Data.ExecuteScalar(Nothing, strSQL)

    End Function

    ''' <summary>
    ''' Del People For other Program Call 
    ''' </summary>
    ''' <param name="vEMP"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DelPeople(ByVal vEMP As String) As String
        ' Removes Issue-type rows first, then every remaining row of the listed EMPs, always
        ' deleting POST and PEOPLE_PROP before PEOPLE for the join reason given in DeleteHokm.
        ' Unlike DeleteHokm, it opens no transaction and returns the error message instead of
        ' rolling back.
        strSQL = "  Delete PS From People PEO inner join POST PS ON PEO.ID =PS.PEO_ID where PEO.Status_TYPE=" & BaseClass.Common.StatusPEOType.Issue & "  AND  PEO.EMP in(" & vEMP & ") " & vbCrLf &
                 "delete PP FROM PEOPLE PEO inner join PEOPLE_PROP PP ON PEO.ID = PP.PEO_ID where PEO.Status_TYPE=" & BaseClass.Common.StatusPEOType.Issue & "   AND  PEO.EMP in(" & vEMP & ") " & vbCrLf &
                  "delete PEO FROM PEOPLE PEO  where PEO.Status_TYPE=" & BaseClass.Common.StatusPEOType.Issue & "   AND  PEO.EMP in(" & vEMP & ") " & vbCrLf &
                  "DELETE PS from PEOPLE PEO inner join POST PS ON PEO.ID = PS.PEO_ID where PEO.EMP in(" & vEMP & ")" & vbCrLf &
                  "DELETE PP " & vbCrLf &
                  "from PEOPLE PEO inner join PEOPLE_PROP PP ON PEO.ID= PP.PEO_ID  " & vbCrLf &
                  "where PEO.EMP in(" & vEMP & ")" & vbCrLf &
                  "DELETE PEO " & vbCrLf &
                  "from PEOPLE PEO  " & vbCrLf &
                  "where PEO.EMP in(" & vEMP & ")"

        Try
            E_Data.ExecuteNonquery(Nothing, strSQL)
            Set_MAX_ID(vEMP)
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    Public Function SaveImagePeople(ByVal EMP As Int64, ByVal FilePath As String) As Boolean
        Dim img() As Byte = File.ReadAllBytes(FilePath)

    End Function

    ''' <summary>
    ''' Looks for people with exactly the trimmed name and family, with quotes doubled. It returns a
    ''' message built from the first match's EMP, names, father name and national code, or an empty
    ''' string when there is none.
    ''' </summary>
    Public Function CtrlNameDuplicate(ByVal vName As String, ByVal vFamily As String) As String
        strSQL = " select * from people   where Name='" & vName.Trim.Replace("'", "''") & "' AND  Family ='" & vFamily.Trim.Replace("'", "''") & "'"

        Dim dt As DataTable = E_Data.ExecuteDataTable(strSQL)
        Dim strMsg As String = ""
        If dt.Rows.Count > 0 Then
            strMsg = " پرسنل با مشخصات ذیل شبیه اطلاعات این فرد وجود دارد " & vbCrLf &
                    " کدپرسنلی= " & dt.Rows(0).Item("EMP") & vbCrLf &
                    " نام= " & dt.Rows(0).Item("Name") & vbCrLf &
                    " نام خانوادگی= " & dt.Rows(0).Item("Family") & vbCrLf &
                    " نام پدر= " & dt.Rows(0).Item("FATHER_NAME") & vbCrLf &
                    " شماره ملی= " & dt.Rows(0).Item("National_CODE") & vbCrLf
        End If
        Return strMsg
    End Function
    ''' <summary>
    ''' Renumbers one EMP across PEOPLE, Salary_Details and five other salary tables in one batch;
    ''' both values are inlined unquoted, so they must be numeric text, e.g. 101 to 205. There is no
    ''' transaction, exceptions reach the caller, and MAX_ID is then recomputed for the new number.
    ''' </summary>
    Public Function EditEMP(ByVal vEMP_OLD As String, ByVal vEMP_NEW As String) As Boolean
        strSQL = " update PEO SET EMP=" & vEMP_NEW & " FROM PEOPLE PEO WHERE EMP =" & vEMP_OLD & vbCrLf &
                 " update SD SET EMP=" & vEMP_NEW & " FROM Salary_Details SD WHERE EMP =" & vEMP_OLD & vbCrLf &
                 " update Salary_TimeCard SET EMP=" & vEMP_NEW & "  WHERE EMP =" & vEMP_OLD & vbCrLf &
                 " update Salary_Constant SET EMP=" & vEMP_NEW & "  WHERE EMP =" & vEMP_OLD & vbCrLf &
                 " update Salary_Mission SET EMP=" & vEMP_NEW & "  WHERE EMP =" & vEMP_OLD & vbCrLf &
                 " update Salary_Reward SET EMP=" & vEMP_NEW & "  WHERE EMP =" & vEMP_OLD & vbCrLf &
                 " update Salary_Arrival SET EMP=" & vEMP_NEW & "  WHERE EMP =" & vEMP_OLD & vbCrLf
        Try
            E_Data.ExecuteNonquery(Nothing, strSQL)
            Set_MAX_ID(vEMP_NEW)

        Catch ex As Exception
            Throw ex
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Row type used by the shadowed Row field; it adds nothing to the base People row type.
    ''' </summary>
    Public Class clsRow
        Inherits RALVELIN.BaseClass.People.clsRow
    End Class
End Class
