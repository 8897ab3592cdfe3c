' Holds the program's shared state and small helpers for forms and data: company details, the
' current date string, selection codes, the shared Poblic and error-log objects, and functions
' that format prices, convert database nulls, join arrays and show a wait overlay. The price
' helpers are a pair: Mdl_Price_Format writes a grouped whole number and Mdl_Price_Format_Val
' reads one back. Mdl_Wait adds a control named "Pic_Wait" and Mdl_Wait_Remove finds it by that
' name, so each wait should be followed by one removal.
Imports RALVELIN.Public
Imports RALVELIN.Error

Module MdlsPoblic
    ''' <summary>
    ''' In VB.NET the As String applies to all four names before it, so MeDate, ComputerName,
    ''' Company_Name and Company_Code are all Strings.
    ''' </summary>
    Public MeDate, ComputerName, Company_Name, Company_Code As String, Company_logo As System.Drawing.Image
    Public Code_Select As Int64, MSH_Code As VariantType
    Public pub_Noe_Form As Z_SH.Ze_Noe_Main
    Public E_Public As New Poblic(My.Settings.Panel_Back_Color, My.Settings.cmd_BackColor)
    ''' <summary>
    ''' Module fields initialise in textual order, so E_Public must stay declared above this line,
    ''' because the error logger receives it; the log goes to Error\Error.Log under the startup
    ''' folder.
    ''' </summary>
    Public E_Error As New RALVELIN_Error(E_Public, Application.StartupPath & "\Error\Error.Log")

    Public Sub Mdl_FrmClosing(ByVal Meform As System.Windows.Forms.Form, Optional ByVal TimerTool As System.Windows.Forms.Timer = Nothing)
        If TimerTool IsNot Nothing Then
            ' Only the timer is touched: it is disabled, and its interval is set to 2000 ms for
            ' any later restart.
            TimerTool.Interval = 2000
            TimerTool.Enabled = False
        End If
    End Sub
    Public Function Mdl_Price_Format(ByVal cPrice As Double) As String
        ' CType to Long rounds half to even before formatting, and N0 groups digits by the current
        ' culture, so 1234567.5 gives "1,234,568" under en-US and 2.5 gives "2".
        Return String.Format("{0:N0}", CType(cPrice, Long))
    End Function

    Public Function Mdl_Price_Format_Val(ByVal cPrice As String) As Double
        If cPrice = "" Then Return 0
        ' NumberStyles.Any accepts group separators and currency symbols, so "1,234,568" parses
        ' back to 1234568, while non-numeric text throws a FormatException.
        Return Double.Parse(cPrice, Globalization.NumberStyles.Any)
    End Function

    Public Function Mdl_HelpLoding(ByVal sebder As System.Windows.Forms.Form) As Boolean
        MsgBox("Help")
    End Function

    Public Function MDL_Null_Load(ByVal cData) As Object
        If IsDBNull(cData) Then
            Return Nothing
        Else
            Return cData
        End If
    End Function

    Public Function MDL_Null_Save(ByVal cData) As Object
        If IsDBNull(cData) Then
            Return "Null"
        Else
            ' Under late binding an empty string or a zero also compares equal to Nothing, so
            ' those values are saved as "Null" as well.
            If cData = Nothing Then Return "Null"
            Return cData
        End If
    End Function

    Public Function Mdl_Aray_To_String(ByVal xArray() As Object, ByVal cMid As String, Optional ByVal cAval_Akhar As String = "", Optional ByVal is_Right_Delete As Boolean = True) As String
        Dim I As Long, cResult As String = ""
        If xArray Is Nothing Then Exit Function

        For I = 0 To xArray.Length - 1
            ' Nothing elements are skipped, and each kept item is wrapped in cAval_Akhar and
            ' followed by cMid; with {"a", Nothing, "b"}, "," and "'", this builds "'a','b',".
            If xArray(I) IsNot Nothing Then cResult &= cAval_Akhar & xArray(I).ToString & cAval_Akhar & cMid
        Next
        ' Removes the one trailing separator, so the example above becomes "'a','b'"; when every
        ' element is Nothing the result stays "".
        If cResult <> "" Then cResult = Mid(cResult, 1, (cResult.Length - cMid.Length))
        Return cResult
    End Function

    Public Structure ObjectSet
        Public Name As String
        Public Value As String

    End Structure

    Public Sub Mdl_Wait(ByVal Meform As System.Windows.Forms.Form, Optional ByVal lblText As String = "لطفا چند لحظه صبر كنيد...")
        Dim Pic_Wait As New PictureBox, Lbl_Wait As New Label
        Pic_Wait.Name = "Pic_Wait"
        Pic_Wait.Image = MdiMainForm.Icon.ToBitmap
        Pic_Wait.SizeMode = PictureBoxSizeMode.CenterImage
        Meform.Controls.Add(Pic_Wait)
        Pic_Wait.Width = 200 : Pic_Wait.Height = 100
        Pic_Wait.Left = (Meform.Width - Pic_Wait.Width) / 2
        ' Centres the box on the form, e.g. an 800x600 form puts its 200x100 box at left 300, top
        ' 250.
        Pic_Wait.Top = (Meform.Height - Pic_Wait.Height) / 2
        Pic_Wait.BorderStyle = BorderStyle.FixedSingle
        Pic_Wait.Controls.Add(Lbl_Wait)
        Lbl_Wait.Text = lblText : Lbl_Wait.AutoSize = True
        ' The label is positioned only after AutoSize is set, so its width follows the text and it
        ' is centred horizontally at the bottom of the box.
        Lbl_Wait.Left = (Pic_Wait.Width - Lbl_Wait.Width) / 2
        Lbl_Wait.Top = Pic_Wait.Height - Lbl_Wait.Height - 2

        Pic_Wait.BringToFront()
        Pic_Wait.Visible = True
        ' Refresh paints the overlay at once instead of waiting for the message loop.
        Meform.Refresh()

    End Sub

    Public Sub Mdl_Wait_Remove(ByVal Meform As System.Windows.Forms.Form)
        On Error Resume Next
        ' Looks the overlay up by its "Pic_Wait" name, and On Error Resume Next keeps a missing
        ' overlay or a failed removal from raising an error.
        Meform.Controls.RemoveByKey("Pic_Wait")
    End Sub
End Module
