' Exports salary data for a chosen period, either as a delimited text file or as a FoxPro DBF
' copied from a template in the startup folder. The constructor fills the year, month, group and
' workshop pickers and points txtPath at an Export folder. The year and month pickers keep
' cboPayMonth.Tag as the period string that both export paths hand to clsCreateoutfile. After a
' successful export, Show_info loads the produced rows for _CF_ID and shows them in a grid with
' column totals.
Imports System.IO

Public Class frmCreateFileRun
    Private _clsSalaryHeader As New clsSalaryHeader
    Private isLoad As Boolean = False
    Private vSH_ID As Long
    ''' <summary>
    ''' Folder where the DBF template is looked for; the export destination must differ from it.
    ''' </summary>
    Private vSource As String = Application.StartupPath.Trim
    Private _clsCreateoutfile As New clsCreateoutfile
    Private vDestination As String
    Private _FileName As String
    Private _clsBaseInfo As New clsBaseinfo
    Private _FileType As String
    Private _CF_ID As Long
    Private _Separator As String

    Sub New(ByVal vFileType As String, ByVal vCF_ID As Long, ByVal vFileName As String, ByVal vSeparator As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CMB_BoxHasInsurance.SelectedIndex = 0
        ' The period string is read by position: the first four characters are the year and
        ' characters six and seven the month, so "1402/07" selects year 1402 and month 7.
        Dim vString As String = _clsSalaryHeader.SalaryCurrentMonth

        cboFinanceYear.Initialize(_clsBaseInfo.GetDomBaseInfo(45, " ID, TITLE "), "ID", "TITLE", False)
        ' Takes the ID of the first year row whose TITLE equals that year; a row with that title
        ' must exist for the index (0) to succeed.
        cboFinanceYear.SelectedValue = CType(cboFinanceYear.DataSource, DataTable).Select("TITLE=" & vString.Substring(0, 4))(0).Item("ID")

        cboPayMonth.Initialize(_clsBaseInfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False)
        cboPayMonth.SelectedValue = Val(vString.Substring(5, 2))
        ' Tag carries the period string from here on, and the SelectedIndexChanged handler
        ' rebuilds it when either picker changes.
        cboPayMonth.Tag = vString

        Dim dt As New DataTable
        If Mdl_DB_Open_Data(Me, dt, "Select Code_S_Groh as ID,Name_S_Groh as TITLE From S_Groh Where Code_S_Groh > 0") Then
            ' Adds a Boolean SELECTED column so the checked list can store a tick per row, and
            ' every group starts unticked.
            dt.Columns.Add("SELECTED", GetType(Boolean))
            For i As Integer = 0 To dt.Rows.Count - 1
                dt.Rows(i)("SELECTED") = False
            Next
            chLBoxHoze.Initialize(dt, "ID", "TITLE", "SELECTED")
        End If

        Dim dt1 As New DataTable
        ' Here the SELECTED column comes from the query as bit 0, so no loop is needed.
        Mdl_DB_Open_Data(Me, dt1, "SELECT cast(0 as Bit) as [SELECTED],Code_Workshop as ID,Name_Workshop as Title FROM S_Workshop")

        chLBoxKargah.Initialize(dt1, "ID", "Title", "SELECTED")


        _FileName = vFileName
        _FileType = vFileType
        _CF_ID = vCF_ID
        _Separator = vSeparator
        ' Errors are ignored from here on, so a failing MkDir, such as when the folder already
        ' exists, still lets txtPath be set.
        On Error Resume Next
        MkDir(My.Application.Info.DirectoryPath & "\Export")
        txtPath.Text = My.Application.Info.DirectoryPath & "\Export"
    End Sub

#Region "//////......... Function................................."
    Private Function CreateConditions() As String


    End Function

#End Region

    Private Sub CmdTransfer_Click(sender As Object, e As EventArgs) Handles CmdTransfer.Click
        vDestination = txtPath.Text

        ' Only trimmed text is compared, so the same folder written with and without a trailing
        ' backslash passes this check.
        If vSource.Trim = vDestination.Trim Then
            E_Error.MDL_MsgBox("مسیر مبدا و مقصد نباید یکسان باشد.", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.MsgBox_Oh_Exclamation, Text)
            Exit Sub
        End If

        Dim dtkargah As DataTable = chLBoxKargah.DataSource
        ' The filter keeps only ticked workshops, whose IDs are joined into one string, and is
        ' then cleared so the list shows all rows again.
        dtkargah.DefaultView.RowFilter = " SELECTED=1 "
        Dim vkargah As String = RALVELIN.BaseClass.Z_Public_Mdl.GetStringFromTableRows(dtkargah.DefaultView.ToTable, "ID")
        dtkargah.DefaultView.RowFilter = ""

        Dim dtHoze As DataTable = chLBoxHoze.DataSource
        dtHoze.DefaultView.RowFilter = " SELECTED=1 "
        Dim vHoze As String = RALVELIN.BaseClass.Z_Public_Mdl.GetStringFromTableRows(dtHoze.DefaultView.ToTable, "ID")
        dtHoze.DefaultView.RowFilter = ""

        ' The picker's position is passed on as-is, with 0 for the first entry.
        Dim vHasInsurance As Integer = CMB_BoxHasInsurance.SelectedIndex

        If _FileType.ToUpper = ".TXT" Then
            ' A separator name containing the Persian word for space becomes a space, one
            ' containing Tab becomes a tab character, and any other text is used unchanged.
            If _Separator.Contains("فاصله") Then
                _Separator = " "
            End If
            If _Separator.Contains("Tab") Then
                _Separator = vbTab
            End If

            If _clsCreateoutfile.CreateOutFileDiskTXT(cboPayMonth.Tag, _CF_ID, _FileName & ".txt", _Separator, vDestination, 1, vHasInsurance, vkargah, vHoze) Then
                ' A backslash is inserted only when the path doesn't already end with one.
                E_Error.MDL_MsgBox(" فایل با موفقیت ایجاد شد.   درمسیر  " & vbCrLf & vDestination & IIf(vDestination.Substring(vDestination.Length - 1) = "\", "", "\") & _FileName & ".txt")
                Show_info()
            End If
        ElseIf _FileType.ToUpper = ".DBF" Then
            ' The check matches ".dbf" anywhere in the name, ignoring case.
            If Not _FileName.ToLower.Contains(".dbf") Then
                _FileName += ".dbf"
            End If
            If Not My.Computer.FileSystem.FileExists(vSource & "\" & _FileName) Then
                E_Error.MDL_MsgBox("فایل  '" & _FileName & "' در مسیر انتخاب شده موجود نمی باشد")
            Else

                ' The output table name is the first six characters of the file name plus the last
                ' two of the period, so "salary.dbf" with period "1402/07" becomes "salary07.dbf".
                ' A file name shorter than six characters is used whole.
                If File.Exists(vDestination & IIf(vSource.Substring(vSource.Length - 1) = "\", "", "\") & Strings.Left(_FileName, 6) & Strings.Right(cboPayMonth.Tag, 2) & ".dbf") Then
                    ' An existing output file is deleted first, and a failed delete is reported as
                    ' the file being open and ends the export.
                    Try
                        File.Delete(vDestination & IIf(vSource.Substring(vSource.Length - 1) = "\", "", "\") & Strings.Left(_FileName, 6) & Strings.Right(cboPayMonth.Tag, 2) & ".dbf")
                    Catch ex As Exception
                        E_Error.MDL_MsgBox("  احتمالا فایل  '" & _FileName & "' در مسیر انتخاب شده باز است" & vbCrLf & " لطفا ابتدا آنرا بسته و سپس ادامه عملیات را انجام دهید ")
                        Exit Sub
                    End Try
                End If
                Try
                    ' The template is copied over the output name with overwrite on, so the new
                    ' DBF takes its structure from the template.
                    File.Copy(vSource & IIf(vSource.Substring(vSource.Length - 1) = "\", "", "\") & _FileName, vDestination & IIf(vDestination.Substring(vDestination.Length - 1) = "\", "", "\") & Strings.Left(_FileName, 6) & Strings.Right(cboPayMonth.Tag, 2) & ".dbf", True)

                    Dim _clsImportData As New RALVELIN.Data.FoxPro
                    Dim vConnfox As Integer = _clsImportData.GetFoxProConnection(vDestination)

                    ' setConn receives the destination and the FoxPro connection, and its return
                    ' value replaces vConnfox for the export call.
                    vConnfox = _clsCreateoutfile.setConn(vDestination, vConnfox)

                    Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
                    If _clsCreateoutfile.CreateOutFileDiskFOX(cboPayMonth.Tag, _CF_ID, Strings.Left(_FileName, 6) & Strings.Right(cboPayMonth.Tag, 2) & ".dbf", vConnfox, vHasInsurance, vkargah, vHoze) Then
                        E_Error.MDL_MsgBox(" فایل با موفقیت ایجاد شد.   درمسیر  " & vbCrLf & vDestination & IIf(vDestination.Substring(vDestination.Length - 1) = "\", "", "\") & Strings.Left(_FileName, 6) & Strings.Right(cboPayMonth.Tag, 2) & ".dbf")
                        ' The wait notice is removed before Show_info opens its dialog, and
                        ' removed again after the If whatever the result.
                        Mdl_Wait_Remove(Me)
                        Show_info()
                    End If
                    Mdl_Wait_Remove(Me)
                Catch ex As Exception
                    Mdl_Wait_Remove(Me)
                    E_Error.Error_Box(ex, Me)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both pickers share this handler: Tag becomes the year text, a slash and the month position
    ''' plus one padded to two digits, so year "1402" with index 6 gives "1402/07".
    ''' </summary>
    Private Sub cboFinanceYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged
        cboPayMonth.Tag = cboFinanceYear.Text & "/" & IIf(cboPayMonth.SelectedIndex + 1 < 10, "0" & (cboPayMonth.SelectedIndex + 1).ToString, cboPayMonth.SelectedIndex + 1)
    End Sub

    Private Sub btnNewFile_Click(sender As Object, e As EventArgs) Handles btnNewFile.Click
        Dim frmFolder As New FolderBrowserDialog
        If frmFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtPath.Text = frmFolder.SelectedPath
        End If
    End Sub

    Private Sub Show_info()
        Dim dt As DataTable = _clsCreateoutfile.SelTempOut(_CF_ID)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Dim frm As New frmViewOutFile(False)
            frm.CF_ID = _CF_ID
            frm.grdTempOut.Initialize_DB(dt)

            ' Every column from index 3 onward gets a Sum aggregate, and the first three are not
            ' totalled.
            For i As Integer = 3 To frm.grdTempOut.Columns.Count - 1
                frm.grdTempOut.Grid.RootTable.Columns(i).AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
            Next

            frm.ShowDialog()
            frm.Dispose()
        Else
            ' Reached when no output rows exist for _CF_ID.
            E_Error.MDL_MsgBox(" کاربر گرامی : فایلی ایجاد نشده است. ", , 1)
        End If

    End Sub

End Class
