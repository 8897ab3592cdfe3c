''' <summary>
''' One decree: its heading (person, number, type, dates, status) and its items, the PEOPLE_PROP
''' fields of SystemType 2 shown as a card. A draft's items can be saved (OK); "make final" answers
''' Yes and the caller makes the person's decrees final.
''' </summary>
Public Class frmDetailHokm
    Private _clsPeople As New clsPeople
    Private PEO_ID As Long
    Private dtProp As DataTable

    ''' <summary>
    ''' vIsEdit lets a draft's items be saved; vIsDefinite offers "make final" for a draft.
    ''' </summary>
    Public Sub New(ByVal vMode As TypeMode, ByVal vID As Long, ByVal vIsEdit As Boolean, ByVal vIsDefinite As Boolean)
        InitializeComponent()
        PEO_ID = vID
        Dim Dt As DataTable = _clsPeople.SelPeo_Hokm("PEO.ID=" & vID, "PEO.*")
        Dim IsDraft As Boolean
        If Dt.Rows.Count > 0 Then
            With Dt.Rows(0)
                lblInfo.Text = "شناسایی: " & .Item("EMP").ToString & "   " & .Item("NAME").ToString & " " & .Item("FAMILY").ToString & vbCrLf &
                               "شماره حکم: " & .Item("Code_H").ToString & "   نوع حکم: " & .Item("TypeHokm_TITLE").ToString &
                               "   تاریخ اجرا: " & .Item("EXECUTE_DATE").ToString & "   تاریخ صدور: " & .Item("ISSUE_DATE").ToString &
                               "   وضعیت: " & .Item("STATUS_H_TITLE").ToString
                IsDraft = (Val(.Item("Status_H").ToString) = 1)
            End With
        End If
        CmdDefinite.Visible = vIsDefinite And IsDraft
        dtProp = _clsPeople.SelPEO_PROP("PEO_ID=" & vID, "*")
        If dtProp.Rows.Count = 0 Then dtProp.Rows.Add(dtProp.NewRow)
        Dim HasFields As Boolean = _clsPeople.InitCradgrdRALVELIN(dtProp, RALVELIN.BaseClass.Common.NatureFields.MAZ, grdProp)
        grdProp.Visible = HasFields
        Dim CanSave As Boolean = vIsEdit And IsDraft And HasFields
        CmdSave.Visible = CanSave
        grdProp.ReadOnlyAll = Not CanSave
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim vError As String = ""
        ' The grid has given up its edit when the Save button took the focus.
        dtProp.Rows(0).EndEdit()
        If _clsPeople.SavePeople_Prop(PEO_ID, dtProp.Rows(0), RALVELIN.BaseClass.Common.StatusPEOType.HokmPErsonnel, RALVELIN.BaseClass.Common.NatureFields.MAZ, vError) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            E_Error.MDL_MsgBox("عملیات ثبت با خطا مواجه شد" & vbCrLf & vError, Noe_Msgbox.Msg_Error)
        End If
    End Sub

    Public Sub CmdDefinite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDefinite.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
End Class
