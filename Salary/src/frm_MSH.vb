' A list form whose grid contents and linked edit form are chosen by the Noe_form value read in
' the constructor. SMA picks the case: it creates the matching edit form in MainFrmLoad and, when
' asked to refresh, calls one SMA_ routine that sets the query, title, width, MainTableName and
' MainCodeName, then loads the grid. New and Edit open MainFrmLoad, dispose it, and call SMA again
' to get a fresh instance. In select mode the caller sets MainIsSelect before the form loads and
' reads the chosen code from MdlsPoblic.MSH_Code.
Imports RALVELIN
Imports System.Drawing.Text
Imports RALVELIN.Public
Imports System.Windows
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Imports System.Data
Public Class frm_MSH
    Public Main_Noe As Z_SH.Ze_Noe_Main
    Public MainIsSelect As Boolean
    Private MainName As String
    Private MainTableName As String
    Private MainCodeName As String
    ''' <summary>
    ''' Untyped, so late bound. Holds the edit form built by SMA; New and Edit pass it to
    ''' MDL_Form_Load and dispose it, and the next SMA call replaces it.
    ''' </summary>
    Private MainFrmLoad
    '----------------------
    Private Noe_form As Z_SH.Ze_Noe_Main
    Private Structure Str_FND
        Dim Str As String
        Dim Is_Adad As Boolean
    End Structure
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    '----------------------
    Public Sub New()
        InitializeComponent()
        Call MdlsGraphic.Mdl_GraphicLoad(Me, Me.Name, 0)
        ' Read once here, so MdlsPoblic.pub_Noe_Form must be set before the form is constructed;
        ' later changes do not affect this instance.
        Noe_form = MdlsPoblic.pub_Noe_Form
        ' The connection is assigned before Load, so the MSH.Initialize calls made through SMA run
        ' against it.
        MSH.xCon = E_Data.Con
    End Sub
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs before cmdSelect.Visible is set, so MainIsSelect must be assigned between New and
        ' Show.
        Call SMA(True)
        cmdSelect.Visible = MainIsSelect
        MSH.Grid.Focus()
    End Sub

    Private Sub frm_MSH_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Keeps a wider minimum when the select button is shown: 650 pixels with it, 550 without.
        If cmdSelect.Visible And Width < 650 Then
            Width = 650
        ElseIf Not cmdSelect.Visible And Width < 550 Then
            Width = 550
        End If
    End Sub
    ''' <summary>
    ''' A double click picks the row in select mode and opens it for editing otherwise.
    ''' </summary>
    Private Sub MSH_DoubleClick(sender As Object, e As EventArgs) Handles MSH.DoubleClick
        If cmdSelect.Visible = True Then
            cmdSelect_Click(cmdSelect, Nothing)
        Else
            CmdEdit_Click(CmdEdit, Nothing)
        End If
    End Sub
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Ctrl+Enter always routes to select. In list mode cmdSelect_Click exits on its
            ' guards, so Ctrl+Enter does nothing there, while a plain Enter opens the editor.
            If e.Control Then
                cmdSelect_Click(cmdSelect, Nothing)
            Else
                If cmdSelect.Visible = True Then
                    cmdSelect_Click(cmdSelect, Nothing)
                Else
                    CmdEdit_Click(CmdEdit, Nothing)
                End If
            End If
        End If
    End Sub
    Public Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        ' Both checks are needed because Enter and double click call this handler directly, not
        ' only through the button.
        If Not cmdSelect.Visible Then Exit Sub
        If Not MainIsSelect Then Exit Sub
        If MSH.RowCount < 1 Then Exit Sub
        If MSH.CurrentValue(0) = Nothing Then Exit Sub

        ' The code goes out through a shared module value. The caller reads it after DialogResult
        ' OK, which also closes a form shown modally.
        MdlsPoblic.MSH_Code = CInt(MSH.CurrentValue(0))
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Public Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If MSH.RowCount < 1 Then Exit Sub
        ' Rows with a zero or negative code are skipped, matching the "> 0" filters in the SMA_
        ' queries.
        If MSH.CurrentValue(0) <= 0 Then Exit Sub
        If Not MdlUser.Mdl_User_Delete() Then Exit Sub
        ' Uses the table and key names set by the last SMA_ routine. The grid is reloaded only
        ' when the delete dialog reports success.
        If MdlsDataBank.Mdl_MsgBox_Delete(Me, MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0)), "", "", True) Then Call SMA(True)
    End Sub
    Private Sub TMI_New_Click(sender As Object, e As EventArgs) Handles TMI_Print.Click, TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click
        ' Menu items are matched by control name and forward to the button handlers, so the
        ' permission checks and row guards are shared.
        Select Case sender.name
            Case TMI_Delet.Name : Call cmdDelete_Click(cmdDelete, Nothing)
            Case TMI_Edit.Name : Call CmdEdit_Click(CmdEdit, Nothing)
            Case TMI_New.Name : Call CmdNew_Click(CmdEdit, Nothing)
            Case TMI_Print.Name : Call cmdPrint_Click(CmdEdit, Nothing)
        End Select
    End Sub
    Private Sub CMS_Opening(sender As Object, e As CancelEventArgs) Handles CMS.Opening
        ' Items are disabled to mirror hidden or disabled buttons; nothing here enables them
        ' again.
        If Not CmdEdit.Enabled Or Not CmdEdit.Visible Then TMI_Edit.Enabled = False
        If Not CmdNew.Enabled Or Not CmdNew.Visible Then TMI_New.Enabled = False
        If Not cmdDelete.Enabled Or Not cmdDelete.Visible Then TMI_Delet.Enabled = False
        If Not cmdPrint.Enabled Or Not cmdPrint.Visible Then TMI_Print.Enabled = False
    End Sub
    Public Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim RF As Long = Val(MSH.CurrentDataRow(0))
        Dim Ds As New DataSet
        Dim Where_Tables, Where_Master As String
        Where_Tables = ""
        Where_Master = ""

        Dim SDA_Det As New SqlDataAdapter

    End Sub
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If Not Mdl_User_New() Then Exit Sub
        ' Two permission checks run in turn: the general new right, then the right for this form
        ' kind.
        If Not MdlUser.Mdl_User_FormS(Noe_form.ToString, True) Then Exit Sub

        ' Nothing as the code argument opens the edit form with no existing record. On Yes the
        ' grid is requeried; otherwise SMA(False) only rebuilds MainFrmLoad.
        If Mdls_Zaldelor.MDL_Form_Load(Me, MainFrmLoad, Nothing, Nothing, False, True) = Windows.Forms.DialogResult.Yes Then
            MainFrmLoad.Dispose()
            Call SMA(True)
        Else
            MainFrmLoad.Dispose()
            Call SMA(False)
        End If
    End Sub
    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If MSH.RowCount < 1 Then Exit Sub
        If MSH.CurrentValue(0) <= 0 Then Exit Sub
        If Not Mdl_User_Edit() Then Exit Sub
        If Not MdlUser.Mdl_User_FormS(Noe_form.ToString, True) Then Exit Sub
        ' Same flow as CmdNew_Click, but the first cell of the current row is passed, so the edit
        ' form opens that record.
        If Mdls_Zaldelor.MDL_Form_Load(Me, MainFrmLoad, Val(MSH.CurrentDataRow(0)), Nothing, False, True) = Windows.Forms.DialogResult.Yes Then
            MainFrmLoad.Dispose()
            Call SMA(True)
        Else
            MainFrmLoad.Dispose()
            Call SMA(False)
        End If
    End Sub
    Public Sub SMA(ByVal IsRefresh As Boolean)
        ' Print is hidden on every call, whether or not the grid is refreshed.
        Me.cmdPrint.Visible = False
        ' Any error in the case code or the SMA_ routines lands at L0 and is shown with the name
        ' "SMA_" plus the window title.
        On Error GoTo L0
        ' A Noe_form value without a case leaves the grid and MainFrmLoad unchanged.
        Select Case Noe_form
            Case Z_SH.Ze_Noe_Main.zn_ST_User
                MainFrmLoad = New frm_ST_User
                If IsRefresh Then Call SMA_S_User()

            Case Z_SH.Ze_Noe_Main.zn_ST_Monasebat
                MainFrmLoad = New frm_ST_Taghvim
                If IsRefresh Then Call SMA_ST_Monasebat()
            Case Z_SH.Ze_Noe_Main.zn_SMS_Panel
                MainFrmLoad = New frm_SMS_Panel
                If IsRefresh Then Call SMA_SMS_Panel()
            Case Z_SH.Ze_Noe_Main.S_Perssnel
                ' This edit form takes its mode and two zero arguments at construction.
                MainFrmLoad = New frmAddPersonely(RALVELIN.BaseClass.Common.TypeMode.Add, 0, 0)
                If IsRefresh Then Call SMA_Personel()
            Case Z_SH.Ze_Noe_Main.H_Shobe
                If IsRefresh Then Call SMA_Shobe()
            Case Z_SH.Ze_Noe_Main.S_Workshop
                MainFrmLoad = New frm_WorkShop
                If IsRefresh Then Call SMA_Workshop()
        End Select
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "SMA_" & Me.Text, True, "")
    End Sub

    Public Sub SMA_ST_Monasebat()
        Dim SS As String
        ' Each SMA_ routine sets MainTableName and MainCodeName for cmdDelete_Click, then loads
        ' the grid with this query through MSH.Initialize.
        SS = "Select ID_STG,right(Date_STG,5),Name_Noe_STG,Name_Noe_Tatil,Matn From ST_Taghvim Where ID_STG > 0 "
        MainTableName = "ST_Taghvim"
        MainCodeName = "ID_STG"
        MainName = "SMA_ST_Monasebat"
        Me.Text = "تعريف مناسبتها"
        Me.Width = 600
        Call MSH.Initialize(SS, False, "", "")
    End Sub
    Public Sub SMA_S_User()
        Dim SS As String
        SS = "Select Code_User as [كد كاربر],Name_User as [نام كاربر] From User_Setting Where Code_User > 0 "
        MainTableName = "User_Setting"
        MainCodeName = "Code_User"
        MainName = "SMA_S_User"
        Me.Text = "تعريف كاربران"
        Me.Width = 800
        Call MSH.Initialize(SS, False, "", "")
    End Sub
    Public Sub SMA_SMS_Panel()
        Dim SS As String
        SS = "SELECT Code_IPn as [كد],Name_IPn as [عنوان پنل] FROM SMS_I_Panel Where BGN > 0  "
        MainTableName = "SMS_I_Panel"
        MainCodeName = "Code_IPn"
        MainName = "SMA_SMS_Panel"
        Me.Text = "تعريف پنل اينترنتي"
        Me.Width = 800
        Call MSH.Initialize(SS, False, "", "")
    End Sub
    Public Sub SMA_Personel()
        Dim SS As String
        SS = "Select EMP as [شناسایی],NAME as [نام] ,FAMILY as [نام خانوادگی],Post_Title as [عنوان پست],HozeKhedmat_Title as [حوزه محل خدمت],B.TITLE as [نوع استخدام] " &
            "from vwPEO_PST_Last P inner Join BaseInfo B On B.Code = P.EMPLOYEE_NEZAM AND DOMI_ID = 14 "
        MainTableName = "vwPEO_PST_Last"
        MainCodeName = "ID"
        MainName = "SMA_Personel"
        Me.Text = "لیست پرسنل"
        Me.Width = 900
        ' New, edit and delete are hidden, so this list is only viewed or used for selection.
        CmdEdit.Visible = False
        CmdNew.Visible = False
        cmdDelete.Visible = False
        Call MSH.Initialize(SS, False, "", "")
    End Sub
    Public Sub SMA_Shobe()
        Dim SS As String
        SS = "Select Code_S_Groh as[کد] ,dbo.Get_S_Groh_S(Code_S_Groh,1) as [مرکز],Name_S_Groh as [شعبه] from S_Groh Where Code_S_GH > 0 Order By Code_S_GH "
        MainTableName = "S_Groh"
        MainCodeName = "Code_S_Groh"
        MainName = "SMA_Shobe"
        Me.Text = "لیست واحد های سازمانی"
        Me.Width = 900
        CmdEdit.Visible = False
        CmdNew.Visible = False
        cmdDelete.Visible = False
        Call MSH.Initialize(SS, False, "", "")
        ' Gives the three query columns widths of 100, 300 and 300.
        MSH.Resize_Grid("100,300,300")
        ' Groups rows by the second query column, then expands every group so all rows stay
        ' visible.
        MSH.Grid.RootTable.Groups.Add(MSH.Columns(1))
        MSH.Grid.ExpandGroups()
    End Sub
    Public Sub SMA_Workshop()
        Dim SS As String
        SS = "Select Code_Workshop as[کد] ,Name_Workshop as [نام کارگاه],Kar_Workshop as [نام کارفرما] from S_Workshop Where Code_Workshop > 0 Order By Code_Workshop "
        MainTableName = "S_Workshop"
        MainCodeName = "Code_Workshop"
        MainName = "SMA_Workshop"
        Me.Text = "لیست کارگاهها"
        Me.Width = 900
        Call MSH.Initialize(SS, False, "", "")
        MSH.Resize_Grid("100,300,300")
    End Sub

    ''' <summary>
    ''' Only the user list sends a message; other form kinds do nothing.
    ''' </summary>
    Public Sub cmdSMS_Click(sender As Object, e As EventArgs) Handles cmdSMS.Click
        Select Case Noe_form
            Case Z_SH.Ze_Noe_Main.zn_ST_User
                ' User_Setting holds no mobile number, so the message form opens with the number to be typed.
                If MSH.CurrentDataRow Is Nothing Then Exit Sub
                ' The first cell of the current row is passed as the target code, with Nothing as
                ' the last argument.
                Mdls_SMS.Mdl_SMS_One_Send(Me, Val(MSH.CurrentDataRow(0)), Nothing)
        End Select
    End Sub

    Private Sub cmdEmail_Click(sender As Object, e As EventArgs) Handles cmdEmail.Click
        Select Case Noe_form
            Case Z_SH.Ze_Noe_Main.zn_ST_User
        End Select
    End Sub

End Class
