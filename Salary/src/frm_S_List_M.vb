' Shows a grid of either Salary_Mission or Salary_Arrival rows for one pay year and month, joined
' to vwPEO_PST_Last, with the mode fixed by the constructor. The constructor fills the year and
' month combos from the current salary month and stores "yyyy/mm" in cboPayMonth.Tag, which both
' query builders read. SMA sends each reload to the mode's builder, and combo or group changes
' rebuild the Tag and call it again. The New, Edit and Delete buttons open detail forms or remove
' a row, then reload, and the builders hide those buttons while the Salary_Header status for the
' month blocks changes.
Imports RALVELIN.Data
Imports RALVELIN.Error
Imports RALVELIN.BaseClass
Imports RALVELIN.Public

Public Class frm_S_List_M
    ''' <summary>
    ''' Employee filter; when above zero, both queries are limited to this single PEO.EMP.
    ''' </summary>
    Dim EMP_Fish As Double
    Private _clsSalaryHeader As New clsSalaryHeader
    Private _clsBaseinfo As New clsBaseinfo

    ''' <summary>
    ''' Noe_Form and EMP_Fish are stored before any query runs, because SMA at the end of
    ''' construction reads both.
    ''' </summary>
    Sub New(ByVal Noe_Form As EN_Noe_Form, Optional ByVal EMP As Double = 0)
        Me.Noe_Form = Noe_Form
        EMP_Fish = EMP
        ' This call is required by the designer.
        InitializeComponent()
        ' The grid needs its connection before SMA calls MSH.Initialize.
        MSH.xCon = E_Data.Con
        Dim Current_YearMonth As String = _clsSalaryHeader.SalaryCurrentMonth()
        cboFinanceYear.Initialize(_clsBaseinfo.GetDomBaseInfo(45, " ID, TITLE "), "ID", "TITLE", False, "")
        ' The TITLE column is filtered by the first four characters of the current month, e.g.
        ' "1402/05" gives "1402", and the first match's ID is selected. This throws if no year row
        ' matches.
        cboFinanceYear.SelectedValue = CType(cboFinanceYear.DataSource, DataTable).Select("TITLE=" & Current_YearMonth.Substring(0, 4))(0)("ID")
        cboPayMonth.Initialize(_clsBaseinfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False, "")
        ' Characters 5–6 of "1402/05" are "05", and Val turns them into 5 to match the CODE
        ' column.
        cboPayMonth.SelectedValue = Val(Current_YearMonth.Substring(5, 2))
        cboPayMonth.Tag = Current_YearMonth
        SMA()
        ' Set last so that the SelectedValue assignments above do not fire the combo handler and
        ' rebuild the Tag early.
        isLoad = True
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub SMA()
        Select Case Noe_Form
            Case EN_Noe_Form.Mamoriat : SMA_Mamoriat()
            Case EN_Noe_Form.Vorod : SMA_Vorod()
        End Select
    End Sub
    Sub SMA_Mamoriat()
        Dim search1 As String = ""
        Dim YearMonth As String = cboPayMonth.Tag.ToString
        ' A nonzero group ID limits rows to the HozeKhedmat codes that Get_List_Groh returns for
        ' it.
        If Val(Z_Groh1.ID) <> 0 Then
            search1 = " AND HozeKhedmat in (" & Get_List_Groh(Me, Val(Z_Groh1.ID)) & ")"
        End If
        If EMP_Fish > 0 Then search1 = search1 & " AND PEO.EMP = " & EMP_Fish
        Dim SQLSTR As String = "Select ID_Mission as [کد],PEO.EMP as [شناسایی],NAME as [نام] ,FAMILY as [نام خانوادگی],Post_Title as [عنوان پست]," & _
               "HozeKhedmat_Title as [حوزه محل خدمت],Date_Start as [تاریخ شروع],Date_End as [تاریخ اتمام],Per_Roz as [تعداد روز],Per_Beytote as [بیتوته],Masafat as [مسافت] from vwPEO_PST_Last PEO "
        ' The month matches YearMonth exactly in the "yyyy/mm" form held in the Tag.
        SQLSTR = SQLSTR & "Inner Join Salary_Mission M On Peo.EMP = M.EMP " & search1 & " AND YearMonth ='" & YearMonth & "'"
        MSH.Initialize(SQLSTR, False, "", "")
        Dim Sh_Salary As Object = MDL_DB_Find_Data(Me, "Select Status_Mission from Salary_Header Where YearMonth ='" & YearMonth & "'")
        ' Any Status_Mission above zero in the month's header hides editing. A missing header
        ' gives Val zero, which keeps editing allowed.
        If Val(Sh_Salary) > 0 Then
            CmdNew.Visible = False
            CmdEdit.Visible = False
            cmdDelete.Visible = False
        Else
            CmdNew.Visible = True
            CmdEdit.Visible = True
            cmdDelete.Visible = True
        End If
    End Sub
    Sub SMA_Vorod()
        Me.Text = "ورود و خروج پرسنل"
        Dim search1 As String = ""
        Dim YearMonth As String = cboPayMonth.Tag.ToString
        If Val(Z_Groh1.ID) <> 0 Then
            search1 = " AND HozeKhedmat in (" & Get_List_Groh(Me, Val(Z_Groh1.ID)) & ")"
        End If
        If EMP_Fish > 0 Then search1 = search1 & " AND PEO.EMP = " & EMP_Fish
        Dim SQLSTR As String = "Select ID_Arrival as [کد],PEO.EMP as [شناسایی],NAME as [نام] ,FAMILY as [نام خانوادگی],Post_Title as [عنوان پست]," & _
               "HozeKhedmat_Title as [حوزه محل خدمت]"
        SQLSTR &= ",Date_Arrival as [تاریخ],Time_Start as [ساعت ورود],Time_End as [ساعت خروج] "
        ' The work-time column is computed per row by the database function Get_Time_Vorod.
        SQLSTR &= ",dbo.Get_Time_Vorod(ID_Arrival,1) as [کارکرد] "
        SQLSTR &= ",T_Ezafe as [اضافه],T_Kasr as [کسر]"
        SQLSTR = SQLSTR & "from vwPEO_PST_Last PEO "
        ' Arrivals have no YearMonth column, so the first seven characters of Date_Arrival are
        ' compared with the "yyyy/mm" Tag.
        SQLSTR = SQLSTR & "Inner Join Salary_Arrival M On Peo.EMP = M.EMP " & search1 & " AND left(Date_Arrival,7) ='" & YearMonth & "'"
        MSH.Initialize(SQLSTR, False, "", "")
        ' Printing is built only for mission rows, so its button is hidden in this mode.
        cmdPrint.Visible = False
        Dim Sh_Salary As Object = MDL_DB_Find_Data(Me, "Select Status from Salary_Header Where YearMonth ='" & YearMonth & "'")
        ' Only a header Status of exactly 27 hides editing. Any other value, or no header row,
        ' keeps the buttons visible.
        If Val(Sh_Salary) = 27 Then
            CmdNew.Visible = False
            CmdEdit.Visible = False
            cmdDelete.Visible = False
        Else
            CmdNew.Visible = True
            CmdEdit.Visible = True
            cmdDelete.Visible = True
        End If
    End Sub

    Private Sub Z_Groh1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Groh1.Z_KeyLost
        SMA()
    End Sub

    ''' <summary>
    ''' Unlike Z_KeyLost, this handler waits until construction has finished.
    ''' </summary>
    Private Sub Z_Groh1_Z_Change(ByVal sender As Object) Handles Z_Groh1.Z_Change
        If isLoad Then
            SMA()
        End If
    End Sub
    Private isLoad As Boolean = False
    Private Sub cboPayMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged
        If Not isLoad Then Exit Sub
        ' The month number comes from the list position, not the selected value, so the month list
        ' must be in month order. For example, index 2 gives 3, which is padded to "03", giving
        ' "1402/03", while index 10 gives "11" unpadded.
        cboPayMonth.Tag = cboFinanceYear.Text & "/" & IIf((cboPayMonth.SelectedIndex + 1) < 10, "0" & (cboPayMonth.SelectedIndex + 1).ToString, (cboPayMonth.SelectedIndex + 1))
        SMA()
    End Sub
    Enum EN_Noe_Form
        Mamoriat = 1
        Vorod = 2
    End Enum
    Dim Noe_Form As EN_Noe_Form

    ''' <summary>
    ''' Joins the named column of every grid row, not only checked ones. Values 5 and 9 give ",5,9",
    ''' and Mid drops the leading comma to give "5,9". With no rows, SCh stays Nothing and the
    ''' result is an empty string. Count_List returns the number of rows.
    ''' </summary>
    Public Function GetCheckedInGrid(ByVal Name_Column As String, Optional ByRef Count_List As Long = 0) As String
        Dim SCh As String
        SCh = Nothing
        Count_List = 0
        For Each GridEXRow As Janus.Windows.GridEX.GridEXRow In Me.MSH.Rows
            SCh = SCh & "," & GridEXRow.Cells(Name_Column).Value
            Count_List += 1
        Next
        Return Mid(SCh, 2)

    End Function
    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        CmdEdit_Click(CmdEdit, Nothing)
    End Sub

    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            CmdEdit_Click(CmdEdit, Nothing)
        End If
    End Sub
    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If Me.MSH.RowCount < 1 Then Exit Sub
        ' The first column holds the record ID, so rows with a zero or negative ID are ignored.
        Dim id As Double = Me.MSH.CurrentValue(0)
        If id > 0 Then
            If Not MDL_User_Delete() Then Exit Sub
            Select Case Noe_Form
                Case EN_Noe_Form.Mamoriat
                    ' The table and key column depend on the mode, and the list reloads only when
                    ' the helper reports a deletion.
                    If Mdl_MsgBox_Delete(Me, "Salary_Mission", "ID_Mission", Val(Me.MSH.CurrentDataRow(0))) Then
                        SMA()
                    End If
                Case EN_Noe_Form.Vorod
                    If Mdl_MsgBox_Delete(Me, "Salary_Arrival", "ID_Arrival", Val(Me.MSH.CurrentDataRow(0))) Then
                        SMA()
                    End If
            End Select

        End If
    End Sub


    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If Me.MSH.RowCount < 1 Then Exit Sub
        Dim DS As New DataSet, SQLSTR As String
        Dim SQLSTR1 = "Select * From Salary_Mission Where ID_Mission in("
        ' Collects the IDs from the column aliased from ID_Mission across all shown rows to build
        ' the IN list.
        SQLSTR = SQLSTR1 & GetCheckedInGrid("کد") & ")"
        Dim da As New SqlClient.SqlDataAdapter
        Dim ST_Groh As String = Get_List_Groh(Me, Val(Z_Groh1.ID))
        Try
            Mdl_DB_Open_Data(Me, DS, SQLSTR, da, "Salary_Mission")
            ' Adds a one-row Titr table holding the group text for the report, or an empty string
            ' when the group list is "-1". Single quotes are doubled so the text stays a valid SQL
            ' literal.
            If Not E_Data.Fill_Adapter(Me, da, DS, " Select case when '" & ST_Groh & "' = '-1' then '' else '" & Replace(Z_Groh1.Text, "'", "''") & "' end as [حوزه محل خدمت]", "Titr") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, da, DS, "Select * From vwPEO_PST_Last", "PEOPLE") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, da, DS, "Select * From PEOPLE_PROP", "PEOPLE_PROP") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, da, DS, "Select * From BaseInfo", "BaseInfo") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, da, DS, "Select * From BaseValue", "BaseValue") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, da, DS, "Select * From S_Workshop", "S_Workshop") Then Exit Sub
            ' The title uses the month from the Tag, the current salary month, and the year from
            ' the Tag's first four characters.
            Dim Titre As String = "لیست ماموریت کارکنان منتهی به " & MdlsDate.Mdl_Date_Mah(Me.cboPayMonth.Tag.ToString.Substring(5, 2), True) & " پرداختی در " & MdlsDate.Mdl_Date_Mah(_clsSalaryHeader.SalaryCurrentMonth.Substring(5, 2), True) & " سال " & Microsoft.VisualBasic.Left(Me.cboPayMonth.Tag.ToString, 4)
            Mdls_Report.Mdl_Reprot_Load(Me, DS, "Salary_Mission", Titre, "")
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
    End Sub
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If Not MDL_User_New() Then Exit Sub
        ' The permission check is keyed by the mode, so each mode is authorised separately.
        If Not MDL_User_FormS(If(Noe_Form = EN_Noe_Form.Vorod, Z_SH.Ze_Noe_Main.H_Vorod, Z_SH.Ze_Noe_Main.H_Mamoriat).ToString(), True) Then Exit Sub
        Dim Form_Emp As Object = Nothing
        Select Case Noe_Form
            ' A zero ID opens an empty detail form. Mission forms also get the year text and the
            ' 1-based month position.
            Case EN_Noe_Form.Mamoriat : Form_Emp = New frm_S_Mamoriat(0, Me.cboFinanceYear.Text, Me.cboPayMonth.SelectedIndex + 1)
            Case EN_Noe_Form.Vorod : Form_Emp = New frm_T_Vorod(0)
        End Select
        Dim Answer As MsgBoxResult = MDL_Form_Load(Me, Form_Emp, Nothing, Nothing, False, True)
        ' The new-record form is disposed and the list refreshed only when it returns Yes.
        If Answer = MsgBoxResult.Yes Then
            Form_Emp.Dispose()
            SMA()
        End If
    End Sub
    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If Me.MSH.RowCount < 1 Then Exit Sub
        Dim id As Double = Me.MSH.CurrentValue(0)
        If id > 0 Then
            If Not MDL_User_Edit() Then Exit Sub
            If Not MDL_User_FormS(If(Noe_Form = EN_Noe_Form.Vorod, Z_SH.Ze_Noe_Main.H_Vorod, Z_SH.Ze_Noe_Main.H_Mamoriat).ToString(), True) Then Exit Sub
            Dim Form_Emp As Object = Nothing
            Select Case Noe_Form
                ' The selected row's ID from column 0 is passed so the detail form loads that
                ' record.
                Case EN_Noe_Form.Mamoriat : Form_Emp = New frm_S_Mamoriat(Val(Me.MSH.CurrentDataRow(0)), Me.cboFinanceYear.Text, Me.cboPayMonth.SelectedIndex + 1)
                Case EN_Noe_Form.Vorod : Form_Emp = New frm_T_Vorod(Val(Me.MSH.CurrentDataRow(0)))
            End Select
            Dim Answer As MsgBoxResult = MDL_Form_Load(Me, Form_Emp, Val(Me.MSH.CurrentDataRow(0)), Nothing, False)
            If Answer = MsgBoxResult.Yes Then
                Form_Emp.Dispose()
                SMA()
            Else
                Form_Emp.Dispose()
                SMA()
            End If
        End If
    End Sub
End Class
