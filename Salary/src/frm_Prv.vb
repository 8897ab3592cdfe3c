' A preview window that lists the rows of a temporary table or view in the MSH grid, with the
' query, buttons, edit dialog and printed report all chosen by the Zen_Noe_Prv mode given to the
' constructor. Load calls SMA, which sends control to one SMA_ method per mode; each method sets
' the buttons and width, then builds a SELECT over Name_tmp_Report. Select opens an edit dialog
' for the current row and reloads the grid when it returns OK or Yes. Detail in People mode
' creates a view of one person's salary rows and shows it in a nested frm_Prv in PeopleDtl mode.
' Print fills a DataSet with the table plus lookup tables and loads a named report.
Imports RALVELIN
Public Class frm_Prv

#Region " Var Form "
    ''' <summary>
    ''' In the shown code this is used only to build the MazayaHokm query when printing in Hokm
    ''' mode.
    ''' </summary>
    Private _clsReports As New clsReports

    Private MainName As String
    ''' <summary>
    ''' Optional and Nothing by default; passed to SMA after an edit dialog returns OK or Yes.
    ''' </summary>
    Private SQL_Report As String
    ''' <summary>
    ''' Every grid and print query reads from this object, and its name is concatenated straight
    ''' into the SQL text.
    ''' </summary>
    Private Name_tmp_Report As String
    ''' <summary>
    ''' Decides the query, which buttons show, which edit dialog opens and which report prints.
    ''' </summary>
    Private Noe_form As Zen_Noe_Prv

#End Region

#Region " Load And Close Form "
    ''' <summary>
    ''' The caption becomes the form title. The grid connection is assigned after
    ''' InitializeComponent because MSH only exists once that call has run.
    ''' </summary>
    Public Sub New(ByVal Noe_form As Zen_Noe_Prv, _
                   ByVal Caption As String, _
                   ByVal Name_tmp_Report As String, _
                   Optional ByVal SQL_Report As String = Nothing)

        Me.Noe_form = Noe_form
        Me.Name_tmp_Report = Name_tmp_Report
        Me.SQL_Report = SQL_Report

        InitializeComponent()

        '*** Form Caption
        Me.Text = Caption
        '*** End Form Caption

        ' Add any initialization after the InitializeComponent() call.
        MSH.xCon = E_Data.Con
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Close()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lbl_Error.Text = ""

        ' The first load passes an empty string, while reloads after an edit pass SQL_Report.
        SMA("")
        Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub
    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        Call cmdSelect_Click(cmdSelect, Nothing)
    End Sub

    ''' <summary>
    ''' Ctrl+Enter and plain Enter end the same way, because cmdSelect_Click itself exits when the
    ''' button is hidden.
    ''' </summary>
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If e.Control Then
                Call cmdSelect_Click(cmdSelect, Nothing)
            Else
                If cmdSelect.Visible Then
                    Call cmdSelect_Click(cmdSelect, Nothing)
                Else
                End If
            End If
        End If
    End Sub
#End Region


#Region " Select Form "

    Public Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim ID As String = ""

        ' These guards stop the handler in modes that hide the button and when there is no current
        ' row.
        If cmdSelect.Visible = False Then Exit Sub
        If MSH.RowCount = 0 Then Exit Sub
        If MSH.CurrentDataRow Is Nothing Then Exit Sub

        ' Column 0 is the [کد] ID column in both the Hokm and People queries.
        ID = MSH.CurrentDataRow.Item(0)
        Select Case Noe_form
            Case Zen_Noe_Prv.zn_Hokm


                ' CLng throws if the ID cell is not numeric. The People dialog takes the ID as
                ' text with 0 as its second argument.
                Dim frm As New frmDetailHokm(RALVELIN.BaseClass.Common.TypeMode.Edit, CLng(ID), True, True)
                Select Case frm.ShowDialog()
                    Case DialogResult.OK, DialogResult.Yes
                        ' Only OK or Yes reloads the grid, so edits appear; any other result
                        ' leaves the rows as they were.
                        Call SMA(SQL_Report)
                End Select
            Case Zen_Noe_Prv.zn_People
                Dim frm As New frmAddPersonely(RALVELIN.BaseClass.Common.TypeMode.Edit, 0, ID)
                Select Case frm.ShowDialog()
                    Case DialogResult.OK, DialogResult.Yes
                        Call SMA(SQL_Report)
                End Select
        End Select
    End Sub

    Private Sub cmd_Detail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Detail.Click
        Dim My_ID As Object

        If cmd_Detail.Visible = False Then Exit Sub
        If MSH.RowCount = 0 Then Exit Sub
        If MSH.CurrentDataRow Is Nothing Then Exit Sub

        ' Column 1 is EMP ([شناسایی]) in the People query, and it becomes the filter for the
        ' detail view.
        My_ID = MSH.CurrentDataRow.Item(1)

        Select Case Noe_form
            ' In Hokm mode Detail does nothing.
            Case Zen_Noe_Prv.zn_Hokm


            Case Zen_Noe_Prv.zn_People
                Dim TName As String
                Dim ReportStr As String

                Dim frm As frm_Prv = Nothing

                ' Gets a name with the "PX_" prefix, used for the view that is created below.
                TName = Mdls_Zaldelor.Get_TMP_Name("PX_", False)

                ' My_ID is formatted into the WHERE clause without quotes. The [تاریخ] alias must
                ' stay, because SMA_PeopleDtl orders by it.
                ReportStr = String.Format("Create View {0} AS " & vbCrLf & _
                                          "                SELECT " & vbCrLf & _
                                          "                 NAME AS [نام]" & vbCrLf & _
                                          "                ,FAMILY AS [نام خانوادگی]" & vbCrLf & _
                                          "                ,SH.YearMonth AS [تاریخ]" & vbCrLf & _
                                          "                ,SumEarning AS [حقوق و مزایا]" & vbCrLf & _
                                          "                ,SumReduce AS [جمع کسورات]" & vbCrLf & _
                                          "                ,SumLoan AS [جمع وامها]" & vbCrLf & _
                                          "                ,EarningPay AS [خالص پرداختی]" & vbCrLf & _
                                          "                FROM Salary_Details SD INNER JOIN Salary_Header SH ON SD.SH_ID = SH.ID " & vbCrLf & _
                                          "                INNER JOIN PEOPLE P ON SD.PEO_ID = P.ID" & vbCrLf & _
                                          "                WHERE SD.EMP = {1}", TName, My_ID)

                ' If creating the view fails, no child form is opened.
                If Not Mdl_DB_Sql_Command(Me, ReportStr, True, "") Then Exit Sub

                ' The Finally block disposes the child and runs Del_Filde on the view name even if
                ' the dialog throws.
                Try
                    frm = New frm_Prv(Zen_Noe_Prv.zn_PeopleDtl, Me.Text, TName, Nothing)
                    frm.ShowDialog(Me)
                Finally
                    If frm IsNot Nothing Then frm.Dispose()
                    Mdl_DB_Sql_Command(Me, " Del_Filde " & TName, True, "")
                End Try

        End Select
    End Sub

    ''' <summary>
    ''' cmdSelect is made visible first, so each mode method may hide it again. A mode that none of
    ''' the cases match leaves the grid unchanged.
    ''' </summary>
    Public Sub SMA(ByVal Sql_str As String)
        cmdSelect.Visible = True


        ' Any error in the mode methods goes to Error_Box, tagged with "SMA_" and the form
        ' caption.
        On Error GoTo ErrorHandler
        Select Case Noe_form
            Case Zen_Noe_Prv.zn_P_Users
                Call SMA_Users(Sql_str)
            Case Zen_Noe_Prv.zn_Hokm
                Call SMA_Hokm(Sql_str)
            Case Zen_Noe_Prv.zn_People
                Call SMA_People(Sql_str)
            Case Zen_Noe_Prv.zn_PeopleDtl
                Call SMA_PeopleDtl(Sql_str)
        End Select

        Exit Sub
ErrorHandler:
        E_Error.Error_Box(Err, Me, "SMA_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Joins the temporary table, aliased O, to User_Setting and keeps only rows where Code_User
    ''' &gt; 0. Cells 2 and 7 get combo filters; these indexes follow the SELECT column order
    ''' (Name_User and Matn_SU), so reordering columns means updating them.
    ''' </summary>
    Public Sub SMA_Users(ByVal Sql_str As String)
        MainName = "SMA_Users"
        cmdSelect.Visible = False
        Me.Width = 1000

        Dim StrSql As String = "Select ID_SU as [كد], O.Code_User as [كد كاربر],Name_User" & _
                        " as [نام كاربر],DTF as [تاريخ],Name_Com as [كامپيوتر],Time_Su as [ساعت],Code_SU as [كد حذفي],Matn_SU as [فرم],dbo.Get_User_OP(Noe_SU) as [عمليات] From " & Name_tmp_Report & " As O " & _
                        "Inner Join User_Setting U On O.Code_User = U.Code_User Where O.Code_User > 0"

        MSH.Initialize(StrSql, False, "", "")

        MSH.Grid.FilterRow.Cells(2).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(7).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
    End Sub

    ''' <summary>
    ''' Combo filters go on cells 4, 7 and 8, which are HozeKhedmat_Title, TypeHokm_TITLE and
    ''' STATUS_H_TITLE in this SELECT.
    ''' </summary>
    Public Sub SMA_Hokm(ByVal Sql_str As String)
        MainName = "SMA_Hokm"
        cmdSelect.Visible = True
        Me.Width = 1000

        Dim StrSql As String = "Select ID as [کد],EMP as [شناسایی],Name as [نام],Family as [نام خانوادگی],HozeKhedmat_Title as [حوزه محل خدمت],EXECUTE_DATE as [تاریخ اجرا],ISSUE_DATE as [تاریخ صدور],TypeHokm_TITLE as [نوع حکم],STATUS_H_TITLE as [وضعیت حکم] From " & Name_tmp_Report & " Order By EMP "

        MSH.Initialize(StrSql, False, "", "")

        MSH.Grid.FilterRow.Cells(4).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(7).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(8).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
    End Sub

    ''' <summary>
    ''' DISTINCT removes repeated rows from the source. Cell 4 is EXECUTE_DATE and cell 7 is
    ''' HozeKhedmat_Title, and both get combo filters. Detail is shown only in this mode.
    ''' </summary>
    Public Sub SMA_People(ByVal Sql_str As String)
        MainName = "SMA_People"
        cmdSelect.Visible = True
        cmd_Detail.Visible = True
        Me.Width = 1000

        Dim StrSql As String = "Select DISTINCT ID as [کد],EMP as [شناسایی],Name as [نام],Family as [نام خانوادگی],EXECUTE_DATE as [تاریخ اجرا],ISSUE_DATE as [تاریخ صدور],Post_Title as [پست سازمانی],HozeKhedmat_Title as [حوزه محل خدمت] From " & Name_tmp_Report & " Order By EMP "
        MSH.Initialize(StrSql, False, "", "")

        MSH.Grid.FilterRow.Cells(4).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(7).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
    End Sub

    ''' <summary>
    ''' Both buttons are hidden, so the detail grid cannot open dialogs. Select * returns the view's
    ''' columns in their declared order, newest date first.
    ''' </summary>
    Public Sub SMA_PeopleDtl(ByVal Sql_str As String)
        MainName = "SMA_PeopleDtl"
        cmdSelect.Visible = False
        cmd_Detail.Visible = False
        Me.Width = 1000

        Dim StrSql As String = "Select * From " & Name_tmp_Report & " ORDER BY [تاریخ] DESC "
        MSH.Initialize(StrSql, True, "3,6", "4,5")

    End Sub
#End Region

#Region " Print "
    ''' <summary>
    ''' Each branch loads the temporary table under a Persian table name, then adds lookup tables
    ''' through one shared adapter. If any Fill_Adapter fails, the handler exits before the report
    ''' loads. Modes other than Hokm and People print nothing.
    ''' </summary>
    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim DS_Report As New DataSet
        Select Case Noe_form
            Case Zen_Noe_Prv.zn_Hokm
                Call Mdl_DB_Open_Data(Me, DS_Report, "Select * From " & Name_tmp_Report, Nothing, "احکام")

                Dim D7 As New SqlClient.SqlDataAdapter
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, "Select * From PEOPLE_PROP", "PEOPLE_PROP") Then Exit Sub
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, "Select * From BaseInfo", "BaseInfo") Then Exit Sub
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, "Select * From BaseValue", "BaseValue") Then Exit Sub
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, "Select * From S_Workshop", "S_Workshop") Then Exit Sub

                ' The MazayaHokm table comes from a query built over the same temporary table
                ' name.
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, _clsReports.DS_MazayaHokm_All(Name_tmp_Report), "MazayaHokm") Then Exit Sub

                Call Mdl_Reprot_Load(Me, DS_Report, "Salary_Reports_Hokm", Me.Text, "")

            Case Zen_Noe_Prv.zn_People


                Call Mdl_DB_Open_Data(Me, DS_Report, "Select * From " & Name_tmp_Report, Nothing, "پرسنل")

                Dim D7 As New SqlClient.SqlDataAdapter
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, "Select * From PEOPLE_PROP", "PEOPLE_PROP") Then Exit Sub
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, "Select * From BaseInfo", "BaseInfo") Then Exit Sub
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, "Select * From BaseValue", "BaseValue") Then Exit Sub
                If Not E_Data.Fill_Adapter(Me, D7, DS_Report, "Select * From S_Workshop", "S_Workshop") Then Exit Sub

                Call Mdl_Reprot_Load(Me, DS_Report, "Salary_Reports_People", Me.Text, "")

        End Select
    End Sub
#End Region

#Region " Noe Form"
    ''' <summary>
    ''' The members have explicit values from 20 to 23.
    ''' </summary>
    Enum Zen_Noe_Prv
        zn_P_Users = 20
        zn_Hokm = 21
        zn_People = 22
        zn_PeopleDtl = 23
    End Enum
#End Region
End Class
