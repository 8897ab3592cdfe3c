Public Class frmDefineDomains
    Private _isDom As Boolean

    ''' <summary>
    ''' "DOM" shows the domain boxes (txtCode, txtTitle); "DOMITEM" shows the boxes of an item of
    ''' domain vDomId with its value and dates. With a row the boxes start from it (edit). The caller
    ''' reads the boxes after OK and saves them itself.
    ''' </summary>
    Public Sub New(ByVal vdr As DataRow, ByVal vType As String, ByVal vDomId As Int64)
        InitializeComponent()
        _isDom = (vType = "DOM")
        pnlDomain.Visible = _isDom
        pnlDomainItem.Visible = Not _isDom
        If _isDom Then Me.ClientSize = New Size(Me.ClientSize.Width, 165)
        If vdr Is Nothing Then Exit Sub
        If _isDom Then
            txtCode.Text = NVL(vdr("CODE"), "")
            txtTitle.Text = NVL(vdr("TITLE"), "")
        Else
            txtCodeItem.Text = NVL(vdr("CODE"), "")
            txtTitleItems.Text = NVL(vdr("TITLE"), "")
            txtValue.Text = NVL(vdr("VALUE"), "")
            txtFromDate.Text = NVL(vdr("From_Date"), "")
            txtToDate.Text = NVL(vdr("To_Date"), "")
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The callers convert the code with CLng, so it must be a number, and a title is needed.
        Dim _txtCode As TextBox = IIf(_isDom, txtCode, txtCodeItem)
        Dim _txtTitle As TextBox = IIf(_isDom, txtTitle, txtTitleItems)
        If Not IsNumeric(_txtCode.Text) Then
            MessageBox.Show(" کد نامعتبر است ")
            _txtCode.Focus()
            Exit Sub
        End If
        If _txtTitle.Text.Trim = "" Then
            MessageBox.Show(" عنوان را وارد کنید ")
            _txtTitle.Focus()
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
