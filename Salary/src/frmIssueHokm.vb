' A form that lists people in grdPerson and, for the selected person, their records in grdHokms,
' filtered by the Status_H values chosen with two check boxes. setData reloads the person list,
' optionally narrowed by the name search text, then calls SetDataHokm for the current EMP and puts
' the earlier row positions back. The buttons act either on the current person or on every row in
' grdPerson, which GetStringFromGrid joins into a comma list. InterimHokmBeingControl runs before
' issuing and ControlHokmInComputeSalary runs before the non-definite actions. Nearly every action
' that changes data ends by calling setData.
Imports Salary.MdlsDataBank
Imports Salary.MdlsPoblic

Public Class frmIssueHokm
    Private _clsRowDomItems As New clsDomItems.clsRow
    Private _clsRowDomainItems As New clsDomainItems.clsRow
    Private _clsRowBaseInfo As New clsBaseinfo.clsRow
    Private _clsRowBaseValue As New clsBasevalue.clsRow
    Private _clsPeople As New clsPeople
    Private _clsBaseinfo As New clsBaseinfo
    Private _clsRowAllFieldsInfo As New clsAllFieldsInfo.clsRow
    Private _clsAllFieldsInfo As New clsAllFieldsInfo
    Private _clsDomItems As New clsDomItems
    Private _clsBasePeople As New clsBasePeople
    Private _clsRowPeople As New clsPeople.clsRow
    Private _clsPost As New clsPost
    Private _clsRowPost As New clsPost.clsRow
    Private _clsReports As New clsReports
    ''' <summary>
    ''' Set to True only at the end of the constructor, so check box changes made while the form is
    ''' being built do not trigger a reload.
    ''' </summary>
    Private isLoad As Boolean = False
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Entries are separated by semicolons, and each has three colon-separated parts. The ID
        ' column is given 0 here and is also hidden explicitly below.
        grdPerson.Initialize2("شناسایی:EMP:70;نام:Name:70;نام خانوادگی:Family:150;" & _
                              "حوزه خدمت:Hoze_1:150;محل خدمت:Hoze_2:150;" & _
                              "پست سازمانی:Post_Title:150;نوع استخدام:EMPLOYEE_NEZAM:100;" & _
                              "آخرین حکم:Type_Hokm_Title:100;" & _
                              "ID:ID:0", _
                              False)
        grdHokms.Initialize2("شماره حکم:Code_H:50;تاریخ اجرا:EXECUTE_DATE:70;تاریخ صدور:ISSUE_DATE:70;" & _
                             "وضعیت حکم:STATUS_H_TITLE:100;نوع حکم:TypeHokm_TITLE:100", _
                             False)
        ' Taking the columns in the order of the spec above, indexes 3 to 5 are Hoze_1, Hoze_2 and
        ' Post_Title, which get combo filters.
        grdPerson.Columns(3).FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        grdPerson.Columns(4).FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        grdPerson.Columns(5).FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        grdPerson.Grid.Font = New Font("B Titr", 8, FontStyle.Bold)
        grdPerson.Columns("ID").Visible = False
        ' Data loads at startup only when there are fewer than 1000 people; otherwise the grids
        ' stay empty until CMD_find is used. Val returns 0 for a non-numeric result, which also
        ' causes a load.
        If Val(E_Data.Find_Data(Me, "SELECT COUNT(*) FROM PEOPLE")) < 1000 Then
            setData()
        End If
        isLoad = True
    End Sub
    ''' <summary>
    ''' Row indexes are saved before the reload and restored afterwards by position, not by ID.
    ''' After a reload they can therefore point at a different person or record.
    ''' </summary>
    Private Sub setData()
        Dim rowIndex As Integer, w_indexHokm As Integer
        Dim Postcode As String
        Try
            If grdPerson.Rows.Length > 0 Then
                rowIndex = grdPerson.CurrentRowIndex
                w_indexHokm = grdHokms.CurrentRowIndex
            End If
            ' When the search box is empty, Postcode stays Nothing and no filter is added. Single
            ' quotes are doubled, so searching Ali yields " AND name + ' ' + family LIKE '%Ali%'",
            ' which matches across first and last name.
            If txtfind.Text <> "" Then
                Postcode = " AND name + ' ' + family LIKE '%" & txtfind.Text.Replace("'", "''") & "%'"
            End If
            grdPerson.DataSource = _clsPeople.SelPeo_PST(Postcode)
            ' The index is restored only while it is still in range. If the list shrinks from 10
            ' rows to 5 and the saved index was 7, the default row is kept.
            If rowIndex > 0 And grdPerson.Rows.Length > rowIndex Then
                grdPerson.Grid.Row = rowIndex
            End If
            If grdPerson.Columns.Count > 0 And grdPerson.Rows.Length > 0 Then
                ' The second grid is reloaded here for the person now current, so it is not left
                ' showing the previous person's records.
                SetDataHokm(grdPerson.CurrentDataRow("EMP"))
            End If
            ' This runs after SetDataHokm, so the restored position applies to the freshly loaded
            ' record list.
            If w_indexHokm > 0 And grdHokms.Rows.Length > w_indexHokm Then
                grdHokms.Grid.Row = w_indexHokm
            End If
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the Status_H list from the check boxes. With both checked it is "-1,2,3,1"; with only
    ''' chBoxPishNevis it is "-1,1"; with neither it is "-1". EMP = 0 means the current person row
    ''' is used.
    ''' </summary>
    Private Sub SetDataHokm(Optional ByVal EMP As Double = 0)
        Dim Status_h As String = "-1"
        If chBoxQatee.Checked = True Then
            Status_h = "2,3"
        End If
        If chBoxPishNevis.Checked = True Then
            Status_h = Status_h & ",1"
        End If
        ' Leaves before CurrentDataRow is read on an empty grid.
        If grdPerson.RowCount = 0 Then
            Exit Sub
        End If
        If EMP = 0 Then
            EMP = grdPerson.CurrentDataRow("EMP")
        End If
        grdHokms.DataSource = _clsPeople.SelPeo_Hokm("Status_H in(" & CStr(IIf(Status_h.Trim = "", "1,2,3", Status_h)) & ") AND  EMP=" & EMP, "*")
    End Sub
    ''' <summary>
    ''' Updates the header label and the record list on each selection change. The guard covers the
    ''' moments when no row is current.
    ''' </summary>
    Private Sub grdPerson_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPerson.SelectionChanged
        If grdPerson.CurrentDataRow Is Nothing Then
            Exit Sub
        End If
        lblHokms.Text = " لیست احکام  << " & grdPerson.CurrentDataRow("Name") & "  " & grdPerson.CurrentDataRow("Family") & ">>"
        SetDataHokm()
    End Sub
    ''' <summary>
    ''' vEMP is placed inside IN(...) as is, so it must be a comma-separated list such as
    ''' GetStringFromGrid builds. The method returns False and shows a warning if any listed person
    ''' has a row with Status_TYPE=2 and Status_H=1.
    ''' </summary>
    Private Function InterimHokmBeingControl(ByVal vEMP As String) As Boolean
        Dim _DT As DataTable
        _DT = _clsPeople.Row.Select(" EMP IN(" & vEMP & ") AND  Status_TYPE=2 AND Status_H=1 ", " * ", "")
        If _DT.Rows.Count > 0 Then
            E_Error.MDL_MsgBox(" تعدادی از پرسنل انتخابی دارای حکم پیش نویس هستند. " & vbCrLf & " ابتدا احکام پیش نویس را حذف کنید ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Msg_TypeExclamation)
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Acts on every row now in grdPerson, meaning only the search results when a filter is
    ''' applied. IDs and EMPs are gathered in the same row order.
    ''' </summary>
    Private Sub CmdIssueHokmsAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdIssueHokmsAll.Click, TM_CmdIssueHokmsAll.Click
        Dim vPeo_ID As String = GetStringFromGrid(grdPerson, "ID")
        Dim vEMP As String = GetStringFromGrid(grdPerson, "EMP")
        If Not InterimHokmBeingControl(vEMP) Then
            Exit Sub
        End If
        If Hokm_Sodor(vPeo_ID, vEMP) Then
            MessageBox.Show(" همه احکام با موفقیت صادر شد")
            setData()
        End If
    End Sub
    ''' <summary>
    ''' Joins one field from every row. For EMP values 101, 102 and 103 it returns "101,102,103"; an
    ''' empty grid returns "".
    ''' </summary>
    Public Function GetStringFromGrid(ByVal _Gird As RALVELINDataGridView, ByVal FieldName As String) As String
        Dim i As Integer
        Dim vResult As String = ""
        For i = 0 To _Gird.RowCount - 1
            vResult = vResult & _Gird.Rows(i).Cells(FieldName).Value & ","
        Next
        If vResult <> "" Then
            vResult = vResult.Substring(0, vResult.Length - 1)
        End If
        Return vResult
    End Function
    ''' <summary>
    ''' Returns True only when the detail dialog closes with DialogResult.Yes. The dialog receives
    ''' this form's own _clsBaseinfo and _clsPeople instances.
    ''' </summary>
    Public Function Hokm_Sodor(ByVal vPeo_ID As String, ByVal vEMP As String) As Boolean
        Dim _Frm As New frmIssueHokm_DTL(vPeo_ID, vEMP, _clsBaseinfo, _clsPeople)
        If _Frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Marks all listed people definite with no confirmation and no prior check, showing a wait
    ''' overlay during the call.
    ''' </summary>
    Private Sub CmdDefiniteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDefiniteAll.Click, TM_CmdDefiniteAll.Click
        Dim EMP As String = GetStringFromGrid(grdPerson, "EMP")
        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        _clsPeople.HokmDefinite(EMP, True)
        Mdl_Wait_Remove(Me)
        setData()
    End Sub
    Private Sub cmdNotDefiniteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNotDefiniteAll.Click, TM_cmdNotDefiniteAll.Click
        Dim EMP As String = GetStringFromGrid(grdPerson, "EMP")
        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        ' The wait overlay is removed before the early exit; otherwise it would stay on screen
        ' after the refusal message.
        If Not ControlHokmInComputeSalary(EMP) Then
            Mdl_Wait_Remove(Me)
            Exit Sub
        End If
        _clsPeople.HokmDefinite(EMP, False)
        Mdl_Wait_Remove(Me)
        setData()
    End Sub
    Private Sub CmdIssueHokm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdIssueHokm.Click, TM_CmdIssueHokm.Click
        ' The person list is empty until a search when the form opens with 1000 or more people.
        If grdPerson.CurrentDataRow Is Nothing Then Exit Sub
        Dim Peo_ID As String = grdPerson.CurrentDataRow("ID")
        Dim EMP As String = grdPerson.CurrentDataRow("EMP")
        ' The person row index is saved here because setData and the detail dialog can move the
        ' selection.
        Dim SW_PEO As Integer = grdPerson.CurrentRowIndex
        Dim SW_hokm As Integer = grdHokms.CurrentRowIndex
        If Not InterimHokmBeingControl(EMP) Then
            Exit Sub
        End If
        ' After a decree is issued, reload, select the last decree, open its details, then put
        ' back the person row saved before the reload. The new decree is a draft, so drafts are
        ' listed.
        If Hokm_Sodor(Peo_ID, EMP) Then
            chBoxPishNevis.Checked = True
            setData()
            MessageBox.Show(" حکم برای پرسنل با شناسایی << " & EMP & " >>   با موفقیت صادر شد  ")
            If Not grdHokms.Rows.Length = 0 Then
                grdHokms.Grid.Row = grdHokms.Rows.Length - 1
            End If
            grdHokms.Focus()
            ' Passes cmdDetailsHokm as sender and Nothing as the event args. If that dialog
            ' returns Yes, CmdDefinite_Click runs for the current person.
            cmdDetailsHokm_Click(cmdDetailsHokm, Nothing)
            If SW_PEO > 0 Then
                grdPerson.Grid.Row = SW_PEO
            End If
            grdPerson.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the non-definite path, marking one person definite runs no salary check before the
    ''' call.
    ''' </summary>
    Private Sub CmdDefinite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDefinite.Click, TS_CmdDefinite.Click
        If grdPerson.CurrentDataRow Is Nothing Then Exit Sub
        Dim EMP As String = grdPerson.CurrentDataRow("EMP")
        _clsPeople.HokmDefinite(EMP, True)
        setData()
    End Sub

    ''' <summary>
    ''' Asks for confirmation twice: a general question first, then, if CtrlDefeniteHokm returns
    ''' rows, one naming the EMP.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click, TM_cmdDelete.Click
        If grdPerson.CurrentDataRow Is Nothing Then Exit Sub
        If E_Error.MDL_MsgBox("حذف شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Msg_Yes_No) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' No rows from CtrlDefeniteHokm means nothing is deleted; only a message is shown.
        If _clsPeople.CtrlDefeniteHokm(grdPerson.CurrentDataRow("EMP")).Rows.Count = 0 Then
            MessageBox.Show(" پرسنل با شناسایی   <<" & grdPerson.CurrentDataRow("EMP") & ">> ً" & vbCrLf & "  حکم پیش نویس ندارد ")
        Else
            If E_Error.MDL_MsgBox(" آیا مطمئن به حذف حکم پیش نویس   <<" & grdPerson.CurrentDataRow("EMP") & ">>" & " هستید؟  ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Msg_Yes_No) = _
            MsgBoxResult.Yes Then
                Dim EMP As String = grdPerson.CurrentDataRow("EMP")
                _clsPeople.DeleteHokm(EMP)
                setData()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A blank or whitespace-only result allows the action. Otherwise the message shows at most the
    ''' first 75 characters of the returned text, and False is returned.
    ''' </summary>
    Private Function ControlHokmInComputeSalary(ByVal vEMP As String) As Boolean
        Dim vResult As String
        vResult = _clsPeople.ControlHokmInComputeSalary(vEMP)
        If vResult.Trim = "" Then
            Return True
        Else
            E_Error.MDL_MsgBox(" حکم پرسنل ذیل در محاسبات حقوق اعمال شده است. " & vbCrLf & _
                               "بنابراین سیستم قادر به غیرقطعی سازی نیست  " & vbCrLf & _
                               Strings.Left(vResult, 75), RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Msg_Error)
            Return False
        End If
    End Function

    Private Sub cmdNotDefinite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNotDefinite.Click, TM_cmdNotDefinite.Click
        If grdPerson.CurrentDataRow Is Nothing Then Exit Sub
        Dim EMP As String = grdPerson.CurrentDataRow("EMP")
        If Not ControlHokmInComputeSalary(EMP) Then
            Exit Sub
        End If
        _clsPeople.HokmDefinite(EMP, False)
        setData()
    End Sub

    ''' <summary>
    ''' Uses the EMP list from all rows and asks for only one confirmation. If CtrlDefeniteHokm
    ''' returns no rows for the whole list, nothing is deleted.
    ''' </summary>
    Private Sub cmdDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click, TM_cmdDeleteAll.Click
        Dim EMP As String = GetStringFromGrid(grdPerson, "EMP")
        If _clsPeople.CtrlDefeniteHokm(EMP).Rows.Count = 0 Then
            MessageBox.Show("  تعدادی از پرسنل  " & vbCrLf & "  حکم پیش نویس ندارد ")
        Else
            If E_Error.MDL_MsgBox(" آیا مطمئن به حذف احکا م پیش نویس هستید؟  ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Msg_Yes_No) = MsgBoxResult.Yes Then
                _clsPeople.DeleteHokm(EMP)
                setData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both check boxes share this handler and do a full setData, which also reloads the person
    ''' list.
    ''' </summary>
    Private Sub chBoxPishNevis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chBoxPishNevis.CheckedChanged, chBoxQatee.CheckedChanged
        If isLoad Then
            setData()
        End If
    End Sub

    ''' <summary>
    ''' Both row positions are saved before the dialog and put back afterwards, because the reload
    ''' or the definite action inside may reset them. OK reloads; Yes marks the current person
    ''' definite, which also reloads.
    ''' </summary>
    Private Sub cmdDetailsHokm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetailsHokm.Click, TM_cmdDetailsHokm.Click
        If grdHokms.CurrentDataRow Is Nothing Then Exit Sub
        Dim w1 As Integer = grdPerson.CurrentRowIndex
        Dim w2 As Integer = grdHokms.CurrentRowIndex
        Dim _Frm As New frmDetailHokm(RALVELIN.BaseClass.Common.TypeMode.Edit, grdHokms.CurrentDataRow("ID"), True, True)
        Select Case _Frm.ShowDialog
            Case Windows.Forms.DialogResult.OK
                setData()
            Case Windows.Forms.DialogResult.Yes
                CmdDefinite_Click(sender, e)
            Case Else
        End Select
        ' The form is disposed explicitly, because a form shown with ShowDialog is not disposed
        ' when it closes.
        _Frm.Dispose()
        If w1 > 0 Then
            grdPerson.Grid.Row = w1
        End If
        If w2 > 0 Then
            grdHokms.Grid.Row = w2
        End If
    End Sub

    Private Sub PrintHokm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintHokm.Click, TM_PrintHokm.Click
        ' EMP is taken from the current record row, not the person grid, and is empty when no
        ' record row is current.
        Dim EMP As String = If(grdHokms.CurrentDataRow Is Nothing, "", grdHokms.CurrentDataRow("EMP"))
        Dim ds As DataSet
        If EMP.Trim = "" Then
            E_Error.MDL_MsgBox("پرسنلی برای چاپ حکم انتخاب نشده است", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Msg_TypeExclamation)
            Exit Sub
        End If
        ds = New DataSet()
        Dim DA_Hokm As SqlClient.SqlDataAdapter
        Dim DA_Mazaya As SqlClient.SqlDataAdapter
        Dim ReportTitle As String
        ' Both queries use the same Execute_DATE and EMP and fill the tables "Hokm" and
        ' "MazayaHokm" in one DataSet before the "HOKM" report loads. If the second fill fails, no
        ' report is shown.
        Mdl_DB_Open_Data(Me, ds, _clsReports.DS_InfoHokm(grdHokms.CurrentDataRow("Execute_DATE"), EMP), DA_Hokm, "Hokm")
        DA_Mazaya = New SqlClient.SqlDataAdapter
        If Not E_Data.Fill_Adapter(Me, DA_Mazaya, ds, _clsReports.DS_MazayaHokm(grdHokms.CurrentDataRow("Execute_DATE"), EMP), "MazayaHokm") Then Exit Sub
        ReportTitle = "حکم"
        Mdl_Reprot_Load(Me, ds, "HOKM", ReportTitle, "")
    End Sub

    ''' <summary>
    ''' Double-clicking a record opens the same detail dialog as the details button.
    ''' </summary>
    Private Sub grdHokms_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdHokms.DoubleClick
        cmdDetailsHokm_Click(cmdDetailsHokm, Nothing)
    End Sub

    ''' <summary>
    ''' The search button is the only way to fill the grids when startup skipped loading. setData
    ''' runs under the wait overlay.
    ''' </summary>
    Private Sub CMD_find_Click(sender As System.Object, e As System.EventArgs) Handles CMD_find.Click
        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        setData()
        Mdl_Wait_Remove(Me)
    End Sub
End Class
