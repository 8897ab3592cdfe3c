''' <summary>
''' Adds or edits a person: the PEOPLE row, its POST row and the personnel fields of PEOPLE_PROP
''' (All_Fields_Info rows of SystemType 1, shown as a card). Answers OK once saved.
''' </summary>
Public Class frmAddPersonely
    ''' <summary>
    ''' _clsPeople writes PEOPLE and PEOPLE_PROP, and _clsPost writes the person's POST row.
    ''' </summary>
    Private _clsPeople As New clsPeople
    Private _clsPost As New clsPost
    ''' <summary>
    ''' Decides whether Load fills the form from the database or from defaults, and whether Save
    ''' edits or inserts.
    ''' </summary>
    Private vMode As TypeMode
    ''' <summary>
    ''' Stays 0 for a new person until Insert returns the new ID, which the POST and PEOPLE_PROP
    ''' writes then use.
    ''' </summary>
    Private PEO_ID As Int64
    ''' <summary>
    ''' dtProp holds the single PEOPLE_PROP row bound to grdProp. HasFields records whether any
    ''' personnel field is shown.
    ''' </summary>
    Private dtProp As DataTable, HasFields As Boolean

    ''' <summary>
    ''' In Edit mode vID is the PEOPLE.ID; frm_Prv passes 0 there and the row's ID as the third
    ''' argument. A new person gets the next free EMP.
    ''' </summary>
    Public Sub New(ByVal vMode As TypeMode, ByVal vID As Object, ByVal vEMP As Object)
        InitializeComponent()
        Me.vMode = vMode
        ' For example, vID 12 gives PEO_ID 12, while vID 0 with vEMP 57 gives 57. In Add mode
        ' PEO_ID stays 0.
        If vMode = TypeMode.Edit Then PEO_ID = IIf(Val(vID) > 0, Val(vID), Val(vEMP))
        Dim Objbase As New clsBaseinfo
        ' Keyed by Code, not ID, so EMPLOYEE_NEZAM stores and reloads the domain-14 code.
        cboNezam.Initialize(Objbase.GetDomBaseInfo(14, " Code,TITLE"), "Code", "TITLE", False, "")
        cboPost.Initialize(Objbase.GetDomBaseInfo(19, " ID,TITLE"), "ID", "TITLE", False, "")
        cboStatus.Initialize(Objbase.GetDomBaseInfo(41, " ID,TITLE"), "ID", "TITLE", False, "")
        cboInsuranceType.Initialize(Objbase.GetDomBaseInfo(33, " ID,TITLE"), "ID", "TITLE", False, "")
        cboJobInsurance.Initialize(Objbase.GetDomBaseInfo(35, " ID,TITLE"), "ID", "TITLE", False, "")
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
        If vMode = TypeMode.Edit Then
            Call L_data()
        Else
            ' A new person gets the next EMP from Mdl_DB_Max_Data, today as start date, and active
            ' status.
            txtEMP.Text = Mdl_DB_Max_Data(Me, "PEOPLE", "EMP", 1)
            zStart.z_Text = MeDate
            cboStatus.SelectedValue = Pers_Active
        End If
        dtProp = _clsPeople.SelPEO_PROP("PEO_ID=" & PEO_ID, "*")
        ' With no stored row, an empty row is added so the grid has something to edit. Its Added
        ' state later makes Save write it.
        If dtProp.Rows.Count = 0 Then dtProp.Rows.Add(dtProp.NewRow)
        HasFields = _clsPeople.InitCradgrdRALVELIN(dtProp, RALVELIN.BaseClass.Common.NatureFields.PER, grdProp)
        ' Hidden when no personnel field is defined.
        grdProp.Visible = HasFields
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    Sub L_data()
        On Error GoTo L0
        ' If the PEOPLE row is missing, the form is left blank. Any error goes to Error_Box.
        Dim Dt As DataTable = _clsPeople.Row.Select(" ID=" & PEO_ID, " * ", "")
        If Dt.Rows.Count = 0 Then Exit Sub
        With Dt.Rows(0)
            txtEMP.Text = .Item("EMP").ToString
            txtName.Text = .Item("NAME").ToString
            txtFamily.Text = .Item("FAMILY").ToString
            txtFather.Text = .Item("FATHER_NAME").ToString
            txtMeli.Text = .Item("National_CODE").ToString
            txtMobile.Text = .Item("Mobile").ToString
            zBirth.z_Text = .Item("BIRTH_DATE").ToString
            ' GENDER is 1-based and the index is 0-based, so 2 selects index 1, and an empty value
            ' gives -1, meaning no selection.
            cboGender.SelectedIndex = Val(.Item("GENDER").ToString) - 1
            cboNezam.SelectedValue = MDL_Null_Load(.Item("EMPLOYEE_NEZAM"))
            cboStatus.SelectedValue = MDL_Null_Load(.Item("PersActive"))
            zStart.z_Text = .Item("StartWork").ToString
            zWorkshop.z_ID = .Item("WorkShopCODE").ToString
            txtBime.Text = .Item("Insurance_CODE").ToString
            cboInsuranceType.SelectedValue = MDL_Null_Load(.Item("InsuranceType"))
            cboJobInsurance.SelectedValue = MDL_Null_Load(.Item("TitleJobInsurance"))
            txtChild.Text = .Item("ChildNum").ToString
            txtCertificate.Text = .Item("CERTIFICATE_NO").ToString
            txtBirthLoc.Text = .Item("BIRTH_LOCATION").ToString
        End With
        ' Only the first POST row of the person is shown.
        Dt = _clsPost.Row.Select(" PEO_ID=" & PEO_ID, " * ", "")
        If Dt.Rows.Count > 0 Then
            cboPost.SelectedValue = MDL_Null_Load(Dt.Rows(0)("PST_TITLE"))
            zHoze.ID = Dt.Rows(0)("HozeKhedmat")
        End If
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        ' Checks run in order and stop at the first empty field. A failed check shows its message
        ' and falls through to the function's default False.
        If Val(txtEMP.Text) <= 0 Then
            E_Error.EmptyError(txtEMP, lblEMP.Text, "")
        ElseIf txtName.Text.Trim = "" Then
            E_Error.EmptyError(txtName, lblName.Text, "")
        ElseIf txtFamily.Text.Trim = "" Then
            E_Error.EmptyError(txtFamily, lblFamily.Text, "")
        ElseIf cboNezam.SelectedIndex < 0 Then
            E_Error.EmptyError(cboNezam, lblNezam.Text, "")
        ElseIf Val(zWorkshop.z_ID) = 0 Then
            E_Error.EmptyError(zWorkshop, zWorkshop.z_Caption, "")
        Else
            If vMode <> TypeMode.Edit Then
                ' A duplicate EMP blocks only when adding. Edits keep their EMP unchecked.
                If _clsPeople.Row.Select(" EMP=" & Val(txtEMP.Text), " ID ", "").Rows.Count > 0 Then
                    E_Error.MDL_MsgBox("این شناسایی قبلا ثبت شده است")
                    Return False
                End If
                Dim Msg As String = _clsPeople.CtrlNameDuplicate(txtName.Text, txtFamily.Text)
                ' A similar name only warns, and saving goes on if the user answers Yes.
                If Msg <> "" AndAlso E_Error.MDL_MsgBox(Msg & vbCrLf & " ثبت شود؟", Noe_Msgbox.Msg_Yes_No) <> MsgBoxResult.Yes Then Return False
            End If
            ' The grid has given up its edit when the Save button took the focus.
            dtProp.Rows(0).EndEdit()
            ' PEOPLE, POST and PEOPLE_PROP are written in one transaction, so any exception rolls
            ' all three back.
            E_Data.Begin_Transaction("BT")
            Try
                With _clsPeople.Row
                    .Emp = Val(txtEMP.Text)
                    .Name = txtName.Text.Trim
                    .Family = txtFamily.Text.Trim
                    .FatherName = txtFather.Text.Trim
                    .NationalCode = txtMeli.Text.Trim
                    .Mobile = txtMobile.Text.Trim
                    .BirthDate = zBirth.z_Text
                    ' Inverse of the load mapping: index 0 is stored as 1.
                    .Gender = cboGender.SelectedIndex + 1
                    .EmployeeNezam = cboNezam.SelectedValue
                    .Persactive = Val(cboStatus.SelectedValue)
                    .Startwork = zStart.z_Text
                    .WorkShopCODE = zWorkshop.z_ID
                    .InsuranceCode = txtBime.Text.Trim
                    .Insurancetype = Val(cboInsuranceType.SelectedValue)
                    .Titlejobinsurance = Val(cboJobInsurance.SelectedValue)
                    .Childnum = Val(txtChild.Text)
                    .CertificateNo = txtCertificate.Text.Trim
                    .BirthLocation = txtBirthLoc.Text.Trim
                    If vMode = TypeMode.Edit Then
                        .Edit(PEO_ID)
                    Else
                        .StatusType = RALVELIN.BaseClass.Common.StatusPEOType._PeopleCurrent
                        .Code_User = z_User.Code_User
                        ' The new ID is kept in PEO_ID for the POST and property rows below.
                        PEO_ID = .Insert()
                    End If
                End With
                With _clsPost.Row
                    .PeoId = PEO_ID
                    .PstTitle = Val(cboPost.SelectedValue)
                    .Hozekhedmat = Val(zHoze.ID)
                    ' The POST row is updated when the person already has one, and inserted
                    ' otherwise.
                    If .Select(" PEO_ID=" & PEO_ID, " ID ", "").Rows.Count > 0 Then
                        .Edit(" PEO_ID=" & PEO_ID)
                    Else
                        .Insert()
                    End If
                End With
                Dim vError As String = ""
                ' With no personnel fields an existing PEOPLE_PROP row has nothing to update.
                If (HasFields OrElse dtProp.Rows(0).RowState = DataRowState.Added) AndAlso Not _clsPeople.SavePeople_Prop(PEO_ID, dtProp.Rows(0), RALVELIN.BaseClass.Common.StatusPEOType._PeopleCurrent, RALVELIN.BaseClass.Common.NatureFields.PER, vError) Then Throw New Exception(vError)
                E_Data.Commit_Transaction("BT")
            Catch ex As Exception
                E_Data.RollBack_Transaction()
                E_Error.Error_Box(ex, Me, True, "", Nothing)
                Return False
            End Try
            Return True
        End If
    End Function

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The dialog answers OK only after a committed save. On failure the form stays open.
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
