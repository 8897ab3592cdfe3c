''' <summary>
''' A month calendar form. It splits a date string into year, month and day, fills a 38-slot array
''' with two-digit day numbers offset by the weekday of the first of the month, and shows or hides
''' each Z_K_Taghvim control by the slot number in its name. The previous and next buttons move
''' MahDate by one month and rebuild the grid the same way. Double-clicking a day stores its date in
''' K_Date_TG and closes with Yes, unless TableCode is 1.
''' </summary>
Public Class frm_K_G_Taghvim
    Public TableCode As Int64
    Public TableName As String
    Public MahDate As DateTime

    Private Sub frmClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub cmdExit_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Dim EditMode As Boolean = False
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)

        ' With no date passed in, the form opens on MeDate and sets TableCode to 1, which makes
        ' the double-click handler ignore day picks.
        If TableName = Nothing Then TableName = MeDate : TableCode = 1

        l_Data(TableName)
    End Sub

    Public Sub l_Data(nDate)
        Dim xxxx As String() = Split(nDate, "/")
        ' MahDate keeps the month on show so the previous and next buttons can step from it.
        MahDate = Pdate.ToDateTime(CInt(xxxx(0)), CInt(xxxx(1)), CInt(xxxx(2)), 1, 1, 1, 1)

        Dim daysInMonth As Integer = Pdate.GetDaysInMonth(CInt(xxxx(0)), CInt(xxxx(1)))
        ' Find out first day of the Week of the MachtDate
        Dim firstOfCurMonth As Date = Pdate.ToDateTime(CInt(xxxx(0)), CInt(xxxx(1)), 1, 1, 1, 1, 1)
        ' Variable for the day-of-week of the first of the month 
        Dim daypart As New Integer
        ' With Saturday as the first day, daypart is 1 to 7. If the first of the month falls on a
        ' Monday, daypart is 3 and day 1 goes in slot 3.
        daypart = DatePart(DateInterval.Weekday, firstOfCurMonth, FirstDayOfWeek.Saturday, FirstWeekOfYear.Jan1)
        ' Indexes run 0 to 37, and the highest slot used is daysInMonth + daypart - 1, at most 31
        ' + 7 - 1 = 37.
        Dim xDate(37) As String

        Dim i As Integer = 0
        Me.Text = "تقويم بانكي - " & Mdl_Date_Mah(CInt(xxxx(1)), False) & " " & xxxx(0)

        For xx As Integer = daypart To daysInMonth + daypart - 1
            i = i + 1
            xDate(xx) = i
            ' Days are padded to two digits, so day 5 becomes "05" in the built date.
            If xDate(xx).Length = 1 Then xDate(xx) = "0" & xDate(xx)

        Next
        L_Rooz(xxxx(0) & "/" & xxxx(1) & "/", xDate)
    End Sub

    Private Sub L_Rooz(xDate As String, xxDate As String())
        Dim Pos As Integer
        For Each ctr In Controls
            If ctr.ToString = "Salary.Z_K_Taghvim" Then
                ' The slot index is the control name after its first character, so Z12 reads slot
                ' 12.
                Pos = Val(Mid(ctr.Name, 2))
                ctr.z_IS_Select = False
                ' Slots the loop never filled are Nothing, which CDbl turns into 0, so their
                ' controls are hidden.
                If CDbl(xxDate(Pos)) > 0 Then
                    ctr.z_Date = xDate & xxDate(Pos)
                    ctr.Visible = True
                Else
                    ctr.Visible = False
                End If
                ' Only the day equal to TableName is marked. TableName does not change when
                ' paging, so the mark shows only in that month.
                If ctr.z_Date = TableName Then
                    ctr.z_IS_Select = True
                End If
            End If
        Next
    End Sub

    Private Sub timTool_Tick(sender As Object, e As EventArgs) Handles timTool.Tick
        ToltError.Hide(CmdExit)
        timTool.Enabled = False
    End Sub


    Private Sub Panel1_MouseEnter(sender As Object, e As EventArgs)
        sender.BackColor = System.Drawing.Color.Red
    End Sub


    Private Sub cmdPer_Click(sender As Object, e As EventArgs) Handles cmdPer.Click
        MahDate = Pdate.AddMonths(MahDate, -1)

        ' The shifted date goes back through a string because l_Data splits its input on "/".
        Dim xDate As String = Mdl_Date_Load(MahDate)
        l_Data(xDate)
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        MahDate = Pdate.AddMonths(MahDate, 1)

        Dim xDate As String = Mdl_Date_Load(MahDate)
        l_Data(xDate)
    End Sub

    Private Sub Z_DoubleClick(sender As Object, e As System.EventArgs) Handles Z37.Z_DoubleClick, Z36.Z_DoubleClick, Z35.Z_DoubleClick, Z34.Z_DoubleClick, Z33.Z_DoubleClick, Z32.Z_DoubleClick, Z31.Z_DoubleClick, Z30.Z_DoubleClick, Z4.Z_DoubleClick, Z29.Z_DoubleClick, Z28.Z_DoubleClick, Z27.Z_DoubleClick, Z26.Z_DoubleClick, Z25.Z_DoubleClick, Z24.Z_DoubleClick, Z23.Z_DoubleClick, Z22.Z_DoubleClick, Z21.Z_DoubleClick, Z20.Z_DoubleClick, Z19.Z_DoubleClick, Z18.Z_DoubleClick, Z17.Z_DoubleClick, Z16.Z_DoubleClick, Z15.Z_DoubleClick, Z14.Z_DoubleClick, Z13.Z_DoubleClick, Z12.Z_DoubleClick, Z11.Z_DoubleClick, Z10.Z_DoubleClick, Z9.Z_DoubleClick, Z8.Z_DoubleClick, Z7.Z_DoubleClick, Z6.Z_DoubleClick, Z5.Z_DoubleClick, Z3.Z_DoubleClick, Z2.Z_DoubleClick, Z1.Z_DoubleClick
        If TableCode = 1 Then Exit Sub
        K_Date_TG = sender.z_Date
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub cmdMonasebat_Click(sender As Object, e As EventArgs) Handles cmdMonasebat.Click
        MDL_Form_SMA(My.Forms.MdiMainForm, Z_SH.Ze_Noe_Main.zn_ST_Monasebat, False, False)
    End Sub

    Private Sub TMI_Yad_Click(sender As Object, e As EventArgs) Handles TMI_Yad.Click
        ' The note form opens with the date of the day control that the context menu was opened
        ' on.
        Dim xctr As Z_K_Taghvim = CMS.SourceControl
        MDL_Form_Load(Me, New frm_K_Yaddasht, Nothing, xctr.z_Date, False, True)

    End Sub
End Class
