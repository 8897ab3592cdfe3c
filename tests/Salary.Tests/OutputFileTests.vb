Imports System.Windows.Forms

''' <summary>
''' J: the insurance personnel file (DSKWOR), its fields defined in frmListCreateOutFile, of a computed month
''' made by frmCreateFileRun as DBF (from the template beside the program, through RALVELIN.Data.FoxPro) and as TXT, shown in frmViewOutFile, and the
''' DBF opened again in frmViewOutFile with its Persian text and the insurance number from frmAddPersonely read back.
''' </summary>
<Collection("Database")>
Public Class OutputFileTests
    Private ReadOnly _folder As String

    Public Sub New(server As SqlServerFixture)
        Open()
        ComputedMonth.Ensure()
        _folder = IO.Path.Combine(server.DataFolder, "Export")
        IO.Directory.CreateDirectory(_folder)
    End Sub

    <Fact>
    Public Sub InsuranceFile_AsDbfAndTxt_ReadsBackItsPersianText()
        ' Test data: a file (frmNewOutFile's row) and its fields, defined in frmListCreateOutFile as a user does.
        Dim cfId = CLng(Scalar("INSERT INTO CreateOutFile (CF_ID, Name, NameOutFile, OutFileType, IS_Total, IS_Reward) VALUES (0, 'فایل بیمه آزمون نه', 'DSKWOR', '.dbf', 0, 0) " &
                               "SELECT MAX(ID) FROM CreateOutFile WHERE CF_ID = 0"))
        Using l As New frmListCreateOutFile()
            l.Show()
            l.cboOutFile.SelectedValue = CInt(cfId)
            AddField(l, "DSW_FNAME", "نام", "نام پرسنل")
            AddField(l, "DSW_LNAME", "نام خانوادگی", "نام خانوادگی")
            AddField(l, "DSW_ID1", "شماره بیمه", "شماره بیمه")
        End Using
        Assert.Equal("ISNULL(NAME,0)", Scalar("SELECT Formula FROM CreateOutFile WHERE CF_ID = " & cfId & " AND Priority = 1").ToString().ToUpper())
        Dim file = "DSKWOR" & Right(ComputedMonth.YearMonth, 2) & ".dbf"

        Dim shown = Transfer(".dbf", cfId)
        Assert.Contains("با موفقیت", shown.Message)
        Assert.Contains(ComputedMonth.Family, shown.Lines)
        Assert.True(IO.File.Exists(IO.Path.Combine(_folder, file)))

        shown = Transfer(".txt", cfId)
        Assert.Contains(ComputedMonth.Family, shown.Lines)
        Dim written = IO.File.ReadAllText(IO.Path.Combine(_folder, "DSKWOR.txt"), Text.Encoding.Unicode)
        Assert.Contains("‘آزمون’,‘" & ComputedMonth.Family & "’,‘109001’", written)

        Using v As New frmViewOutFile(True)
            v.Show()
            ' What btnOpen does with the file chosen in its open-file dialog.
            GetType(frmViewOutFile).GetMethod("Show_info", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v, {_folder, file})
            Dim row = v.grdTempOut.Rows.Select(Function(r) CType(r.DataRow, DataRowView)).Single(Function(r) r("DSW_LNAME").ToString().Trim() = ComputedMonth.Family)
            Assert.Equal("آزمون", row("DSW_FNAME").ToString().Trim())
            Assert.Equal("109001", row("DSW_ID1").ToString().Trim())
        End Using
    End Sub

    <Fact>
    Public Sub FileList_AddsFilesWithBoxesUnticked_RenamesOneAtOnce_DeletesTheOtherWithItsFields()
        Using f As New frmNewOutFile
            f.Show()
            Dim files = CType(f.grdlistFile.DataSource, DataTable)
            For Each file In {"فایل آزمون پانزده الف:TXT15:.txt", "فایل آزمون پانزده ب:DBF15:.dbf"}
                Dim values = file.Split(":"c), added = files.NewRow()
                added("Name") = values(0) : added("NameOutFile") = values(1) : added("OutFileType") = values(2)
                files.Rows.Add(added)
                Pick(f.grdlistFile, "NameOutFile", values(1))
                GridEvent(f.grdlistFile, "OnRecordAdded")
            Next
            Application.DoEvents()
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM CreateOutFile WHERE NameOutFile IN ('TXT15', 'DBF15') AND IS_Total = 0 AND IS_Reward = 0")))
            ' The file just added is renamed in the same window.
            Pick(f.grdlistFile, "NameOutFile", "TXT15")
            f.grdlistFile.CurrentDataRow("Name") = "فایل آزمون پانزده تغییر"
            GridEvent(f.grdlistFile, "OnRecordUpdated")
            Assert.Equal("فایل آزمون پانزده تغییر", Scalar("SELECT Name FROM CreateOutFile WHERE NameOutFile = 'TXT15'"))
            ' The other goes with its fields and their formula items.
            Dim id = CLng(Scalar("SELECT ID FROM CreateOutFile WHERE NameOutFile = 'DBF15'"))
            Scalar("INSERT INTO CreateOutFile (CF_ID, Field_Eng_Name, Formula) VALUES (" & id & ", 'F15', 'NAME') " &
                   "INSERT INTO ItemFormula (Cf_Id, Name) SELECT ID, 'NAME15' FROM CreateOutFile WHERE CF_ID = " & id)
            Pick(f.grdlistFile, "ID", id)
            Assert.Single(Click(f.cmdDelete, Reply(DialogResult.Yes)))
            Assert.Equal(-1, Pick(f.grdlistFile, "ID", id))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM CreateOutFile WHERE ID = " & id & " OR CF_ID = " & id)))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM ItemFormula WHERE Name = 'NAME15'")))
        End Using
    End Sub

    ''' <summary>Raises the list's event that the grid raises when the user leaves a row he added or changed.</summary>
    Private Shared Sub GridEvent(grid As RALVELINDataGridView, handler As String)
        GetType(RALVELINDataGridView).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {grid.Grid, EventArgs.Empty})
    End Sub

    ''' <summary>frmAddCreateOutFile from frmListCreateOutFile's New: names, text type, the formula by double-clicking a listed field, Save.</summary>
    Private Sub AddField(l As frmListCreateOutFile, eng As String, frs As String, field As String)
        Dim picked = -1
        Dim seen = Click(l.CmdNew, Answer(Of frmAddCreateOutFile)(
            Sub(a)
                a.txtEngName.Text = eng : a.txtFrsName.Text = frs : a.cboFieldType.SelectedValue = 7
                picked = Pick(a.grdlistFields, "Field_Frs_Name", field)
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a.grdlistFields.Grid, {EventArgs.Empty})
                a.btnSave.PerformClick()
            End Sub))
        Assert.True(picked >= 0)
        Assert.Equal(1, seen.Count)
        Assert.Equal(7, CInt(Scalar("SELECT FieldType FROM CreateOutFile WHERE Field_Eng_Name = '" & eng & "' AND CF_ID = " & CLng(l.cboNameOutFile.SelectedValue))))
    End Sub

    ''' <summary>frmCreateFileRun for the computed month into the test's folder; returns its message and the family names frmViewOutFile lists.</summary>
    Private Function Transfer(type As String, cfId As Long) As (Message As String, Lines As List(Of String))
        Dim lines As New List(Of String)
        Using f As New frmCreateFileRun(type, cfId, "DSKWOR", ",")
            f.Show()
            ' The template is read from the program's folder, which under the test runner is not this one.
            GetType(frmCreateFileRun).GetField("vSource", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c))
            ReportTests.Choose(f.cboFinanceYear, f.cboPayMonth)
            f.txtPath.Text = _folder
            Dim seen = Click(f.CmdTransfer, Reply(DialogResult.OK), Answer(Of frmViewOutFile)(
                Sub(v) lines.AddRange(v.grdTempOut.Rows.Select(Function(r) CType(r.DataRow, DataRowView)("نام خانوادگی").ToString()))))
            Assert.Equal(2, seen.Count)
            Return (seen(0), lines)
        End Using
    End Function
End Class
