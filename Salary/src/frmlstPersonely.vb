''' <summary>
''' Shows people in a read-only grid filled by SelPeo_PST_PP, and reloads it after each add, edit,
''' employee-number edit or delete. Add and edit open frmAddPersonely as a dialog and refresh only
''' on OK, and a grid double-click takes the edit path. Delete refuses when a record of
''' StatusType.Peoples exists for the current EMP. Built with vSelected true, the form shows
''' Cmd_Select, which sets DialogResult to OK.
''' </summary>
Public Class frmlstPersonely
    Private _clsPeople As New clsPeople
    Private _clsRowPeople As New clsPeople.clsRow
    Private isLoad As Boolean = False

    Public Sub New(ByVal vSelected As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Each column is given as header, data field and width joined by colons, with columns
        ' separated by semicolons, so EMP is shown 70 wide.
        grdLstPeople.Initialize2("شناسایی:EMP:70;نام:NAME:100;نام خانوادگی:FAMILY:150;عنوان پست:Post_Title:200;" & _
                                 "حوزه محل خدمت:HozeKhedmat_Title:200;نوع استخدام:TITLE:150", False)
        grdLstPeople.ReadOnlyAll = True
        Cmd_Select.Visible = vSelected
        setData()
    End Sub

    Private Sub setData()
        grdLstPeople.DataSource = _clsPeople.SelPeo_PST_PP()
    End Sub

    Private Sub DelPeople()
        ' Any matching row means this person already has a decree, as the warning says, so the
        ' method exits before asking to delete.
        Dim dt As DataTable = _clsRowPeople.Select(" Status_Type=" & StatusType.Peoples & " AND EMP=" & grdLstPeople.CurrentDataRow("EMP"), " * ", "")
        If dt.Rows.Count > 0 Then
            E_Error.MDL_MsgBox(" پرسنل مورد نظر دارای حکم می باشد، این پرسنل را نمی توانید حذف نمایید. ", Noe_Msgbox.Msg_Warning, "", Noe_Button.None)
            Exit Sub
        End If

        If E_Error.MDL_MsgBox(" آیا مطمئن به حذف پرسنل  <<" & grdLstPeople.CurrentDataRow("EMP") & ">>" & " هستید؟  ", Noe_Msgbox.Msg_YesNO, "", Noe_Button.None) = MsgBoxResult.Yes Then
            Dim StrError As String = _clsPeople.DelPeople(grdLstPeople.CurrentDataRow("EMP"))
            ' An empty or whitespace-only result means success; any other text is shown as the
            ' error.
            If StrError.Trim <> "" Then
                MessageBox.Show(" عملیات حذف با خطا مواجه شد " & vbCrLf & StrError)
            Else
                MessageBox.Show(" عملیات با موفقیت انجام شد ")
            End If
        End If
    End Sub


    Private Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        ' Add mode passes 0 and -1 where edit mode passes the current row's ID and EMP.
        Dim F As New frmAddPersonely(TypeMode.Add_New, 0, -1)
        If F.ShowDialog = DialogResult.OK Then
            setData()
        End If
    End Sub

    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        Dim F As New frmAddPersonely(TypeMode.Edit, grdLstPeople.CurrentDataRow("ID"), grdLstPeople.CurrentDataRow("EMP"))
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            setData()
        End If

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        DelPeople()
        ' The grid reloads even when the delete was refused or cancelled.
        setData()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Cmd_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Select.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Private Sub grdLstPeople_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLstPeople.DoubleClick
        CmdEdit_Click(Nothing, Nothing)
    End Sub
    Private Sub cmdEdit_EMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit_EMP.Click
        ' A False result from Mdl_User_FormS skips the dialog and leaves the grid as it is.
        If Mdl_User_FormS("frmEdit_EMP", True) = False Then Exit Sub
        Dim F As New frmEdit_EMP(grdLstPeople.CurrentDataRow("ID"))
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            setData()
        End If
    End Sub
End Class
