''' <summary>
''' Edits the monthly time cards, with columns taken from the 'Time_Card' row of Proc_Formula rather
''' than fixed in code. Frm_Load parses that layout into both Cols and the grid, and leaves every
''' column editable except EMP, NAME and FAMILY. SMA loads the month's cards through
''' clsSalaryTimecard, narrowed by the clause Filter builds from Z_Groh1. Year, month and group
''' changes reload only after loading has finished. Saving writes each edited row as an update or an
''' insert of its typed columns, then may recompute the insurance days; cmdSetWorkDay sets one
''' work-day count for every card under the same filter.
''' </summary>
Public Class frm_H_Time
    Private _clsSalaryTimecard As New clsSalaryTimecard
    Private _clsSalaryConfg As New clsSalaryConfg
    Private isLoad As Boolean = False
    ''' <summary>
    ''' Column names of the Proc_Formula 'Time_Card' layout, in its order.
    ''' </summary>
    Private Cols As New Collections.Generic.List(Of String)

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Mdl_Month_Load(cboFinanceYear, cboPayMonth)
        ' The layout text is "caption:column:width;..." spread over several lines.
        Dim Layout As String = ""
        ' Only the first matching row is used. With no row the layout stays empty, so the grid
        ' gets no columns and Cols stays empty.
        Dim Dr() As DataRow = _clsSalaryConfg.SelProc_Formula().Select("Proc_Name='Time_Card'")
        ' CR and LF are stripped so that items split across lines join up, e.g. "...:100;"
        ' followed by a line break and the next item becomes one continuous list.
        If Dr.Length > 0 Then Layout = Replace(Replace(NVL(Dr(0)("Formula"), ""), vbCr, ""), vbLf, "")
        For Each Item As String In Layout.Split(";")
            ' The second field of each item is the column name, e.g. "caption:WorkDay:80:Num" adds
            ' "WorkDay". Items without a colon, such as a trailing empty piece after the last ';',
            ' are skipped.
            If Item.Contains(":") Then Cols.Add(Item.Split(":")(1).Trim)
        Next
        grdTimeCard.Initialize2(Layout, False)
        ' Everything is opened first, then the loop below locks the fixed columns again.
        grdTimeCard.ReadOnlyAll = False
        For Each Col As String In Cols
            grdTimeCard.ReadOnly(Col) = Fix_Col(Col)
        Next
        SMA()
        isLoad = True
    End Sub

    ''' <summary>
    ''' Employee code and name are shown, not typed.
    ''' </summary>
    Private Function Fix_Col(ByVal Col As String) As Boolean
        ' Both sides are wrapped in commas and upper-cased, so only whole names match: "Name"
        ' finds ",NAME,", while "EMP_X" does not match EMP.
        Return InStr(",EMP,NAME,FAMILY,", "," & UCase(Col) & ",") > 0
    End Function

    Private Function Filter() As String
        ' With no group chosen (ID 0) the clause is empty and every card of the month is listed.
        If Val(Z_Groh1.ID) = 0 Then Return ""
        Return " AND HozeKhedmat in (" & Get_List_Groh(Me, Val(Z_Groh1.ID)) & ")"
    End Function

    Public Sub SMA()
        ' The month comes from the Tag that Mdl_Month_Tag keeps, not from the combo text.
        grdTimeCard.DataSource = _clsSalaryTimecard.SelTimCard(cboPayMonth.Tag, Filter())
    End Sub

    Private Sub cboPayMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged
        If Not isLoad Then Exit Sub
        Mdl_Month_Tag(cboFinanceYear, cboPayMonth)
        SMA()
    End Sub

    Private Sub Z_Groh1_Z_Change(ByVal sender As Object) Handles Z_Groh1.Z_Change
        If isLoad Then SMA()
    End Sub

    Public Sub cmdSetWorkDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetWorkDay.Click
        ' Val gives 0 for non-numeric text, so "abc" is rejected here, while "22.5" passes.
        If Val(txtWorkDay.Text) <= 0 Then
            E_Error.EmptyError(txtWorkDay, "کارکرد ماه", "")
            Exit Sub
        End If
        If E_Error.MDL_MsgBox("کارکرد " & Val(txtWorkDay.Text) & " روز برای همه پرسنل ماه " & cboPayMonth.Tag & " ثبت شود؟", Noe_Msgbox.Msg_Yes_No) <> MsgBoxResult.Yes Then Exit Sub
        ' The same Filter clause as SMA is passed on, so the group chosen in Z_Groh1 applies here
        ' too.
        If Not _clsSalaryTimecard.Set_TimCard(cboPayMonth.Tag, Filter(), Val(txtWorkDay.Text)) Then
            E_Error.MDL_MsgBox("عملیات با خطا مواجه شد", 0, "", 0)
        End If
        SMA()
    End Sub

    ''' <summary>
    ''' Saves the changed rows: the typed columns of the layout go to Salary_TimeCard, then the
    ''' insurance days are worked out by the Salary_Confg code 6 formula when one is set.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim Dt As DataTable = Mdl_Grid_Table(grdTimeCard)
        If Dt Is Nothing Then Exit Sub
        Dim YearMonth As String = cboPayMonth.Tag
        Try
            For Each Dr As DataRow In Dt.Rows
                If Dr.RowState = DataRowState.Unchanged Then Continue For
                Dim Set_List As String = "", Col_List As String = "", Val_List As String = ""
                For Each Col As String In Cols
                    ' Fixed columns, and layout columns missing from the loaded table, are never
                    ' written.
                    If Fix_Col(Col) OrElse Not Dt.Columns.Contains(Col) Then Continue For
                    ' Str writes the number with '.' as decimal point and a leading space for
                    ' non-negatives, e.g. "12" gives "WorkDay= 12,". Each list keeps its trailing
                    ' comma and is handed to Row as built.
                    Set_List &= Col & "=" & Str(Val(NVL(Dr(Col), 0))) & ","
                    Col_List &= Col & ","
                    Val_List &= Str(Val(NVL(Dr(Col), 0))) & ","
                Next
                ' A null or 0 ID means the employee has no card for the month yet, so the row is
                ' inserted.
                Dim ID As Long = Val(NVL(Dr("ID"), 0))
                With _clsSalaryTimecard.Row
                    ' The shared Row is reset before each use, so values from the previous
                    ' employee are not carried over.
                    .Reset()
                    If ID > 0 Then
                        .Edit(" ID=" & ID, Set_List)
                    Else
                        .Emp = Dr("EMP")
                        .Yearmonth = YearMonth
                        ' Insert returns the new ID, which the insurance-day update below needs.
                        ID = .Insert(Col_List, Val_List)
                    End If
                    If _clsSalaryTimecard.ControlWorkDayIns(Dr("EMP"), YearMonth) Then
                        Try
                            ' The recompute uses WorkDay and WorkDayIns exactly as they stand in
                            ' the grid row.
                            Dim WorkDayIns As Integer = _clsSalaryTimecard.ComputeWorkDayIns(Dr("EMP"), Val(NVL(Dr("WorkDay"), 0)), Val(NVL(Dr("WorkDayIns"), 0)), YearMonth)
                            .Reset()
                            .WorkdayIns = WorkDayIns
                            ' This second Edit is given no set list; only the WorkdayIns value set
                            ' just above goes with it.
                            .Edit(" ID=" & ID)
                        Catch ex As Exception
                            ' No formula: the insurance days stay as typed.
                        End Try
                    End If
                End With
            Next
            E_Error.MDL_MsgBox("ثبت با موفقیت انجام شد", 0, "", 0)
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
        SMA()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
