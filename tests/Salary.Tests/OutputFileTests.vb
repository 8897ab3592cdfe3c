Imports System.Windows.Forms

''' <summary>
''' J: the insurance personnel file (DSKWOR) of a computed month made by frmCreateFileRun as DBF (from the
''' template beside the program, through RALVELIN.Data.FoxPro) and as TXT, shown in frmViewOutFile, and the
''' DBF opened again in frmViewOutFile with its Persian text read back.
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
        ' Test data: a definition of five of the file's fields (frmListCreateOutFile's rows).
        Dim cfId = CLng(Scalar("INSERT INTO CreateOutFile (CF_ID, Name, NameOutFile, OutFileType, IS_Total, IS_Reward) VALUES (0, 'فایل بیمه آزمون نه', 'DSKWOR', '.dbf', 0, 0) " &
                               "SELECT MAX(ID) FROM CreateOutFile WHERE CF_ID = 0"))
        Scalar("INSERT INTO CreateOutFile (CF_ID, Priority, Field_Eng_Name, FieldType, Field_Frs_Name, Formula, IS_Reward) VALUES " &
               "(" & cfId & ", 1, 'DSW_MM', 6, 'ماه', 'CAST(RIGHT(SH.YearMonth, 2) AS int)', 0), " &
               "(" & cfId & ", 2, 'DSW_ID1', 7, 'شماره بیمه', 'ISNULL(PEO.Insurance_CODE, '' '')', 0), " &
               "(" & cfId & ", 3, 'DSW_FNAME', 7, 'نام', 'ISNULL(PEO.NAME, '' '')', 0), " &
               "(" & cfId & ", 4, 'DSW_LNAME', 7, 'نام خانوادگی', 'ISNULL(PEO.FAMILY, '' '')', 0), " &
               "(" & cfId & ", 5, 'DSW_MAH', 6, 'دستمزد ماهانه', 'ISNULL(st.SumInsurance, 0)', 0)")
        Dim file = "DSKWOR" & Right(ComputedMonth.YearMonth, 2) & ".dbf"

        Dim shown = Transfer(".dbf", cfId)
        Assert.Contains("با موفقیت", shown.Message)
        Assert.Contains(ComputedMonth.Family, shown.Lines)
        Assert.True(IO.File.Exists(IO.Path.Combine(_folder, file)))

        shown = Transfer(".txt", cfId)
        Assert.Contains(ComputedMonth.Family, shown.Lines)
        Dim written = IO.File.ReadAllText(IO.Path.Combine(_folder, "DSKWOR.txt"), Text.Encoding.Unicode)
        Assert.Contains("‘آزمون’,‘" & ComputedMonth.Family & "’", written)

        Using v As New frmViewOutFile(True)
            v.Show()
            ' What btnOpen does with the file chosen in its open-file dialog.
            GetType(frmViewOutFile).GetMethod("Show_info", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v, {_folder, file})
            Dim row = v.grdTempOut.Rows.Select(Function(r) CType(r.DataRow, DataRowView)).Single(Function(r) r("DSW_LNAME").ToString().Trim() = ComputedMonth.Family)
            Assert.Equal("آزمون", row("DSW_FNAME").ToString().Trim())
            Assert.Equal(CInt(Right(ComputedMonth.YearMonth, 2)), CInt(row("DSW_MM")))
        End Using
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
