''' <summary>
''' Shows and prints one employee's salary slip for a chosen month. Frm_Load fills the year and
''' month combos and sets up the grid. Show loads the slip lines into the grid. Print fills a
''' two-table DataSet and opens the slip report with it. Both handlers need an employee chosen in
''' Z_SH1 and read the month from cboPayMonth.Tag.
''' </summary>
Public Class frm_BijackPrint
    Private _clsSalaryHeader As New clsSalaryHeader
    Private isLoad As Boolean = False

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Mdl_Month_Load(cboFinanceYear, cboPayMonth)
        grdBijack.Initialize2("کد:Code:60;شرح:Field_Frs_Name:250;مبلغ:Price:150:Num", False)
        ' isLoad is set last so that the month handler below skips any change events raised while
        ' Mdl_Month_Load fills the combos.
        isLoad = True
    End Sub

    Private Sub cboPayMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged
        If isLoad Then Mdl_Month_Tag(cboFinanceYear, cboPayMonth)
    End Sub

    ''' <summary>
    ''' Shows the salary lines of the slip (SP_SelBijackSalary) in the grid.
    ''' </summary>
    Public Sub CmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdShow.Click
        ' Val turns an empty or non-numeric ID into 0, which counts as no employee chosen.
        If Val(Z_SH1.z_ID) = 0 Then
            E_Error.EmptyError(Z_SH1, "پرسنل", "")
            Exit Sub
        End If
        grdBijack.DataSource = E_Data.ExecuteDataTable(_clsSalaryHeader.SelBijackSalary(Z_SH1.z_ID, cboPayMonth.Tag))
    End Sub

    ''' <summary>
    ''' The slip report "Salary_Bijack" reads tables BijackInfo (employee and month) and
    ''' BijackSalary (the salary lines).
    ''' </summary>
    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If Val(Z_SH1.z_ID) = 0 Then
            E_Error.EmptyError(Z_SH1, "پرسنل", "")
            Exit Sub
        End If
        Dim YearMonth As String = cboPayMonth.Tag
        Dim DS As New DataSet, Da As New SqlClient.SqlDataAdapter
        Try
            ' Both tables go into the same DataSet through the same adapter. If either helper
            ' returns False, the handler stops before the report is loaded.
            If Not Mdl_DB_Open_Data(Me, DS, _clsSalaryHeader.SelBijackInfo(Z_SH1.z_ID, YearMonth, TypeSalaryCompute.ComputeMonthly), Da, "BijackInfo") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, Da, DS, _clsSalaryHeader.SelBijackSalary(Z_SH1.z_ID, YearMonth), "BijackSalary") Then Exit Sub
            ' The title takes the month number from characters 6 and 7 of the tag and the year
            ' from its first four characters.
            Mdl_Reprot_Load(Me, DS, "Salary_Bijack", "فیش حقوقی " & Z_SH1.z_Text & " " & Mdl_Date_Mah(Val(Mid(YearMonth, 6, 2)), True) & " " & Strings.Left(YearMonth, 4))
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
