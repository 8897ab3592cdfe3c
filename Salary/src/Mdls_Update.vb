''' <summary>
''' Brings a payroll database's schema up to the level this build expects, and records how far that
''' has got. Mdl_Setting_Update_Dore reads an encrypted stamp and version from the Setting table. On
''' a database without that table it first creates it with a low starting stamp. It then runs, in
''' file order, every block whose stamp is later than the stored one, so later blocks can rely on
''' tables, columns and functions that earlier blocks made. Many blocks re-run SQL scripts held as
''' text in frm_ST_Load's text boxes. At the end it refills Tmp_Type_Hokm through MDL_Tmp_Type_Hokm,
''' compares versions and writes the new stamp back.
''' </summary>
Module Mdls_Update
    Public Update_Date As String 
    ''' <summary>
    ''' Key passed to Mdl_EncryptStr and Mdl_DecryptStr for both Setting values, UPD11 and UPV12.
    ''' Values already stored in Setting were written with it, so the decryption further down needs
    ''' the same key.
    ''' </summary>
    Public Update_Enc As String = "YOUR_UPDATE_ENCRYPTION_KEY"
    ''' <summary>
    ''' The fields a formula can use (clsAllFieldsInfo.SelFields); also run by the 1393/09/24 block.
    ''' Quotes around the gender labels are doubled twice. Inside this SQL literal they come
    ''' out as ''مرد'' and ''زن'' in the result column. The second half lists the columns of
    ''' the four tables that have a non-empty MS_Description, which the extended properties
    ''' of the 1391/04/08 and later blocks supply.
    ''' </summary>
    Public ReadOnly LSQl As String = "Select 'All_Fields_Info' as TableName, Field_Eng_Name , Field_Frs_Name  " & vbCrLf & _
                "from All_Fields_Info  " & vbCrLf & _
                "where SystemType in(1,2,3,4,22 ,21,5 ) " & vbCrLf & _
                " Union Select 'People','Case GENDER when 1 then ''''مرد'''' else ''''زن'''' end ','(زن-مرد) جنسیت'  " & vbCrLf & _
                " Union Select 'People','dbo.Get_Base_Title(Nationality)','عنوان ملیت' " & vbCrLf & _
                " Union Select 'People','dbo.Get_Base_Value(WorkShopCODE)','کد کارگاه' " & vbCrLf & _
                " Union Select 'People','dbo.Get_Base_Title(WorkShopCODE)','نام کارگاه' " & vbCrLf & _
                " Union Select 'People','dbo.Get_Base_Value(TitleJobInsurance)','کد شغلی' " & vbCrLf & _
                " Union Select 'People','dbo.Get_Base_Title(TitleJobInsurance)','عنوان شغلی' " & vbCrLf & _
                " Union Select 'People','dbo.FN_ShamsiDateDiff_Year(StartWork,SH.YearMonth)','سنوات خدمت' " & vbCrLf & _
                " Union Select 'People','dbo.Get_Base_Value(InsuranceType)','کد نوع بیمه' " & vbCrLf & _
                " Union Select 'People','dbo.Get_Base_Value(MadrakTahsili)','کد مدرک تحصیلی'  " & vbCrLf & _
                "union " & vbCrLf & _
                "SELECT  t.name as TableName,	c.name AS Field_Eng_Name, " & vbCrLf & _
                "    		cd.value AS Field_Frs_Name " & vbCrLf & _
                "FROM    	sysobjects t " & vbCrLf & _
                "INNER JOIN  sysusers u " & vbCrLf & _
                "    ON		u.uid = t.uid " & vbCrLf & _
                "LEFT OUTER JOIN sys.extended_properties td " & vbCrLf & _
                "    ON		td.major_id = t.id " & vbCrLf & _
                "    AND 	td.minor_id = 0 " & vbCrLf & _
                "    AND		td.name = 'MS_Description' " & vbCrLf & _
                "INNER JOIN  syscolumns c " & vbCrLf & _
                "    ON		c.id = t.id " & vbCrLf & _
                "LEFT OUTER JOIN sys.extended_properties cd " & vbCrLf & _
                "    ON		cd.major_id = c.id " & vbCrLf & _
                "    AND		cd.minor_id = c.colid " & vbCrLf & _
                "    AND		cd.name = 'MS_Description' " & vbCrLf & _
                "WHERE t.type = 'u' " & vbCrLf & _
                " and c. id in( OBJECT_ID('PEOPLE') , OBJECT_ID('Salary_Details'), OBJECT_ID('Salary_Confg')  , OBJECT_ID('Salary_TimeCard'))  " & vbCrLf & _
                " and isnull(cd.value,'')<>'' " & vbCrLf
    ''' <summary>
    ''' Applies the pending schema blocks and returns True. The only Return in the code is True; the
    ''' only other way out is the End taken when the user declines the version warning. Each block
    ''' is guarded by a string comparison of the stored stamp against a zero-padded Shamsi date.
    ''' Because every part of the date has a fixed width, string order is the same as chronological
    ''' order.
    ''' </summary>
    Public Function Mdl_Setting_Update_Dore() As Boolean

        ' Starting values written into a brand-new Setting row. "1389/01/01" is below every block
        ' stamp, so a database that has just received its Setting table runs all blocks from the
        ' first. Both variables are overwritten by the values read back from the table.
        Dim UPD11 As String = "1389/01/01", UPV12 As String = "1.00.000.0000"
        Dim New_Update As String, App_Version As String
        ' Looks for a Setting table in sysobjects. Only when no row comes back is the table
        ' created and seeded with row Code_Set 1, which holds the encrypted starting stamp and
        ' version. Single quotes in the ciphertext are doubled so that it stays a valid SQL string
        ' literal.
        If MdlsDataBank.MDL_DB_Find_Data(frm_ST_Load, "select xtype from dbo.sysobjects where id = object_id(N'[dbo].[Setting]')") = Nothing Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[Setting]([Code_Set] [int] NOT NULL,	[Titr_Report] [varchar](100) COLLATE Arabic_CI_AS NOT NULL,	[UPD11] [varchar](50) COLLATE Arabic_CI_AS NOT NULL,	[UPV12] [varchar](50) COLLATE Arabic_CI_AS NOT NULL,	[Date_Set] [datetime] NOT NULL, CONSTRAINT [PK_Setting] PRIMARY KEY CLUSTERED ([Code_Set] ASC )WITH (IGNORE_DUP_KEY = OFF) ON [PRIMARY] ) ON [PRIMARY]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Insert into Setting (Code_Set,Titr_Report,UPD11,UPV12,Date_Set) " & _
                                            "values  ( 1,'شرکت نمونه','" & MdlsLock.Mdl_EncryptStr(UPD11, Update_Enc).Replace("'", "''") & "','" & MdlsLock.Mdl_EncryptStr(UPV12, Update_Enc).Replace("'", "''") & "',getdate())", True, "")
        End If
        ' Reads both Setting columns in one query. The return value is the stored UPD11
        ' ciphertext, and UPV12 is passed along in the same call; the next lines decrypt both.
        ' From here on, UPD11 is the stamp of the last update recorded for this database.
        UPD11 = MdlsDataBank.Mdl_DB_Find_Dual_Data(frm_ST_Load, "Select UPD11,UPV12 From Setting", UPV12, Nothing, Nothing, Nothing, Nothing)
        ' Every block comparison below works on this decrypted stamp text, never on the
        ' ciphertext.
        UPD11 = MdlsLock.Mdl_DecryptStr(UPD11, Update_Enc)
        UPV12 = MdlsLock.Mdl_DecryptStr(UPV12, Update_Enc)
        ' Example: a stored stamp of "1391/04/05" is not below "1391/04/01" or "1391/04/03", so
        ' those two blocks are skipped. It is below "1391/04/07", so that block and every later
        ' one runs.
        If UPD11 < "1391/04/01" Then MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " alter table CreateOutFile Add Formula_Translate varchar(MAX) ", True, "")

        If UPD11 < "1391/04/03" Then MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " alter table Salary_TimeCard Add WorkDayIns int  ", True, "")
        If UPD11 < "1391/04/07" Then
            ' EndWork must exist before the "1391/04/08" block attaches a description to it,
            ' because sp_addextendedproperty needs the column in place.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " alter table PEOPLE Add EndWork varchar(10)  ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " alter table PEOPLE Add CauseEndWork varchar(8000)  ", True, "")

            ' Runs the SQL scripts kept as text in frm_ST_Load's text boxes, in this order,
            ' sending each box's whole text as one command. Editing a box's text changes what
            ' every block that re-runs that box sends.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox1.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox8.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox2.Text, True, "")
            ' txtvwPEO_PST and txtvwPEO_PSTHokm run here without a drop in front. The "1391/05/05"
            ' block drops both views before running these texts again.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtvwPEO_PST.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox5.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox6.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtvwPEO_PSTHokm.Text, True, "")



            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox33.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_ComputeContract.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox9.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox10.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox11.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_FieldsHokmCompute.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox13.Text, True, "")
            ' Only this box is checked: it is skipped when it holds nothing but whitespace. The
            ' other boxes are sent even when empty.
            If frm_ST_Load.TextBox14.Text.Trim <> "" Then MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox14.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_InsConstantForNewMonth.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox16.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_ComputeSalary.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox18.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox19.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_Rpt_Mazaya_Kartable.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_RPT_LIsts.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox25.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_Rpt_Bime.Text, True, "")
            ' txtFN_AccTitle is run again in the "1391/04/20" block, after that block has added
            ' the AccTitleBed and AccTitleBes columns.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtFN_AccTitle.Text, True, "")
        End If
        If UPD11 < "1391/04/08" Then
            ' sp_addextendedproperty raises an error when the MS_Description property already
            ' exists on a column. These calls therefore depend on their block running only once
            ' per database. EndWork, the last column here, comes from the block just above.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'نام پرسنل' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'Name' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'نام خانوادگی' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'Family' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'شماره شناسنامه' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'CERTIFICATE_NO' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'محل صدور' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'CERTIFICATE_LOCATION' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تاریخ صدور' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'CERTIFICATE_DATE' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'محل تولد' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'BIRTH_LOCATION' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تاریخ تولد' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'BIRTH_DATE' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'نام پدر' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'FATHER_NAME' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'نشانی' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'ADDRESS' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تلفن ثابت' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'PHONE' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'نام بانک' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'BankName' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'شماره حساب بانک' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'No_Hesab' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تاریخ خاتمه کار' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'EndWork' ", True, "")
        End If
        If UPD11 < "1391/04/09" Then
            ' Both scripts are re-run only while the stamp is below "1391/04/09".
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_SelBijackInfo.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_SelBijackSalary.Text, True, "")
        End If
        If UPD11 < "1391/04/10" Then
            ' FieldType and Priority are added as nullable ints, so existing CreateOutFile rows
            ' hold NULL in both.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " alter table CreateOutFile Add FieldType int  ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " alter table CreateOutFile Add Priority int  ", True, "")
            
        End If

        If UPD11 < "1391/04/20" Then
            ' The two columns are added before txtSP_CreateVoucher and txtFN_AccTitle are re-run,
            ' so those scripts run against a table that already has them.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " Alter Table ALL_FIELDS_INFO ADD AccTitleBed  varchar(4000) ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " Alter Table ALL_FIELDS_INFO ADD AccTitleBes  varchar(4000) ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateVoucher.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtFN_AccTitle.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtAddNMonth.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtNextMonth.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtNumberToStr.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtPriorMonth.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtBetWeen_Days.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSHAMSI_DATE.Text, True, "")

        End If

        ' A stamp with a suffix sorts after the plain date and before the next day. A database
        ' stamped "1391/05/03" runs this block and the ".3" block. One stamped "1391/05/03.2" runs
        ' only the ".3" block, because "1391/05/03.2" is not below itself. Both suffixed stamps
        ' are below "1391/05/05".
        If UPD11 < "1391/05/03.2" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_ComputeContract.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_RPT_LIsts.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")
            ' datStartInsuranceWork and datEndInsuranceWork get their descriptions only in the
            ' "1391/06/09.1" block.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " Alter Table PEOPLE ADD datStartInsuranceWork  varchar(10) ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " Alter Table PEOPLE ADD datEndInsuranceWork  varchar(10) ", True, "")
        End If

        If UPD11 < "1391/05/03.3" Then
            ' ItemFormula's ID is an identity seeded at 1, so inserts leave it out. Formula and
            ' Formula_Translate are varchar(max).
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[ItemFormula]( " & vbCrLf & _
                     "	[ID] [int] IDENTITY(1,1) NOT NULL, " & vbCrLf & _
                     "	[Cf_Id] [int] NULL, " & vbCrLf & _
                     "	[Name] [varchar](4000) NULL, " & vbCrLf & _
                     "	[FrsName] [varchar](1000) NULL, " & vbCrLf & _
                     "	[EngName] [varchar](1000) NULL, " & vbCrLf & _
                     "	[Nameoutfile] [varchar](1000) NULL, " & vbCrLf & _
                     "	[FormulaType] [int] NULL, " & vbCrLf & _
                     "	[Formula] [varchar](max) NULL, " & vbCrLf & _
                     "	[Formula_Translate] [varchar](max) NULL, " & vbCrLf & _
                     " CONSTRAINT [PK_ItemFormula] PRIMARY KEY CLUSTERED  " & vbCrLf & _
                     "( " & vbCrLf & _
                     "	[ID] ASC " & vbCrLf & _
                     ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " & vbCrLf & _
                     ") ON [PRIMARY]", True, "")
        End If

        If UPD11 < "1391/05/05" Then
            ' First form of Salary_Confg, with a plain int ID. The "1391/05/14" block drops it and
            ' rebuilds it with an identity ID, discarding any rows inserted in between.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[Salary_Confg]( " & vbCrLf & _
                    "	[ID] [int] NOT NULL, " & vbCrLf & _
                    "	[ItemName] [varchar](4000) NULL, " & vbCrLf & _
                    "	[ItemEng] [varchar](4000) NULL, " & vbCrLf & _
                    "	[CODE] [int] NULL, " & vbCrLf & _
                    "	[ItemVALUE] [varchar](8000) NULL, " & vbCrLf & _
                    "	[Start_DATE] [varchar](10) NULL, " & vbCrLf & _
                    "	[END_Date] [varchar](10) NULL, " & vbCrLf & _
                    "	[Descriptions] [varchar](8000) NULL, " & vbCrLf & _
                    " CONSTRAINT [PK_Salary_Confg] PRIMARY KEY CLUSTERED  " & vbCrLf & _
                    "( " & vbCrLf & _
                    "	[ID] ASC " & vbCrLf & _
                    ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " & vbCrLf & _
                    ") ON [PRIMARY]", True, "")
            ' The descriptions follow the CREATE TABLE because sp_addextendedproperty needs the
            ' table and its columns to exist.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'نام آیتم' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'Salary_Confg', @level2type=N'COLUMN',@level2name=N'ItemName' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'نام لاتین آیتم' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'Salary_Confg', @level2type=N'COLUMN',@level2name=N'ItemEng' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'کد آیتم' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'Salary_Confg', @level2type=N'COLUMN',@level2name=N'CODE' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'مقدار آیتم' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'Salary_Confg', @level2type=N'COLUMN',@level2name=N'ItemVALUE' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تاریخ شروع' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'Salary_Confg', @level2type=N'COLUMN',@level2name=N'Start_DATE'  ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تاریخ پایان' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'Salary_Confg', @level2type=N'COLUMN',@level2name=N'END_Date' ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'توضیحات' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'Salary_Confg', @level2type=N'COLUMN',@level2name=N'Descriptions'  ", True, "")

            ' The IF NOT EXISTS guard turns this insert into a no-op when Domain_Items already has
            ' ID 48 under DOM_ID 5, so running it again adds no duplicate.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "if not exists (select * from   Domain_Items   " & vbCrLf & _
                                            "			where  DOM_ID =5 " & vbCrLf & _
                                            "			and ID= 48 ) " & vbCrLf & _
                                            "Insert into Domain_Items(ID,DOM_ID,CODE,TITLE) " & vbCrLf & _
                                            "Values( 48,	5	, 22	, 'کد کارگاه بیمه تامین اجتماعی' )", True, "")

            ' WorkShopCODE starts here as varchar(100). The "1394/04/18" block converts it to int
            ' NOT NULL and adds a foreign key to S_Workshop.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " alter table PEOPLE add WorkShopCODE varchar(100)  ", True, "")

            ' Each view is dropped, if present, before its script from the form is re-run, so the
            ' script builds the view afresh over a PEOPLE table that now has WorkShopCODE. The
            ' IsView test keeps the drop from acting on an object that is not a view.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].[vwPEO_PST]') and OBJECTPROPERTY(id, N'IsView') = 1)  drop view [dbo].[vwPEO_PST] ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtvwPEO_PST.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].[vwPEO_PSTHokm]') and OBJECTPROPERTY(id, N'IsView') = 1)   drop view [dbo].[vwPEO_PSTHokm]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtvwPEO_PSTHokm.Text, True, "")
        End If
        If UPD11 < "1391/05/14" Then
            ' Drops and rebuilds Salary_Confg so that ID becomes IDENTITY(1,1). The inserts below
            ' name only code, ItemName and ItemEng. On the new empty table they receive IDs 1 to 5
            ' in insert order, matching their code values.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " drop table [dbo].[Salary_Confg]  ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[Salary_Confg]( " & vbCrLf & _
                    "	[ID] [int] Identity(1,1) NOT NULL, " & vbCrLf & _
                    "	[ItemName] [varchar](4000) NULL, " & vbCrLf & _
                    "	[ItemEng] [varchar](4000) NULL, " & vbCrLf & _
                    "	[CODE] [int] NULL, " & vbCrLf & _
                    "	[ItemVALUE] [varchar](8000) NULL, " & vbCrLf & _
                    "	[Start_DATE] [varchar](10) NULL, " & vbCrLf & _
                    "	[END_Date] [varchar](10) NULL, " & vbCrLf & _
                    "	[Descriptions] [varchar](8000) NULL, " & vbCrLf & _
                    " CONSTRAINT [PK_Salary_Confg] PRIMARY KEY CLUSTERED  " & vbCrLf & _
                    "( " & vbCrLf & _
                    "	[ID] ASC " & vbCrLf & _
                    ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " & vbCrLf & _
                    ") ON [PRIMARY]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Insert into [dbo].[Salary_Confg]( code , ItemName, ItemEng) Values( 1, 'کدحساب جمع درآمد' , 'SumEarning')", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Insert into [dbo].[Salary_Confg]( code , ItemName, ItemEng) Values( 2, 'کدحساب خالص پرداختی' , 'EarningPay')", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Insert into [dbo].[Salary_Confg]( code , ItemName, ItemEng) Values( 3, 'کد حساب جمع کسور' , 'SumReduce')", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Insert into [dbo].[Salary_Confg]( code , ItemName, ItemEng) Values( 4, 'کد حساب جمع وام ها' , 'SumLoan')", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Insert into [dbo].[Salary_Confg]( code , ItemName, ItemEng) Values( 5, 'اولین ماه محاسبات حقوق' , 'SalaryComputeFirstly')", True, "")
            ' Sal_Rpt_Bime's script is re-run once the five Salary_Confg rows are in place.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_Rpt_Bime.Text, True, "")
        End If
        If UPD11 < "1391/05/14.2" Then
            ' Code 6 has its own suffixed stamp, so a database already stamped "1391/05/14" still
            ' gets this row. It takes the next identity value of Salary_Confg.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Insert into [dbo].[Salary_Confg]( code , ItemName, ItemEng) Values( 6, 'فرمول ورود اطلاعات کارکرد بیمه در تایم کارت' , 'BimeTimeCard')", True, "")
        End If
        If UPD11 < "1391/05/17" Then
            ' The procedure is dropped first, guarded by IsProcedure, so that txtSP_CreateOutFiles
            ' can create it again. The Replace in the "1393/09/17" block shows that this text
            ' contains "Create ".
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, " if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].[SP_CreateOutFiles]') and OBJECTPROPERTY(id, N'IsProcedure') = 1)  Drop Procedure SP_CreateOutFiles ", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")
        End If
        If UPD11 < "1391/05/28" Then
            ' Code_Comp is a smallint key supplied by the inserter, not an identity. The name and
            ' telephone fields are required.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[E_Company](" & _
                                            "	[Code_Comp] [smallint] NOT NULL," & _
                                            "	[Name_Comp] [varchar](50) NOT NULL," & _
                                            "	[Sub_Comp] [varchar](50) NOT NULL," & _
                                            "	[Pic_Comp] [image] NULL," & _
                                            "	[ADD_Comp] [varchar](200) NULL," & _
                                            "	[Tel_Comp] [varchar](20) NOT NULL," & _
                                            "	[Fax_Comp] [varchar](20) NULL," & _
                                            "	[Serial_Comp] [varchar](20) NULL," & _
                                            "	[Post_Comp] [varchar](10) NULL," & _
                                            "	[Sabt_Comp] [varchar](10) NULL," & _
                                            "	[Meli_Comp] [varchar](15) NULL," & _
                                            " CONSTRAINT [PK_E_Company] PRIMARY KEY CLUSTERED " & _
                                            "(" & _
                                            "	[Code_Comp] ASC" & _
                                            ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                                            ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]", True, "")
        End If

        If UPD11 < "1391/05/31" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")
        End If
        If UPD11 < "1391/05/31.1" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_InsConstantForNewMonth.Text, True, "")
        End If

        If UPD11 < "1391/06/09" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")

        End If
        If UPD11 < "1391/06/09.1" Then
            ' Descriptions for the two insurance-date columns added in the "1391/05/03.2" block.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تاریخ آغاز به کاربیمه' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'datStartInsuranceWork'", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تاریخ ترک کاربیمه' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'datEndInsuranceWork'", True, "")
        End If
        If UPD11 < "1391/06/23" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")
            ' Describes the WorkDayIns column that the "1391/04/03" block added to
            ' Salary_TimeCard.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'تعدادروز کارکرد بیمه' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'Salary_TimeCard', @level2type=N'COLUMN',@level2name=N'WorkDayIns'", True, "")

        End If
        If UPD11 < "1391/07/19" Then
            ' Both scripts are re-run by several blocks, each time with the form's text as it
            ' stands in that build.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_InsConstantForNewMonth.Text, True, "")
        End If
        If UPD11 < "1391/09/01" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_InsConstantForNewMonth.Text, True, "")
        End If
        If UPD11 < "1391/11/30" Then
            ' The column is added first, so the constraint and the update can refer to it. A
            ' default constraint only fills rows inserted later; existing rows keep NULL in the
            ' new column. That is why the Update then sets Has_Print to 1 on every row.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table All_Fields_Info Add Has_Print Bit Null", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE dbo.All_Fields_Info ADD CONSTRAINT DF_All_Fields_Info_Has_Print DEFAULT 1 FOR Has_Print", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Update All_Fields_Info Set Has_Print = 1", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.TextBox19.Text, True, "")
        End If
        If UPD11 < "1391/12/01" Then
            ' All backup and company fields are added as nullable in one ALTER, so the existing
            ' Setting row keeps NULL in each.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter TABLE Setting Add Back_Dir varchar(200) NULL," & _
                                            "	Back_Auto bit NULL," & _
                                            "	Back_Client bit NULL,Back_Sub bit NULL," & _
                                            "	Back_Enc bit NULL," & _
                                            "	Back_Pass varchar(200) NULL,Is_Graphic bit NULL,Company_Desc varchar(100) NULL, Company_ADD varchar(250) NULL,Company_Logo image NULL", True, "")
            ' PR_KillUser walks the spids attached to the named database from lowest to highest.
            ' Each pass kills the current spid and then selects the smallest spid above it, and
            ' the loop ends when none is left. Example: spids 52, 57 and 61 are killed in that
            ' order.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create PROCEDURE [dbo].[PR_KillUser] (@dbname varchar(100))  AS BEGIN Declare @spid int Select @spid = min(spid) from master.dbo.sysprocesses 	where dbid = db_id(@dbname) While @spid Is Not Null Begin Execute ('Kill ' + @spid) Select @spid = min(spid) from master.dbo.sysprocesses where dbid = db_id(@dbname) and spid > @spid END END", True, "")

        End If
        If UPD11 < "1392/03/20" Then
            ' Del_Filde is called on each object name before that object's form script runs
            ' further down. The calls come first and the scripts second, in the same object order,
            ' and vwPEO_PST gets the same pairing at the end.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde SAL_RPT_Lists", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde SAL_RPT_MAZAYA_TEMP", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde Sal_Rpt_Bime", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde Sal_Rpt_Mazaya_Kartable", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_RPT_LIsts.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSAL_RPT_MAZAYA_TEMP.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_Rpt_Bime.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_Rpt_Mazaya_Kartable.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtGet_Filds_Name.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_ComputeContract.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde vwPEO_PST", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtvwPEO_PST.Text, True, "")

        End If
        If UPD11 < "1393/03/20" Then
            ' S_Groh is a tree. Code_S_GH holds the parent's Code_S_Groh, and row 0 is the root,
            ' whose parent is itself.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[S_Groh](" & _
                                "[Code_S_Groh] [int] NOT NULL," & _
                                "[Name_S_Groh] [varchar](50) NOT NULL," & _
                                "[Code_S_GH] [int] NOT NULL," & _
                                "[NG] [varchar](50) NOT NULL," & _
                                " CONSTRAINT [PK_S_Groh] PRIMARY KEY CLUSTERED " & _
                                "(" & _
                                "[Code_S_Groh] ASC" & _
                                ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                                ") ON [PRIMARY]", True, "")
            ' Adds a self-referencing foreign key and defaults of 0, so a row inserted without a
            ' parent hangs under the root. WITH CHECK validates existing rows, and the table is
            ' still empty at this point.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[S_Groh]  WITH CHECK ADD  CONSTRAINT [FK_S_Groh_S_Groh] FOREIGN KEY([Code_S_GH]) REFERENCES [dbo].[S_Groh] ([Code_S_Groh]) ALTER TABLE [dbo].[S_Groh] CHECK CONSTRAINT [FK_S_Groh_S_Groh] ALTER TABLE [dbo].[S_Groh] ADD  CONSTRAINT [DF_S_Groh_Code_S_GH]  DEFAULT ((0)) FOR [Code_S_GH] ALTER TABLE [dbo].[S_Groh] ADD  CONSTRAINT [DF_S_Groh_NG]  DEFAULT ((0)) FOR [NG]", True, "")
            ' The root row must go in before the copy below, because every copied row names 0 as
            ' its parent and the foreign key rejects a parent that does not exist. Copied rows
            ' keep their BaseInfo ID as Code_S_Groh. Their NG is the root's name, an underscore
            ' and the title.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "insert into S_Groh values(0,'موسسه',0,'موسسه')", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "insert into S_Groh select ID,TITLE,0,'موسسه_' + TITLE  from BaseInfo Where DOMI_ID = 18", True, "")
            ' Moves POST.HozeKhedmat from its BaseInfo foreign key to S_Groh: the old constraint
            ' is dropped, the column is made nullable, and the new key is added WITH CHECK.
            ' Existing HozeKhedmat values pass that check only if they are IDs that were copied
            ' into S_Groh above.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[POST] DROP CONSTRAINT [FK_POST_BaseInfo]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE [POST] Alter Column HozeKhedmat int null", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE [POST]  WITH CHECK ADD  CONSTRAINT [FK_POST_S_Groh] FOREIGN KEY([HozeKhedmat]) REFERENCES [S_Groh] ([Code_S_Groh]) ALTER TABLE [POST] CHECK CONSTRAINT [FK_POST_S_Groh]", True, "")
            ' Get_S_Groh builds the path from the top level down to the given node, joined by '/',
            ' and leaves out the root. Example with rows (0,root,0), (5,A,0) and (9,B,5): for 9
            ' the loop yields '/B', then '/A/B', and stops when the parent is 0. The final
            ' substring then drops the first '/' to give 'A/B'. For 0, or a code absent from
            ' S_Groh, it returns an empty string.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_S_Groh](@Code_S_Groh int) RETURNS varchar(250) AS BEGIN	DECLARE @SathName varchar(150)	Declare  @Code_S_Groh2 int = 0	Declare @P_Code int	Declare @L_Name varchar(150) = ''	Declare @Pr_Code int	Set @SathName=''	Select @Code_S_Groh2 = isnull(Code_S_Groh,0) From S_Groh Where Code_S_Groh =@Code_S_Groh  IF @Code_S_Groh2 <> 0 begin			SET @P_Code=@Code_S_Groh		while @P_Code <> 0 begin			SET @L_Name=@SathName			Select @SathName=Name_S_Groh,@PR_Code=Code_S_GH From S_Groh Where Code_S_Groh=@P_Code			if not @SathName is null begin				if @Code_S_Groh<>0 Set @SathName='/' + @SathName			SET @SathName=@SathName+@L_Name			SET @P_Code=@PR_CODE			end 			else Break		end	End Set @SathName = substring(@SathName,2,999) RETURN(@SathName) END", True, "")

            ' The view calls Get_S_Groh, so the function must be created first. HozeKhedmat_Title
            ' is the path the function returns, and only rows with Status_TYPE 1 appear in the
            ' view.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter View [dbo].[vwPEO_PST] As Select PEO.* ,PST.PST_TITLE,PST.HozeKhedmat,PST.VahedKhedmat, PST.Cost_Center,PST. Location_Index ,BI_POST.TITLE Post_Title ,dbo.Get_S_Groh(HozeKhedmat) HozeKhedmat_Title ,PST.JobGroup ,ISNULL(PST.JobGrade,0)  as JobGrade  from PEOPLE  PEO left join POST PST ON PEO.ID =PST.PEO_ID  left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID  where Status_TYPE=1", True, "")
        End If
        If UPD11 < "1393/03/21" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[BaseValue] DROP CONSTRAINT [FK_BaseValue_BaseInfo]", True, "")
            ' Drops and re-adds the same foreign key with ON DELETE CASCADE, so deleting a
            ' BaseInfo row now also deletes its BaseValue rows instead of being refused. The drop
            ' comes first because the constraint name is reused.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[BaseValue]  WITH CHECK ADD  CONSTRAINT [FK_BaseValue_BaseInfo] FOREIGN KEY([BSI_ID]) REFERENCES [dbo].[BaseInfo] ([ID]) ON DELETE CASCADE ALTER TABLE [dbo].[BaseValue] CHECK CONSTRAINT [FK_BaseValue_BaseInfo]", True, "")

        End If
        If UPD11 < "1393/04/17" Then
            ' Get_S_Groh_S returns one name rather than a path. With @IS_First 0 it returns the
            ' node's own name. With 1 it climbs parents until it reaches a node whose parent is 0,
            ' and returns that node's name. With the rows above, (9,0) gives 'B' and (9,1) gives
            ' 'A'. A code of 0, or an absent code, gives an empty string.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_S_Groh_S](@Code_S_Groh int,@IS_First bit) RETURNS varchar(250) AS BEGIN	DECLARE @SathName varchar(150)	Declare @Code_S_Groh2 int = 0	Declare @P_Code int	Declare @L_Name varchar(150) = ''	Declare @Pr_Code int	Set @SathName=''	Select @Code_S_Groh2 = isnull(Code_S_Groh,0) From S_Groh Where Code_S_Groh =@Code_S_Groh  IF @Code_S_Groh2 <> 0 begin			SET @P_Code=@Code_S_Groh		while @P_Code <> 0 begin			SET @L_Name=@SathName			Select @SathName=Name_S_Groh,@PR_Code=Code_S_GH From S_Groh Where Code_S_Groh=@P_Code				if @IS_First = 0 begin		RETURN(@SathName)	end	if @IS_First = 1 and @PR_CODE = 0 begin		RETURN(@SathName)	end	if not @SathName is null begin						if @Code_S_Groh <> 0 			SET @P_Code=@PR_CODE		end 				else Break			end	End RETURN(@SathName) end ", True, "")
        End If
        If UPD11 < "1393/04/28" Then
            Dim LSQL As String
            ' Edit_Filde_Prop looks up a column's default constraint, its definition and its type.
            ' In order, it then drops the constraint, alters the column to TYPE_NAME of that type,
            ' and adds the saved default back under a system-generated name. The drop must come
            ' before ALTER COLUMN, because SQL Server refuses to alter a column that a default is
            ' bound to.
            LSQL = "Create PROCEDURE [dbo].[Edit_Filde_Prop](@Name_Table nvarchar(50),@Name_Filde nvarchar(50)) AS " & vbCrLf
            LSQL = LSQL & " DECLARE @defaultname VARCHAR(255),@executesql VARCHAR(1000),@definition varchar(50),@user_type_id int" & vbCrLf
            LSQL = LSQL & " SELECT @defaultname = dc.name,@definition=[definition],@user_type_id=user_type_id" & vbCrLf
            LSQL = LSQL & " FROM sys.default_constraints dc" & vbCrLf
            LSQL = LSQL & " INNER JOIN sys.columns sc" & vbCrLf
            LSQL = LSQL & " ON dc.parent_object_id = sc.object_id" & vbCrLf
            LSQL = LSQL & " AND dc.parent_column_id = sc.column_id" & vbCrLf
            LSQL = LSQL & " WHERE OBJECT_NAME (parent_object_id) =  @Name_Table " & vbCrLf
            LSQL = LSQL & " AND sc.name =@Name_Filde" & vbCrLf
            LSQL = LSQL & " SET @executesql =  'ALTER TABLE '+ @Name_Table +'  DROP CONSTRAINT ' + @defaultname" & vbCrLf
            LSQL = LSQL & " EXEC(@executesql)" & vbCrLf
            LSQL = LSQL & " SET @executesql = 'ALTER TABLE '+ @Name_Table +' ALTER COLUMN '+ @Name_Filde +' ' + TYPE_NAME(@user_type_id)" & vbCrLf
            LSQL = LSQL & " EXEC(@executesql)" & vbCrLf
            LSQL = LSQL & " SET @executesql = 'ALTER TABLE  '+ @Name_Table +' ADD DEFAULT ' + @definition + ' FOR ' + @Name_Filde" & vbCrLf
            LSQL = LSQL & " EXEC(@executesql)" & vbCrLf
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, LSQL, True, "")
        End If
        If UPD11 < "1393/04/30" Then
            Dim LSQL As String
            ' Adds row 6 of Proc_Formula for 'Time_Card'. The formula is one literal of entries
            ' ending in semicolons, each made of a Persian caption, a field name and a number
            ' separated by colons. WorkDayIns is the Salary_TimeCard column added by the
            ' "1391/04/03" block. The vbCrLf pieces sit inside the quotes, so the stored text
            ' keeps a line break after each entry.
            LSQL = " insert into  Proc_Formula(ID,Proc_Name,Formula) values(6," & vbCrLf
            LSQL = LSQL & " 'Time_Card'" & vbCrLf
            LSQL = LSQL & " ,'شناسایی:EMP:80; " & vbCrLf
            LSQL = LSQL & " نام:name:80; " & vbCrLf
            LSQL = LSQL & " نام خانوادگی:family:120; " & vbCrLf
            LSQL = LSQL & " کارکردماه:WorkDay:100; " & vbCrLf
            LSQL = LSQL & " کارکردبیمه:WorkDayIns:120; " & vbCrLf
            LSQL = LSQL & " ساعت اضافه کار:OverHour:130; " & vbCrLf
            LSQL = LSQL & " تاخیر تعجیل:DelayMin:100; " & vbCrLf
            LSQL = LSQL & " استعلاجی:Sick_Vacation:80; " & vbCrLf
            LSQL = LSQL & " نوبتکار:Shift:130; " & vbCrLf
            LSQL = LSQL & " ساعت کارکرد:SENTRY:120; " & vbCrLf
            LSQL = LSQL & " غیبت:Absence:80; " & vbCrLf
            LSQL = LSQL & " مرخصی بدون حقوق:VACATION_SALARYFREE_DAILY:120; " & vbCrLf
            LSQL = LSQL & " تعداد روز ماموریت:MissionDay:100; " & vbCrLf
            LSQL = LSQL & " تعداد ساعت ماموریت:MissionHour:100; " & vbCrLf
            LSQL = LSQL & " تعداد تعطیل کاری:Friday:100; " & vbCrLf
            LSQL = LSQL & " ماموریت خارجی:Mission_Exprot:100' " & vbCrLf
            LSQL = LSQL & ")"
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, LSQL, True, "")
            
        End If
        If UPD11 < "1393/05/10" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_ComputeContract.Text, True, "")
        End If
        If UPD11 < "1393/06/05" Then
            ' Rebuilds Get_Value_Hokm from the form and adds single-column indexes. The
            ' POST(PEO_ID) index backs the PEO.ID = PST.PEO_ID joins in the vwPEO_PST views.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_Value_Hokm.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Index EMPINDEX ON PEOPLE(EMP)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Index EMPINDEX_Time ON Salary_TimeCard(EMP)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Index INDEX_Y_Time ON Salary_TimeCard(YearMonth)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Index INDEX_EMP_SD ON Salary_Details(EMP)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Index INDEX_SH_SD ON Salary_Details(SH_ID)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Index INDEX_ID_PP ON PEOPLE_PROP(PEO_ID)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Index INDEX_ID_PS ON POST(PEO_ID)", True, "")
            
        End If
        If UPD11 < "1393/07/02" Then
            ' Adding Code_User as NOT NULL with DEFAULT(100) fills every existing PEOPLE row with
            ' 100. The foreign key is added WITH CHECK, so User_Setting must already contain
            ' Code_User 100, or the constraint cannot be created.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table PEOPLE ADD Code_User int Not Null Default(100) ;ALTER TABLE [dbo].[PEOPLE]  WITH CHECK ADD  CONSTRAINT [FK_PEOPLE_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ALTER TABLE [dbo].[PEOPLE] CHECK CONSTRAINT [FK_PEOPLE_User_Setting]", True, "")
            ' Get_Name_User returns the Name_User for the given code. It returns NULL when no row
            ' matches, because the variable is then never assigned.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Function [dbo].[Get_Name_User](@Code_User int ) Returns varchar(250) As  Begin Declare @Return_Name varchar (50) Select @Return_Name = Name_User From Portal_User_Setting Where Code_User = @Code_User Return @Return_Name End", True, "")

            ' vwPEO_PSTHokm covers Status_TYPE 2 rows, whereas vwPEO_PST covers Status_TYPE 1.
            ' STATUS_H_TITLE turns Status_H 1, 2 and 3 into labels. NULL is read as 0, and 0 or
            ' any other value yields a NULL title.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter View vwPEO_PSTHokm  As select PEO.* ,PST.PST_TITLE,PST.HozeKhedmat,PST.VahedKhedmat, PST.Cost_Center,PST. Location_Index 	,BI_POST.TITLE Post_Title,dbo.Get_S_Groh(HozeKhedmat) HozeKhedmat_Title	,BI_TypeHokm.TITLE  as TypeHokm_TITLE 	,PST.JobGroup	,ISNULL(PST.JobGrade,0)  as JobGrade	,case when  ISNULL(PEO.Status_H ,0)=1 then 'پیش نویس'		  when  ISNULL(PEO.Status_H ,0)=2 then 'قطعی شده'		  when  ISNULL(PEO.Status_H ,0)=3 then 'اصلاح شده'	END as STATUS_H_TITLE from PEOPLE  PEO left join POST PST ON PEO.ID =PST.PEO_ID left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID   left join BaseInfo BI_TypeHokm ON PEO.Type_Hokm =BI_TypeHokm.ID where Status_TYPE=2", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter View [dbo].[vwPEO_PST] As Select PEO.* ,PST.PST_TITLE,PST.HozeKhedmat,PST.VahedKhedmat, PST.Cost_Center,PST. Location_Index ,BI_POST.TITLE Post_Title ,dbo.Get_S_Groh(HozeKhedmat) HozeKhedmat_Title ,PST.JobGroup ,ISNULL(PST.JobGrade,0)  as JobGrade  from PEOPLE  PEO left join POST PST ON PEO.ID =PST.PEO_ID  left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID  where Status_TYPE=1", True, "")
            ' Get_OverHour passes values up to 300 through unchanged and integer-divides larger
            ' ones by 4800. For example, 250 gives 250, 9600 gives 2 and 4000 gives 0.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_OverHour](@OverHour int)  RETURNS int AS BEGIN  Declare @Ret int if @OverHour <= 300 begin Set @Ret =@OverHour end if @OverHour > 300 begin Set @Ret = @OverHour / 4800 end Return (@Ret) END", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table Salary_TimeCard Add Transport smallint", True, "")

        End If
        If UPD11 < "1393/07/05" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table Salary_TimeCard add  Reward int ", True, "")
        End If

        If UPD11 < "1393/08/16" Then
            ' Get_Value_Hokm goes through Del_Filde before its form script runs again. The same
            ' pair recurs in the "1394/09/20" block.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde Get_Value_Hokm", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_Value_Hokm.Text, True, "")
            ' vwPEO_PST_Last keeps only the PEOPLE rows whose ID appears as some row's MAX_ID.
            ' MAX_ID is the column added and filled by the "1402/05/18" block.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER View [dbo].[vwPEO_PST_Last] As Select PEO.* ,PST.PST_TITLE,PST.HozeKhedmat,PST.VahedKhedmat, PST.Cost_Center,PST. Location_Index ,BI_POST.TITLE Post_Title ,dbo.Get_S_Groh(HozeKhedmat) HozeKhedmat_Title ,PST.JobGroup ,ISNULL(PST.JobGrade,0)  as JobGrade from PEOPLE  PEO left join POST PST ON PEO.ID =PST.PEO_ID  left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID Where PEO.ID in(Select DISTINCT MAX_ID From PEOPLE)", True, "")
        End If

        If UPD11 < "1393/09/10" Then
            ' Salary_Reward stores reward amounts by EMP and YearMonth, keyed by an identity. The
            ' "1394/09/20" block indexes EMP and YearMonth.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[Salary_Reward](" & _
                                            "[ID_Reward] [bigint] IDENTITY(1,1) NOT NULL," & _
                                            "[EMP] [bigint] NULL," & _
                                            "[YearMonth] [varchar](10) NULL," & _
                                            "[Price_Reward] [int] NULL," & _
                                            " CONSTRAINT [PK_Salary_Reward] PRIMARY KEY CLUSTERED " & _
                                            "(" & _
                                            "[ID_Reward] ASC" & _
                                            ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                                            ") ON [PRIMARY]", True, "")
        End If

        If UPD11 < "1393/09/17" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table CreateOutFile Add IS_Total Bit Null", True, "")
            ' IS_Total is added first, and then the procedure is changed in place. Replace turns
            ' every exact "Create " in the form text into "ALTER ", so the existing procedure is
            ' replaced without a drop. The match is case-sensitive: "CREATE " or "create " would
            ' stay as it is.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text.Replace("Create ", "ALTER "), True, "")
        End If


        If UPD11 < "1393/09/18" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde SAL_RPT_Lists", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_RPT_LIsts.Text, True, "")
        End If

        If UPD11 < "1393/09/23" Then
            ' Get_Base_Title and Get_Base_Value each look up one BaseInfo title or BaseValue value
            ' by ID, and return NULL when nothing matches. When several BaseValue rows share a
            ' BSI_ID, the value of one of them is kept. LSQl lists both functions among its People
            ' expressions.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Function [dbo].[Get_Base_Title](@ID int ) Returns varchar(250) As  Begin Declare @Return_Name varchar (50) Select @Return_Name = Title From BaseInfo Where ID = @ID Return @Return_Name End", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Function [dbo].[Get_Base_Value](@ID int ) Returns varchar(250) As  Begin Declare @Return_Name varchar (50) Select @Return_Name = Value From BaseValue Where BSI_ID = @ID Return @Return_Name End", True, "")
        End If

        If UPD11 < "1393/09/24" Then
            ' VW_Out_List starts as a view of every People column. LSQl is then sent through the
            ' same command routine as the schema statements.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create View VW_Out_List as Select * From People", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, LSQl, True, "")

        End If
        If UPD11 < "1393/10/24" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")
        End If
        If UPD11 < "1394/02/20" Then
            ' Get_Type_Hokm accepts an EMP but returns 0 for every input.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Function [dbo].[Get_Type_Hokm](@EMP bigint) Returns int As  Begin Return 0 End", True, "")
        End If

        If UPD11 < "1394/03/10" Then
            ' Get_User_OP maps codes 0 to 5 to Persian operation labels; any other code returns
            ' NULL.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE FUNCTION [dbo].[Get_User_OP] (@NOE tinyint)  RETURNS varchar(50) AS BEGIN " & _
                                            "	Declare @Ret varchar(50) if @NOE = 0 Begin set @Ret = 'ورود كاربر' end if @NOE = 1 Begin set @Ret = 'خروج كاربر' end if @NOE = 2 Begin set @Ret = 'گزارشگيري' end if @NOE = 3 Begin set @Ret = 'حذف اطلاعات' end if @NOE = 4 Begin set @Ret = 'ذخيره اطلاعات' end if @NOE = 5 Begin set @Ret = 'اصلاح گزارش' end  Return (@Ret) END", True, "")
            ' Status_Padash is added NOT NULL with a default, so existing Salary_Header rows get
            ' 0. The "1394/04/03" block adds Status_Mission the same way.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "alter Table Salary_Header Add Status_Padash tinyint Default 0 Not Null", True, "")
        End If
        If UPD11 < "1394/03/20" Then
            ' Salary_Mission requires dates, times, counts and text on insert; only EMP and
            ' YearMonth may be NULL. The time columns are varchar(5), the same width as the
            ' '08:30' default given to Setting later.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE Salary_Mission(ID_Mission bigint IDENTITY(1,1) NOT NULL,EMP bigint NULL,YearMonth varchar(10) NULL,Date_Start varchar(10) Not Null," & _
                                            "Time_Start varchar(5) Not Null,Date_End varchar(10) Not Null,Time_End varchar(5) Not Null,Per_Roz smallint not Null,Per_Beytote smallint not Null,Masafat smallint not Null,Matn_Mission Varchar(200) Not Null, " & _
                                            "CONSTRAINT [PK_Salary_Mission] PRIMARY KEY CLUSTERED (ID_Mission ASC) WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "")
        End If
        If UPD11 < "1394/04/03" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "alter Table Salary_Header Add Status_Mission tinyint Default 0 Not Null", True, "")
        End If
        If UPD11 < "1394/04/13" Then
            ' Each new NOT NULL column carries a default, which SQL Server uses to fill existing
            ' rows. Salary_Mission and CreateOutFile rows already present therefore get 0.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter TABLE Salary_Mission Add Price_D int Not Null default(0), Price_N int Not Null default(0), Price_C int Not Null default(0)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table CreateOutFile Add IS_Reward Bit Not Null Default(0)", True, "")
        End If
        If UPD11 < "1394/04/18" Then
            ' S_Workshop is filled from vwBaseValues rows with DOMI_ID 48. Each row keeps its ID
            ' as Code_Workshop, uses its title for both name fields and its value as
            ' Bime_Workshop, and leaves the address and tax fields empty. The domain number equals
            ' the Domain_Items ID inserted by the "1391/05/05" block.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE S_Workshop(Code_Workshop int NOT NULL,Name_Workshop Varchar(100) Not Null,Kar_Workshop Varchar(100) Not Null,ADD_Workshop Varchar(200) Not Null," & _
                                            "Bime_Workshop Varchar(20) Not Null,Tax_Workshop Varchar(20) Not Null CONSTRAINT [PK_S_Workshop] PRIMARY KEY CLUSTERED (Code_Workshop ASC) WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "insert into S_Workshop(Code_Workshop,Name_Workshop,Kar_Workshop,ADD_Workshop,Bime_Workshop,Tax_Workshop) select ID,TITLE,TITLE,'',Value,'' from vwBaseValues Where DOMI_ID = 48", True, "")
            ' The order matters. WorkShopCODE can become int NOT NULL only if every existing value
            ' converts to an int and none is NULL. The foreign key added next then checks each
            ' value against the Code_Workshop rows copied just above.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table People Alter Column WorkShopCODE int Not Null", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE PEOPLE ADD CONSTRAINT FK_PEOPLE_S_Workshop FOREIGN KEY (WorkShopCODE) REFERENCES dbo.S_Workshop(Code_Workshop)", True, "")
        
        End If
        If UPD11 < "1394/05/18" Then
            ' Salary_Arrival holds arrival records with start and end times, two bit flags and two
            ' smallint columns, all required except EMP.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE Salary_Arrival(ID_Arrival bigint IDENTITY(1,1) NOT NULL,EMP bigint NULL,Date_Arrival varchar(10) Not Null," & _
                                            "Time_Start varchar(5) Not Null,Time_End varchar(5) Not Null,IS_Ezafe bit Not Null,IS_Gheybat bit not null,T_Ezafe smallint Not Null,T_Kasr smallint Not Null, " & _
                                            "CONSTRAINT [PK_Salary_Arrival] PRIMARY KEY CLUSTERED (ID_Arrival ASC) WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "")

        End If
        If UPD11 < "1394/06/18" Then
            ' Adding NOT NULL columns with defaults gives the existing Setting row 08:30 and
            ' 14:30.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table Setting Add Time_Start Varchar(5) Not Null Default('08:30'),Time_End  Varchar(5) Not Null Default('14:30')", True, "")
        End If

        If UPD11 < "1394/06/31" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txt_Sal_Rpt_InfoHokm.Text, True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txt_Sal_Rpt_MazayaHokm_All.Text, True, "")
        End If


        If UPD11 < "1394/09/20" Then
            ' Get_Time_Vorod also goes through Del_Filde before its form script is re-run.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde Get_Time_Vorod", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_Time_Vorod.Text, True, "")

            ' Creates Tmp_Type_Hokm, which MDL_Tmp_Type_Hokm clears and refills at the end of
            ' every run. The refill runs whatever the stamp, so on an older database this block
            ' must have run first.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Create Table Tmp_Type_Hokm (ID int)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde Get_Value_Hokm", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_Value_Hokm.Text, True, "")
            ' Nonclustered indexes on the Salary_Reward and People columns named in each
            ' statement.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_Salary_Reward_EMP ON dbo.Salary_Reward(EMP) ON [PRIMARY]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_Salary_Reward_Date ON dbo.Salary_Reward(YearMonth) ON [PRIMARY]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_People_EMP ON dbo.People(EMP) ON [PRIMARY]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_People_Status_H ON dbo.People(Status_H) ON [PRIMARY]", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_People_EXECUTE_DATE ON dbo.People(EXECUTE_DATE) ON [PRIMARY]", True, "")

            
        End If
        If UPD11 < "1395/02/20" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "dbo.Del_Filde Sal_Rpt_Bime", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSal_Rpt_Bime.Text, True, "")
        End If
        If UPD11 < "1395/03/20" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateVoucher.Text, True, "")
        End If
        If UPD11 < "1395/11/20" Then
            ' A_Lunch and A_Snack are nullable, so earlier time-card rows hold NULL in both.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table Salary_TimeCard add A_Lunch int Null", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Alter Table Salary_TimeCard add A_Snack int Null", True, "")
        End If
        If UPD11 < "1396/03/01" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_CreateOutFiles.Text, True, "")
        End If
        If UPD11 < "1397/08/20" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, frm_ST_Load.txtSP_InsConstantForNewMonth.Text, True, "")
        End If

        If UPD11 < "1402/05/18" Then
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER TABLE PEOPLE ADD MAX_ID BIGINT NULL", True, "")
            ' This is a separate command from the ALTER because SQL Server compiles a batch before
            ' running it, so the new column cannot be referenced in the same batch that adds it.
            ' Each row gets the highest ID among rows of its EMP with Status_H 2. Example: for EMP
            ' 7 with IDs 10 and 14 at Status_H 2 and ID 15 at Status_H 1, all three rows get
            ' MAX_ID 14. An EMP with no Status_H 2 row gets NULL.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "UPDATE PEO SET MAX_ID = (Select Max(PEOPLE.ID) From PEOPLE Where PEOPLE.EMP = PEO.EMP AND PEOPLE.Status_H=2 Group By PEOPLE.emp) FROM PEOPLE PEO", True, "")
            ' With MAX_ID filled, vwPEO_PST_Last returns only row 14 for EMP 7 in the example
            ' above, since only 14 appears as a MAX_ID.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER View [dbo].[vwPEO_PST_Last] As " & vbCrLf &
                "                Select PEO.* " & vbCrLf &
                "                ,PST.PST_TITLE,PST.HozeKhedmat,PST.VahedKhedmat, PST.Cost_Center,PST. Location_Index ,BI_POST.TITLE Post_Title " & vbCrLf &
                "                ,dbo.Get_S_Groh(HozeKhedmat) HozeKhedmat_Title ,PST.JobGroup ,ISNULL(PST.JobGrade,0)  as JobGrade " & vbCrLf &
                "                from PEOPLE  PEO " & vbCrLf &
                "                left join POST PST ON PEO.ID =PST.PEO_ID  " & vbCrLf &
                "                left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID " & vbCrLf &
                "                Where PEO.ID in(Select DISTINCT MAX_ID From PEOPLE)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER View [dbo].[vwPEO_PST] As Select PEO.* ,PST.PST_TITLE,PST.HozeKhedmat,PST.VahedKhedmat, PST.Cost_Center,PST. Location_Index ,BI_POST.TITLE Post_Title ,dbo.Get_S_Groh(HozeKhedmat) HozeKhedmat_Title ,PST.JobGroup ,ISNULL(PST.JobGrade,0)  as JobGrade  from PEOPLE  PEO left join POST PST ON PEO.ID =PST.PEO_ID  left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID  where Status_TYPE=1", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER View [dbo].[vwPEO_PST_Last] As " & vbCrLf &
                "                Select PEO.* " & vbCrLf &
                "                ,PST.PST_TITLE,PST.HozeKhedmat,PST.VahedKhedmat, PST.Cost_Center,PST. Location_Index ,BI_POST.TITLE Post_Title " & vbCrLf &
                "                ,dbo.Get_S_Groh(HozeKhedmat) HozeKhedmat_Title ,PST.JobGroup ,ISNULL(PST.JobGrade,0)  as JobGrade " & vbCrLf &
                "                from PEOPLE  PEO " & vbCrLf &
                "                left join POST PST ON PEO.ID =PST.PEO_ID  " & vbCrLf &
                "                left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID " & vbCrLf &
                "                Where PEO.ID in(Select DISTINCT MAX_ID From PEOPLE)", True, "")
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "ALTER View [dbo].[vwPEO_PSTHokm]  As select PEO.* ,PST.PST_TITLE,PST.HozeKhedmat,PST.VahedKhedmat, PST.Cost_Center,PST. Location_Index 	,BI_POST.TITLE Post_Title,dbo.Get_S_Groh(HozeKhedmat) HozeKhedmat_Title	,BI_TypeHokm.TITLE  as TypeHokm_TITLE 	,PST.JobGroup	,ISNULL(PST.JobGrade,0)  as JobGrade	,case when  ISNULL(PEO.Status_H ,0)=1 then 'پیش نویس'		  when  ISNULL(PEO.Status_H ,0)=2 then 'قطعی شده'		  when  ISNULL(PEO.Status_H ,0)=3 then 'اصلاح شده'	END as STATUS_H_TITLE from PEOPLE  PEO left join POST PST ON PEO.ID =PST.PEO_ID left join BaseInfo BI_POST ON PST.PST_TITLE =BI_POST.ID   left join BaseInfo BI_TypeHokm ON PEO.Type_Hokm =BI_TypeHokm.ID where Status_TYPE=2", True, "")

        End If

        If UPD11 < "1403/09/04" Then
            ' DateEvent defaults to getdate(), so inserts may omit it. ID_Event is an identity,
            ' and every other column is required.
            MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[User_Sal_Event](" &
                            "[ID_Event] [bigint] IDENTITY(1,1) NOT NULL," &
                            "[Code_User] [int] NOT NULL," &
                            "[YearMonth] [varchar](7) NOT NULL," &
                            "[EMP] [varchar](max) NOT NULL," &
                            "EventType SMALLINT NOT NULL," &
                            "[DateEvent] [smalldatetime] NOT NULL DEFAULT getdate()," &
                            " CONSTRAINT [PK_User_Sal_Event] PRIMARY KEY CLUSTERED ([ID_Event] ASC) ON [PRIMARY]) ON [PRIMARY] ", True, "")
        End If

        ' Runs on every call whatever the stamp, so Tmp_Type_Hokm is rebuilt from the current
        ' BaseInfo data at each start. It relies on the table made in the "1394/09/20" block.
        MDL_Tmp_Type_Hokm()

        ' The stamp recorded after this run must equal the newest block's stamp. A new block needs
        ' its If line and this value both raised to its date. Otherwise the stored stamp stays
        ' below the block, and the block runs again at every start.
        New_Update = "1403/09/04"
        App_Version = Replace(My.Application.Info.Version.ToString, ".", "")
        ' Example: the starting UPV12 "1.00.000.0000" against an App_Version of "1234" is decided
        ' at the second character. '.' sorts below '2', so Case Is < applies and the stored
        ' version becomes "1234". An equal value matches neither case, and nothing is written.
        Select Case UPV12
            ' When the database is marked with a newer version than this build, the user is asked
            ' to confirm, unless Isme is set. Any answer but Yes ends the process with End, before
            ' the stamp below is written.
            Case Is > App_Version
                If Not Isme Then
                    If E_Error.MDL_MsgBox("نسخه نرم افزار شما قديمي تر از بانك اطلاعاتي شماست آيا ادامه مي دهيد؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.MsgBox_Yes_No, "اخطار نسخه نرم افزار", RALVELIN.Error.RALVELIN_Error.Noe_Button.Button_No) <> MsgBoxResult.Yes Then End
                End If
            Case Is < App_Version
                ' Stores the encrypted build version and refreshes Date_Set. The Update has no
                ' WHERE clause, so every Setting row receives the values.
                MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Update Setting Set Date_Set = GETDATE(),UPV12 = '" & MdlsLock.Mdl_EncryptStr(App_Version, Update_Enc).Replace("'", "''") & "' ", True, "")

        End Select

        ' The stamp is only ever raised, so a database stamped later than New_Update keeps its
        ' stamp. Example: a stored "1394/06/18" is below "1403/09/04". Every block from
        ' "1394/06/31" on therefore ran above, and the stamp now becomes "1403/09/04".
        If New_Update > UPD11 Then MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Update Setting Set UPD11 ='" & MdlsLock.Mdl_EncryptStr(New_Update, Update_Enc).Replace("'", "''") & "' ", True, "")
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds Tmp_Type_Hokm: it empties the table, then copies the IDs of BaseInfo rows with
    ''' DOMI_ID 20 whose BaseValue is '20', '21', '22' or '23'. Because of the inner join, a
    ''' BaseInfo row is copied once for each matching BaseValue row, and a row with no BaseValue is
    ''' left out. It must run after the table exists.
    ''' </summary>
    Public Sub MDL_Tmp_Type_Hokm()
        ' The delete comes first; without it, rows from the previous run would stay alongside the
        ' new copy.
        MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Delete From Tmp_Type_Hokm ", True, "")
        MdlsDataBank.Mdl_DB_Sql_Command(frm_ST_Load, "Insert Into Tmp_Type_Hokm Select B.ID from BaseInfo B inner Join BaseValue V On B.ID = V.BSI_ID Where DOMI_ID = 20 AND Value in('20','21','22','23')", True, "")
    End Sub
End Module
