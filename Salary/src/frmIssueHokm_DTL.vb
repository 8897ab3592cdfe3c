Public Class frmIssueHokm_DTL
    Private _vPeo_ID As String
    Private _vEMP As String
    Private _clsPeople As clsPeople

    ''' <summary>
    ''' vPeo_ID and vEMP are comma lists of the chosen people (PEOPLE.ID and EMP), passed whole to
    ''' the issuing procedure. The dialog answers Yes once the decrees are issued.
    ''' </summary>
    Public Sub New(ByVal vPeo_ID As String, ByVal vEMP As String, ByVal _clsBaseinfo As clsBaseinfo, ByVal _clsPeople As clsPeople)
        InitializeComponent()
        _vPeo_ID = vPeo_ID
        _vEMP = vEMP
        Me._clsPeople = _clsPeople
        cboTypeHokm.Initialize(_clsBaseinfo.GetDomBaseInfo(RALVELIN.BaseClass.Common.DomBaseInfoPersonely.TypeHokm, "ID,TITLE"), "ID", "TITLE", False, "")
        txtExecuteDate.Text = MeDate
        txtIssueDate.Text = MeDate
    End Sub

    Private Sub chBoxContract_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chBoxContract.CheckedChanged
        txtHokm_Per.Enabled = chBoxContract.Checked
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If cboTypeHokm.SelectedIndex = -1 Then
            MessageBox.Show(" نوع حکم را انتخاب کنید ")
            cboTypeHokm.Focus()
            Exit Sub
        End If
        ' "/  /" is what an empty date box holds.
        If txtExecuteDate.Text.Trim = "/  /" Or txtIssueDate.Text.Trim = "/  /" Then
            MessageBox.Show(" تاریخ اجرا و تاریخ صدور را وارد کنید ")
            txtExecuteDate.Focus()
            Exit Sub
        End If
        ' Both calls open and close the "BT" transaction of E_Data themselves.
        Dim vError As String = ""
        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        If chBoxContract.Checked Then
            Try
                _clsPeople.ComputeContract(_vPeo_ID, _vEMP, txtExecuteDate.Text, txtIssueDate.Text, cboTypeHokm.SelectedValue, Val(txtHokm_Per.Text))
            Catch ex As Exception
                vError = ex.Message
            End Try
        Else
            vError = _clsPeople.ComputeHokm(_vPeo_ID, _vEMP, txtExecuteDate.Text, txtIssueDate.Text, cboTypeHokm.SelectedValue)
        End If
        Mdl_Wait_Remove(Me)
        If vError <> "" Then
            MessageBox.Show("عملیات صدور حکم با خطا مواجه شد" & vbCrLf & vError)
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
End Class
