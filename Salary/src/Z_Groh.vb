' A lookup control that pairs a numeric code box with a name box and a picker button, resolving
' each against a database table. Pressing Enter in the code box, leaving it, or setting ID all run
' L_data, which fetches the name for the code. Enter on a typed name resolves its code instead,
' and Enter on an empty box opens the frm_ST_Groh picker. Name_Table supplies both the table and
' its Name_/Code_ column names unless Get_Funtcion is set. Hosts learn of a selection through
' Z_Change and Z_KeyLost, and the SizeChanged handler arranges the parts with the caption at the
' right.
Imports RALVELIN.Error
Imports System.Windows.Forms
Public Class Z_Groh

    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_Change(ByVal sender As Object)

    Private xIS_NextFocus As Boolean = True
    Private xCaption_Visible As Boolean = True
    ''' <summary>
    ''' When non-empty, this expression replaces the table query in L_data, with each "@" replaced
    ''' by the numeric code.
    ''' </summary>
    Private cGet_Funtcion As String

    ''' <summary>
    ''' Used as a prefix as well as a table name, so the default reads column Name_C_Groh and
    ''' filters on Code_C_Groh.
    ''' </summary>
    Private Name_Table As String = "C_Groh"
    Private xName_Code_C_GH As String = "Code_S_GH"

    Public Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        ' Starts at zero, so the code below runs only if RecordGroh holds a positive value once
        ' the picker form has been constructed.
        Dim RecordGroh As Long

        Dim Frm_Groh As Object

        Frm_Groh = New frm_ST_Groh(zName_Table, RecordGroh, xName_Code_C_GH, Caption)

        If RecordGroh > 0 Then
            Me.txtCode.Text = RecordGroh

            L_data()
            RaiseEvent Z_Change(Me)
            ' A synthetic Enter key is raised so hosts can treat a picker choice the same as
            ' pressing Enter in the code box.
            RaiseEvent Z_KeyLost(Me, New KeyPressEventArgs(Chr(13)))
        End If
    End Sub

    Public Property Caption() As String
        Get
            Return Me.Label1.Text
        End Get
        Set(ByVal Value As String)
            Me.Label1.Text = Value
            ' Layout depends on Label1's width and on whether its text is empty, so it is
            ' recalculated here.
            Me.Z_Select_SizeChanged(Me, Nothing)
        End Set
    End Property
    Public Property ID() As Object
        Get
            Return txtCode.Text
        End Get
        Set(ByVal value As Object)
            ' A Nothing value is ignored, which keeps the current code and name.
            If Not (value Is Nothing) Then
                Me.txtCode.Text = MDL_Null_Load(value)
                Call L_data()
            End If
        End Set
    End Property
    Public Overrides Property Text() As String
        Get
            Return Me.txtName.Text
        End Get
        Set(ByVal value As String)
            Me.txtName.Text = value
        End Set
    End Property

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus
        On Error Resume Next
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus
        On Error Resume Next
        Mdl_LostFocus(sender, True)
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress
        MDL_Num_Adad(e, "")
        ' Enter with no code opens the picker; otherwise the name is looked up and Z_KeyLost fires
        ' before focus moves on.
        If e.KeyChar = Chr(13) Then
            If Me.txtCode.Text = "" Then
                CmdSelect_Click(CmdSelect, Nothing)
            Else
                L_data()
                RaiseEvent Z_KeyLost(Me, e)
                If xIS_NextFocus Then
                    Me.FindForm.SelectNextControl(Me.FindForm.ActiveControl, True, True, True, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' txtCode.LostFocus also has the handler above, so leaving the box both runs Mdl_LostFocus and
    ''' refreshes the name.
    ''' </summary>
    Private Sub Z_Select_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus
        L_data()
    End Sub

    Private Sub Z_Select_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Dim LngCaption As New Long

        CmdSelect.Top = (Me.Height - CmdSelect.Height) / 2
        txtCode.Top = (Me.Height - txtCode.Height) / 2
        txtName.Top = (Me.Height - txtName.Height) / 2
        Label1.Top = (Me.Height - Label1.Height) / 2

        LngCaption = Label1.Width
        ' With the caption hidden, its width is left out of the space the two boxes share.
        If xCaption_Visible = False Then LngCaption = 0

        ' Example with Width 300, Label1 60 and CmdSelect 20: the free width is 218, so the code
        ' box gets 44 after rounding and the name box 174.
        txtCode.Width = ((Me.Width - LngCaption - CmdSelect.Width - 2) * 0.2)
        txtName.Width = ((Me.Width - LngCaption - CmdSelect.Width - 2) * 0.8)
        ' With no caption, the code box takes what the name box leaves and sits flush right. With
        ' Width 300 and a hidden caption, that gives 56 at Left 244.
        If (Label1.Text = "") Or xCaption_Visible = False Then
            txtCode.Width = (Me.Width - txtName.Width - CmdSelect.Width - 2)
            txtCode.Left = Me.Width - txtCode.Width

        Else

            ' With a caption, the code box is recalculated with a 15-pixel margin (205 × 0.2 = 41
            ' in the example) and the label is placed 5 pixels past it.
            txtCode.Width = ((Me.Width - Label1.Width - CmdSelect.Width - 15) * 0.2)
            txtCode.Left = txtName.Width + txtName.Left + 1
            Label1.Left = txtCode.Width + txtCode.Left + 5
        End If
        ' When the control is too narrow for a usable code box, the name box collapses to zero
        ' width and the code box takes all the remaining space.
        If txtCode.Width < 20 Then
            txtName.Width = 0
            txtCode.Width = (Me.Width - Label1.Width - CmdSelect.Width - 15)
            txtCode.Left = 41
        End If
    End Sub

    Private Sub Z_SH_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If sender.enabled = False Then
            Me.txtName.BackColor = SystemColors.ButtonFace
            Me.CmdSelect.BackColor = Color.LightSlateGray
        Else
            Me.txtName.BackColor = Me.txtCode.BackColor
            Me.CmdSelect.BackColor = Graphic_Color_Back
        End If
    End Sub
    Public Sub Clear()
        txtCode.Clear()
        txtName.Clear()
        RaiseEvent Z_Change(Me)
    End Sub

    Private Sub CmdSelect_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSelect.LostFocus
        L_data()
    End Sub

    ''' <summary>
    ''' Val makes the code numeric in the query; for example, code 7 with Get_Funtcion "F(@)" runs
    ''' "Select dbo.F(7)".
    ''' </summary>
    Private Sub L_data()
        If txtCode.Text = "" Then Exit Sub

        If Len(cGet_Funtcion) = 0 Then
            Me.txtName.Text = MDL_DB_Find_Data(Me.FindForm, "Select Name_" & Name_Table & " From " & Name_Table & " Where Code_" & Name_Table & " = " & Val(txtCode.Text))
        Else
            Me.txtName.Text = MDL_DB_Find_Data(Me.FindForm, "Select dbo." & Replace(cGet_Funtcion, "@", Val(txtCode.Text)))
        End If

        ' If no name comes back, the code is cleared so the control never shows a code without a
        ' name.
        If txtName.Text = "" Then txtCode.Text = Nothing
        ToltHelp.SetToolTip(CmdSelect, txtName.Text)
    End Sub
    Public Property zName_Table() As String
        Get
            Return Name_Table
        End Get
        Set(ByVal value As String)
            Name_Table = value
        End Set
    End Property
    Public Property Name_Code_C_GH() As String
        Get
            Return xName_Code_C_GH
        End Get
        Set(ByVal Value As String)
            xName_Code_C_GH = Value
        End Set
    End Property
    Public Property Get_Funtcion() As String
        Get
            Return cGet_Funtcion
        End Get
        Set(ByVal Value As String)
            cGet_Funtcion = Value
        End Set
    End Property
    Public Function Check_Validate() As Boolean
        ' Val("") is 0, so an empty code fails validation just like a missing name, and a message
        ' box is shown.
        If Val(txtCode.Text) = 0 Or txtName.Text = "" Then
            E_Error.MDL_MsgBox("لطفا اطلاعات را کامل کنید", RALVELIN_Error.Noe_Msgbox.Information_Msgbox, "", RALVELIN_Error.Noe_Button.OK_Button)
            Return False
        Else
            Return True
        End If
    End Function
    Public Property Caption_Visible() As Boolean
        Set(ByVal value As Boolean)
            Me.Label1.Visible = value
            xCaption_Visible = value
            Z_Select_SizeChanged(Me, Nothing)
        End Set
        Get
            Return xCaption_Visible
        End Get
    End Property
    Public Property IS_NextFocus() As Boolean
        Set(ByVal Value As Boolean)
            xIS_NextFocus = Value
        End Set
        Get
            Return xIS_NextFocus
        End Get
    End Property


    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        Dim ac As System.Windows.Forms.AutoCompleteStringCollection
        Dim Dt As System.Data.DataTable
        Dim i As Long

        ac = New Global.System.Windows.Forms.AutoCompleteStringCollection
        Dt = New System.Data.DataTable

        ' The source is reset first, so if the query fails the box is left with no suggestions
        ' rather than a stale list.
        txtName.AutoCompleteCustomSource = Nothing

        ' Names are trimmed with ltrim to match the trimmed comparison used when Enter is pressed
        ' in the name box.
        If Mdl_DB_Open_Data(Me.ParentForm, Dt, "Select ltrim(Name_" & Name_Table & ") From " & Name_Table & " Where Code_" & Name_Table & " > 0 ") = False Then Exit Sub
        If Dt.Rows.Count > 0 Then
            For i = 0 To Dt.Rows.Count - 1
                ac.Add(Dt.Rows(i).Item(0).ToString)
            Next
        End If

        txtName.AutoCompleteCustomSource = ac
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        Dim RecourdGroh As Long
        If e.KeyData <> Keys.Enter Then Exit Sub

        If txtName.Text = "" Then
            CmdSelect_Click(CmdSelect, Nothing)
        Else
            ' Single quotes are doubled so a name containing an apostrophe stays inside the SQL
            ' literal. RecourdGroh receives the matching code, or stays 0.
            txtName.Text = MDL_DB_Find_Dual_Data(Me.FindForm, "Select ltrim(Name_" & Name_Table & "),Code_" & Name_Table & " From " & Name_Table & " Where ltrim(Name_" & Name_Table & ") = '" & Replace(txtName.Text, "'", "''") & "' ", RecourdGroh, Nothing, Nothing, Nothing, Nothing)
            If RecourdGroh = 0 Then
                txtCode.Clear()
            Else
                txtCode.Text = RecourdGroh
                Call L_data()
            End If
            RaiseEvent Z_Change(Me)
            ' Unlike the code box path, focus moves on here before Z_KeyLost is raised.
            If xIS_NextFocus Then
                Me.FindForm.SelectNextControl(Me.FindForm.ActiveControl, True, True, True, True)
            End If
            RaiseEvent Z_KeyLost(Me, New KeyPressEventArgs(Chr(13)))
        End If
    End Sub
End Class
