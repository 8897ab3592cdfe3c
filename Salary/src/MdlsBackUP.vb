Imports Ionic.Zip
Imports RALVELIN.Error

Module MdlsBackUP
    Public Back_UP_Dir As String
    Public Back_UP_Pass As String = "123"
    Public Back_UP_Auto As Boolean
    Public Back_UP_Enc As Boolean
    Public Back_UP_Sub As Boolean
    Public Back_Client As Boolean

    ''' <summary>
    ''' Fills the backup fields from the first Setting row. If the query fails or returns no rows,
    ''' the fields keep their earlier values, so Back_UP_Pass stays at its initializer. Because of
    ''' On Error Resume Next, a column that cannot be read leaves only that field unchanged.
    ''' </summary>
    Public Function MDL_Back_UP_Setting() As Boolean
        On Error Resume Next
        Dim dtsTmp As New DataSet
        If Not Mdl_DB_Open_Data(frm_ST_Load, dtsTmp, "Select * from Setting ", Nothing, "DB") Then Exit Function
        Dim DtTmp As DataTable = dtsTmp.Tables("DB")
        If DtTmp.Rows.Count = 0 Then Exit Function

        Back_UP_Dir = MDL_Null_Load(DtTmp.Rows(0)("Back_Dir"))
        Back_UP_Auto = MDL_Null_Load(DtTmp.Rows(0)("Back_Auto"))
        Back_UP_Sub = MDL_Null_Load(DtTmp.Rows(0)("Back_Sub"))
        Back_Client = MDL_Null_Load(DtTmp.Rows(0)("Back_Client"))
        Back_UP_Enc = MDL_Null_Load(DtTmp.Rows(0)("Back_Enc"))
        ' The password is stored encrypted and is decoded here with the Encript_Back key, so the
        ' zip helpers receive plain text.
        Back_UP_Pass = Mdl_DecryptStr(MDL_Null_Load(DtTmp.Rows(0)("Back_Pass")), Encript_Back)
        DtTmp = Nothing
    End Function
    ''' <summary>
    ''' Builds a BACKUP DATABASE statement that writes to the given file. WITH INIT replaces any
    ''' backup sets already in that file. Single quotes in the path are doubled so the SQL string
    ''' literal stays intact.
    ''' </summary>
    Public Function MDL_BackUp_Dir(ByVal sDBFile As String, ByVal sBakDir As String) As Boolean
        Mdl_Mouse_Pointer(1)
        Dim sSql As String

        sSql = "BACKUP DATABASE " & sDBFile & " "
        sSql = sSql & "to DISK = '" & Replace(sBakDir, "'", "''") & "' WITH INIT"
        If Not Mdl_DB_Sql_Command(frm_ST_Load, sSql, True, "") Then
            Exit Function
        End If
        Mdl_Mouse_Pointer(0)
        Return True
    End Function
    ''' <summary>
    ''' BackName is a full path with no extension. The backup goes to BackName.bak; when Back_UP_Enc
    ''' is set, it is zipped to BackName.EBF with Back_UP_Pass and the .bak is removed. The function
    ''' returns True only when the backup, and the zip if one is needed, both succeed.
    ''' </summary>
    Public Function MDL_Back_Data(ByVal sDBName As String, ByVal BackName As String, Optional ByVal is_Msgbox As Boolean = True) As Boolean
        Mdl_Mouse_Pointer(1)

        Dim NamePatch As String = System.IO.Path.GetFileName(BackName)
        Dim PathReport As String = System.IO.Path.GetDirectoryName(BackName)
        On Error Resume Next
        ' The target folder is created only when IS_Server is set; otherwise the folder must
        ' already exist where the backup is written.
        If IS_Server Then
            If Not My.Computer.FileSystem.DirectoryExists(PathReport) Then
                My.Computer.FileSystem.CreateDirectory(PathReport)
            End If
        End If
        If MDL_BackUp_Dir(sDBName, BackName & ".bak") = True Then

            If Back_UP_Enc Then
                ' The .bak is the only copy until the archive is written, so it is kept when zipping fails.
                If Not Mdl_Zip(PathReport, NamePatch, Back_UP_Pass, True) Then Mdl_Mouse_Pointer(0) : Exit Function
                Kill(BackName & ".bak")
            End If

            ' The completion message is skipped for unattended runs such as MDL_BackUp_Auto.
            If is_Msgbox Then E_Error.MDL_MsgBox("پشتيبانگيري با موفقيت به اتمام رسيد" & vbCrLf & BackName, RALVELIN_Error.Noe_Msgbox.vbMsgboxOnly, "پايان پشتيبانگيري")
            MDL_Back_Data = True
        End If
        Mdl_Mouse_Pointer(0)
    End Function

    ''' <summary>
    ''' Back_UP_Dir is joined to the rest of the name without a separator, so it needs a trailing
    ''' backslash. The function returns True whether or not MDL_Back_Data succeeds.
    ''' </summary>
    Public Function MDL_BackUp_Auto() As Boolean
        Mdl_Mouse_Pointer(1)

        Dim BackFileName As String
        If Back_UP_Sub Then
            BackFileName = Back_UP_Dir & Company_Code & "\" & Dore_Code & "\"
        Else
            BackFileName = Back_UP_Dir
        End If
        ' Slashes in MeDate become underscores. The hour and minute are not zero-padded, so at
        ' 9:05 the name ends in "_9-5)".
        BackFileName = BackFileName & Dore_DbName & "(" & Replace(MeDate, "/", "_") & "_" & Now.Hour & "-" & Now.Minute & ")"
        Mdl_Wait(MdiMainForm, "در حال پشتيبانگيري خودكار...")
        MDL_Back_Data(Dore_DbName, BackFileName, False)
        Mdl_Wait_Remove(MdiMainForm)
        Mdl_Mouse_Pointer(0)

        Return True
    End Function

    ''' <summary>
    ''' Packs cPatch\cName.bak into cPatch\cName.EBF, placing the entry at the archive root. AES-256
    ''' is used only when is_Encrypt is set. Any exception is shown in a message box and the
    ''' function returns False.
    ''' </summary>
    Public Function Mdl_Zip(ByVal cPatch As String, ByVal cName As String, ByVal cPass As String, ByVal is_Encrypt As Boolean) As Boolean
        Try
            Using zip As ZipFile = New ZipFile
                If is_Encrypt Then zip.Encryption = EncryptionAlgorithm.WinZipAes256
                zip.CompressionLevel = Ionic.Zlib.CompressionLevel.BestSpeed
                zip.AddFile(cPatch & "\" & cName & ".bak", "").Password = cPass
                Call zip.Save(cPatch & "\" & cName & ".EBF")
            End Using
            Return True
        Catch ex As Exception
            E_Error.MDL_MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Opens the archive cPatch\cName, extracts its first entry into the user's temp folder
    ''' (overwriting any existing file), and returns that file's path. If the password is wrong, the
    ''' user is asked for another one and the read restarts at label0. An empty answer, or any other
    ''' error, returns Nothing.
    ''' </summary>
    Public Function Mdl_UnZip(ByVal cPatch As String, ByVal cName As String, ByVal cPass As String, ByVal is_Encrypt As Boolean) As String
        On Error GoTo L1

        Dim Back_File As String = ""
        Dim Zip_File As String = cPatch & "\" & cName
label0:
        Using zip As ZipFile = ZipFile.Read(Zip_File)
            If is_Encrypt Then zip.Encryption = EncryptionAlgorithm.WinZipAes256
            zip.Password = cPass
            Dim e As ZipEntry() = New ZipEntry(0) {}
            e = System.Linq.Enumerable.ToArray(zip.Entries)
            ' Only the first entry is used. An archive with no entries raises an error, which is
            ' handled at L1.
            Back_File = e(0).FileName
            ' cPatch is reused for the temp folder, so the path returned points into temp and not
            ' to the archive's folder.
            cPatch = My.Computer.FileSystem.SpecialDirectories.Temp
            e(0).Extract(cPatch, ExtractExistingFileAction.OverwriteSilently)
        End Using

        Return cPatch & "\" & Back_File

L1:
        ' The wrong-password case is recognized only by this exact error text.
        If Err.Description = "The password did not match." Then
            E_Error.MDL_MsgBox("رمز بازيابي فايل پشتيبان اشتباه است")
            Dim New_Pass = InputBox("لطفا رمز پشتيبان را وارد نماييد", "بازيابي اطلاعات")
            If New_Pass <> "" Then
                cPass = New_Pass
                Resume label0
            End If
        Else
            E_Error.MDL_MsgBox(Err.Description)
        End If
        Return Nothing
    End Function
End Module
