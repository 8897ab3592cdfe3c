-- Base schema of a new Salary database, run once by Databank.Database_Open after CREATE DATABASE.
-- It holds the tables as they stood before the start-up upgrade (Mdl_Setting_Update_Dore), which
-- then adds its columns, tables, views and procedures on top.
CREATE TABLE Domains (ID int NOT NULL CONSTRAINT PK_Domains PRIMARY KEY, CODE int NULL, TITLE varchar(100) NULL)
GO
CREATE TABLE Domain_Items (ID int NOT NULL CONSTRAINT PK_Domain_Items PRIMARY KEY, DOM_ID int NULL, CODE bigint NULL, TITLE varchar(200) NULL, Comment varchar(500) NULL)
GO
CREATE VIEW DOM_ITEMS AS
SELECT D.ID AS DOM_ID, D.CODE AS DOM_CODE, D.TITLE AS DOM_TITLE, DI.ID, DI.CODE, DI.TITLE
FROM Domains D INNER JOIN Domain_Items DI ON DI.DOM_ID = D.ID
GO
CREATE TABLE BaseInfo (ID int IDENTITY(1,1) NOT NULL CONSTRAINT PK_BaseInfo PRIMARY KEY, DOM_ID int NULL, DOMI_ID int NULL, BI_ID int NULL, CODE bigint NULL, TITLE varchar(200) NULL)
GO
CREATE TABLE BaseValue (ID int IDENTITY(1,1) NOT NULL CONSTRAINT PK_BaseValue PRIMARY KEY, BSI_ID int NULL, Value varchar(200) NULL, From_Date varchar(10) NULL, To_Date varchar(10) NULL,
 CONSTRAINT FK_BaseValue_BaseInfo FOREIGN KEY (BSI_ID) REFERENCES BaseInfo (ID))
GO
CREATE TABLE PEOPLE (ID bigint NOT NULL CONSTRAINT PK_PEOPLE PRIMARY KEY, EMP bigint NULL, PEO_ID_OLD bigint NULL, POS_ID bigint NULL,
 NAME varchar(50) NULL, FAMILY varchar(100) NULL, Status_TYPE int NULL, No_Personel varchar(20) NULL, CERTIFICATE_NO varchar(20) NULL,
 CERTIFICATE_LOCATION varchar(50) NULL, CERTIFICATE_DATE varchar(10) NULL, BIRTH_LOCATION varchar(50) NULL, BIRTH_DATE varchar(10) NULL,
 FATHER_NAME varchar(50) NULL, GENDER int NULL, MARITAL_STATUS int NULL, ADDRESS varchar(250) NULL, PHONE varchar(50) NULL, Mobile varchar(50) NULL,
 EMAIL varchar(100) NULL, National_CODE varchar(20) NULL, Insurance_CODE varchar(20) NULL, PRE_ID bigint NULL, Code_H int NULL,
 EXECUTE_DATE varchar(10) NULL, ISSUE_NO varchar(20) NULL, ISSUE_DATE varchar(10) NULL, PAYMENT_DATE varchar(10) NULL, Status_H int NULL,
 IsLast bit NULL, Type_Hokm int NULL, Desc_Hokm bigint NULL, Signed_Peo_ID bigint NULL, PersActive int NULL, EMPLOYEE_NEZAM int NULL,
 Nationality int NULL, ChildNum int NULL, StatusMiliraty int NULL, MadrakTahsili int NULL, ReshteTahsili int NULL, PostCode varchar(20) NULL,
 CostCenter varchar(50) NULL, BankName int NULL, No_Hesab varchar(50) NULL, InsuranceType int NULL, TitleJobInsurance int NULL,
 SupplementaryInsuranceType int NULL, SupplementaryNoMembership varchar(50) NULL, StartWork varchar(10) NULL, KarkardNumType float NULL)
GO
-- Descriptions of the PEOPLE columns the output files list and no upgrade block describes.
EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'کد ملی' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'National_CODE'
EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'شماره بیمه' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'Insurance_CODE'
EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'شماره پرسنلی' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'PEOPLE', @level2type=N'COLUMN',@level2name=N'EMP'
GO
CREATE TABLE POST (ID bigint IDENTITY(1,1) NOT NULL CONSTRAINT PK_POST PRIMARY KEY, PEO_ID bigint NULL, PST_TITLE int NULL, HozeKhedmat int NULL,
 VahedKhedmat int NULL, Cost_Center varchar(50) NULL, Location_Index varchar(50) NULL, JobGroup int NULL, JobGrade int NULL,
 CONSTRAINT FK_POST_BaseInfo FOREIGN KEY (HozeKhedmat) REFERENCES BaseInfo (ID))
GO
-- One more column per decree field (All_Fields_Info.SystemType 1 and 2), added when the field is defined.
CREATE TABLE PEOPLE_PROP (ID bigint IDENTITY(1,1) NOT NULL CONSTRAINT PK_PEOPLE_PROP PRIMARY KEY, PEO_ID bigint NULL)
GO
CREATE TABLE All_Fields_Info (ID int NOT NULL CONSTRAINT PK_All_Fields_Info PRIMARY KEY, Code bigint NULL, Field_Eng_Name varchar(50) NULL,
 Field_Frs_Name varchar(100) NULL, Field_Type int NULL, DOM_ID int NULL, DOMI_ID int NULL, FromDate varchar(10) NULL, ToDate varchar(10) NULL,
 Not_Show bit NULL, Calculate_Sort int NULL, Show_Sort int NULL, Employee_Nezam int NULL, Is_Readonly bit NULL, Field_Size int NULL,
 Has_Formula bit NULL, Include_Tax int NULL, Include_Insurance int NULL, DoMajazi bit NULL, DoSabeghe bit NULL, SystemType int NULL,
 Calculation_TYPE int NULL, DoSaver bit NULL, DoKarFarma bit NULL, DoConstant bit NULL, FormulaText varchar(max) NULL,
 AccCodeBed varchar(100) NULL, AccCodeBes varchar(100) NULL, AccDescBed varchar(4000) NULL, AccDescBes varchar(4000) NULL)
GO
CREATE TABLE EmployeeType (ID int NOT NULL CONSTRAINT PK_EmployeeType PRIMARY KEY, BInfo_ID int NULL, TypeWorkDay int NULL, Num_WorkDay int NULL,
 InsuranceStatus int NULL, TaxStatus int NULL, Code bigint NULL)
GO
CREATE TABLE Salary_Header (ID bigint NOT NULL CONSTRAINT PK_Salary_Header PRIMARY KEY, YearMonth varchar(7) NULL, Compute_Type int NULL,
 Voucher_NO bigint NULL, Status int NULL)
GO
-- One more column per salary field (All_Fields_Info.SystemType above 2), added when the field is defined.
CREATE TABLE Salary_Details (ID bigint IDENTITY(1,1) NOT NULL CONSTRAINT PK_Salary_Details PRIMARY KEY, SH_ID bigint NULL, EMP bigint NULL,
 PEO_ID bigint NULL, ComputeType int NULL, SumEarning float NULL, SumInsurance float NULL, SumTax float NULL, Tax float NULL,
 SumReduce float NULL, SumLoan float NULL, EarningPay float NULL, MandeManfi float NULL, Bedehi_Manfi float NULL)
GO
CREATE TABLE Salary_Constant (ID bigint IDENTITY(1,1) NOT NULL CONSTRAINT PK_Salary_Constant PRIMARY KEY, PEO_ID bigint NULL, AI_ID int NULL,
 EMP bigint NULL, SH_ID bigint NULL, FromDate varchar(10) NULL, ToDate varchar(10) NULL, TotalPrice bigint NULL, ReturnPrice float NULL,
 Remainder bigint NULL, PaymentPrice bigint NULL, Status bit NULL, DescInBijack varchar(200) NULL, Descriptions varchar(1000) NULL)
GO
CREATE TABLE Salary_TimeCard (ID bigint IDENTITY(1,1) NOT NULL CONSTRAINT PK_Salary_TimeCard PRIMARY KEY, EMP bigint NULL, YearMonth varchar(7) NULL,
 WorkDay int NULL, OverHour float NULL, MissionDay int NULL, MissionHour int NULL, Absence int NULL, DelayMin int NULL, Shift int NULL,
 Sentry int NULL, Sick_Vacation int NULL, Friday int NULL, VACATION_SALARYFREE_DAILY int NULL, Mission_Exprot int NULL)
GO
CREATE TABLE TAX_TABLE (ID int IDENTITY(1,1) NOT NULL CONSTRAINT PK_TAX_TABLE PRIMARY KEY, START_DATE varchar(10) NULL, END_DATE varchar(10) NULL,
 MIN_BOUND bigint NULL, MAX_BOUND bigint NULL, RATE int NULL)
GO
CREATE TABLE CreateOutFile (ID int IDENTITY(1,1) NOT NULL CONSTRAINT PK_CreateOutFile PRIMARY KEY, CF_ID int NULL, Name varchar(200) NULL,
 Field_Frs_Name varchar(200) NULL, Field_Eng_Name varchar(100) NULL, NameOutFile varchar(100) NULL, OutFileType varchar(20) NULL, Formula varchar(max) NULL)
GO
CREATE TABLE Proc_Formula (ID int NOT NULL CONSTRAINT PK_Proc_Formula PRIMARY KEY, Proc_Name varchar(100) NULL, Formula varchar(max) NULL)
GO
CREATE TABLE User_Setting (Code_User int NOT NULL CONSTRAINT PK_User_Setting PRIMARY KEY, Name_User varchar(50) NULL, Pass varchar(200) NULL,
 ID_S varchar(200) NULL, EN_H varchar(4000) NULL, EN_A varchar(4000) NULL, EN_K varchar(4000) NULL, PLW varchar(4000) NULL, LVU varchar(100) NULL,
 PIC_User image NULL, EN_M varchar(4000) NULL)
GO
CREATE TABLE User_Opr (ID_SU bigint IDENTITY(1,1) NOT NULL CONSTRAINT PK_User_Opr PRIMARY KEY, Code_User int NULL, DTF varchar(10) NULL,
 Name_Com varchar(100) NULL, Code_SU varchar(50) NULL, Matn_SU varchar(1000) NULL, Noe_SU int NULL, Time_SU datetime NULL DEFAULT GETDATE())
GO
CREATE TABLE User_ShortCut (Code_User int NULL, Name varchar(100) NULL, zName varchar(100) NULL, Caption varchar(200) NULL, cColor int NULL,
 cTop int NULL, cLeft int NULL, cWidth int NULL, cHeight int NULL, Pic image NULL)
GO
CREATE TABLE Portal_User_Setting (Code_User int NOT NULL CONSTRAINT PK_Portal_User_Setting PRIMARY KEY, Name_User varchar(50) NULL)
GO
CREATE TABLE sysobj (sysob varchar(200) NULL, idsys varchar(50) NULL)
GO
CREATE TABLE ST_Taghvim (ID_STG int IDENTITY(1,1) NOT NULL CONSTRAINT PK_ST_Taghvim PRIMARY KEY, Noe_STG int NULL, Date_STG varchar(5) NULL,
 Noe_Tatil int NULL, Matn varchar(200) NULL, Name_Noe_STG varchar(50) NULL, Name_Noe_Tatil varchar(50) NULL)
GO
CREATE TABLE K_Yaddasht (Date_Y varchar(10) NOT NULL CONSTRAINT PK_K_Yaddasht PRIMARY KEY, Matn_Y varchar(max) NULL)
GO
CREATE TABLE SMS_Setting (AutoDeleteNewSMS bit NULL, AutoDeleteAllReport bit NULL, RequestDeliveryReport bit NULL, M_Error int NULL,
 PINCode varchar(20) NULL, SendInterval int NULL, SendTimeout int NULL, RetryTimes int NULL, Parameter int NULL, CM_ConnectionMode int NULL,
 CM_Protocol int NULL, CM_Port int NULL, CM_SMSValidity int NULL)
GO
CREATE TABLE SMS_I_Setting (IS_Timer bit NULL, Timer int NULL, IS_I_Def bit NULL, IS_I_GSM bit NULL, Code_IPn int NULL)
GO
CREATE TABLE SMS_I_Panel (Code_IPn int NOT NULL CONSTRAINT PK_SMS_I_Panel PRIMARY KEY, Name_IPn varchar(100) NULL, User_IPn varchar(100) NULL,
 Pass_IPn varchar(50) NULL, Gid_IPN varchar(200) NULL, BGN int NULL)
GO
CREATE TABLE A_T_Groh (Code_A_T_Groh int NOT NULL CONSTRAINT PK_A_T_Groh PRIMARY KEY, Name_A_T_Groh varchar(50) NULL, Code_A_GH int NULL, NG varchar(50) NULL)
GO
CREATE TABLE C_Groh (Code_C_Groh int NOT NULL CONSTRAINT PK_C_Groh PRIMARY KEY, Name_C_Groh varchar(50) NULL, Code_C_GH int NULL, NG varchar(50) NULL)
GO
-- The upgrade later points this view at PEOPLE.MAX_ID; until then the last final decree of each EMP.
CREATE VIEW vwPEO_PST_Last AS
SELECT PEO.*, PST.PST_TITLE, PST.HozeKhedmat, PST.VahedKhedmat, PST.Cost_Center, PST.Location_Index, BI_POST.TITLE AS Post_Title,
 BI_HOZE.TITLE AS HozeKhedmat_Title, PST.JobGroup, ISNULL(PST.JobGrade,0) AS JobGrade
FROM PEOPLE PEO LEFT JOIN POST PST ON PEO.ID = PST.PEO_ID LEFT JOIN BaseInfo BI_POST ON PST.PST_TITLE = BI_POST.ID
 LEFT JOIN BaseInfo BI_HOZE ON PST.HozeKhedmat = BI_HOZE.ID
WHERE PEO.ID IN (SELECT MAX(ID) FROM PEOPLE WHERE Status_TYPE = 2 AND Status_H = 2 GROUP BY EMP)
GO
-- Drops the view, procedure, function or table of the given name, if there is one.
CREATE PROCEDURE Del_Filde @Name varchar(200) AS
BEGIN
 DECLARE @T varchar(2)
 SELECT @T = xtype FROM sysobjects WHERE id = OBJECT_ID(@Name)
 IF @T = 'V' EXEC('DROP VIEW ' + @Name)
 IF @T = 'P' EXEC('DROP PROCEDURE ' + @Name)
 IF @T IN ('FN', 'IF', 'TF') EXEC('DROP FUNCTION ' + @Name)
 IF @T = 'U' EXEC('DROP TABLE ' + @Name)
END
GO
INSERT INTO Domains (ID, CODE, TITLE) VALUES (1, 1, 'انواع فیلدهای حکمی'), (2, 2, 'انواع فیلدهای حقوقی'), (3, 3, 'نوع داده فیلدها'),
 (4, 4, 'نوع محاسبه حقوق'), (5, 5, 'اطلاعات پایه'), (6, 6, 'وضعیت محاسبه حقوق')
GO
INSERT INTO Domain_Items (ID, DOM_ID, CODE, TITLE) VALUES
 (1, 1, 1, 'مشخصات حکمی'), (2, 1, 2, 'مزایای حکمی'),
 (3, 2, 3, 'مزایای فرمولی'), (4, 2, 4, 'کسور فرمولی'), (5, 2, 5, 'وام ها'), (21, 2, 21, 'مزایای ثابت'), (22, 2, 22, 'کسور ثابت'),
 (6, 3, 6, 'عددی'), (7, 3, 7, 'متنی'), (8, 3, 8, 'تاریخ'), (9, 3, 9, 'توضیحات'), (12, 3, 12, 'منطقی'), (13, 3, 13, 'دامنه'),
 (23, 4, 23, 'محاسبه ماهانه'), (24, 4, 24, 'محاسبه معوقه'), (25, 4, 25, 'محاسبه خارج از لیست'),
 (26, 6, 26, 'موقت'), (27, 6, 27, 'قطعی'), (28, 6, 28, 'حذف شده'),
 (14, 5, 1, 'نوع استخدام'), (15, 5, 2, 'مدرک تحصیلی'), (18, 5, 3, 'حوزه خدمت'), (19, 5, 4, 'پست سازمانی'), (20, 5, 5, 'نوع حکم'),
 (32, 5, 6, 'رشته تحصیلی'), (33, 5, 7, 'نوع بیمه'), (34, 5, 8, 'گروه شغلی'), (35, 5, 9, 'عنوان شغلی بیمه'), (36, 5, 10, 'نوع بیمه تکمیلی'),
 (37, 5, 11, 'وضعیت نظام وظیفه'), (38, 5, 12, 'بانک'), (39, 5, 13, 'وضعیت تاهل'), (40, 5, 14, 'ملیت'), (41, 5, 15, 'وضعیت پرسنل'),
 (42, 5, 16, 'ثوابت حکمی'), (43, 5, 17, 'ثوابت مزایا'), (44, 5, 18, 'ثوابت کسور'), (45, 5, 19, 'سال مالی'), (46, 5, 20, 'ماه'),
 (47, 5, 21, 'نوع کارکرد'), (48, 5, 22, 'کد کارگاه بیمه تامین اجتماعی')
GO
-- The personnel status "active" is ID 102 (Pers_Active); the other rows follow it.
SET IDENTITY_INSERT BaseInfo ON
INSERT INTO BaseInfo (ID, DOM_ID, DOMI_ID, BI_ID, CODE, TITLE) VALUES (101, 5, 41, 0, 1, 'غیر فعال'), (102, 5, 41, 0, 2, 'فعال')
SET IDENTITY_INSERT BaseInfo OFF
GO
INSERT INTO BaseInfo (DOM_ID, DOMI_ID, BI_ID, CODE, TITLE) VALUES
 (5, 14, 0, 1, 'رسمی'), (5, 14, 0, 2, 'پیمانی'), (5, 14, 0, 4, 'قراردادی'),
 (5, 15, 0, 1, 'دیپلم'), (5, 15, 0, 2, 'کاردانی'), (5, 15, 0, 3, 'کارشناسی'), (5, 15, 0, 4, 'کارشناسی ارشد'), (5, 15, 0, 5, 'دکتری'),
 (5, 18, 0, 1, 'ستاد مرکزی'),
 (5, 19, 0, 1, 'مدیر'), (5, 19, 0, 2, 'کارشناس'), (5, 19, 0, 3, 'کارمند'),
 (5, 20, 0, 1, 'استخدام'), (5, 20, 0, 2, 'افزایش سنواتی'), (5, 20, 0, 3, 'تغییر پست'),
 (5, 20, 0, 20, 'استعفا'), (5, 20, 0, 21, 'بازنشستگی'), (5, 20, 0, 22, 'اخراج'), (5, 20, 0, 23, 'فوت'),
 (5, 32, 0, 1, 'مدیریت'), (5, 32, 0, 2, 'حسابداری'), (5, 32, 0, 3, 'کامپیوتر'),
 (5, 33, 0, 1, 'تامین اجتماعی'), (5, 33, 0, 2, 'خدمات درمانی'),
 (5, 34, 0, 1, 'گروه 1'), (5, 34, 0, 2, 'گروه 2'), (5, 34, 0, 3, 'گروه 3'),
 (5, 35, 0, 1, 'کارمند اداری'), (5, 36, 0, 1, 'بیمه تکمیلی'),
 (5, 37, 0, 1, 'پایان خدمت'), (5, 37, 0, 2, 'معاف'), (5, 37, 0, 3, 'مشمول'),
 (5, 38, 0, 1, 'ملی'), (5, 38, 0, 2, 'ملت'), (5, 38, 0, 3, 'تجارت'), (5, 38, 0, 4, 'صادرات'),
 (5, 39, 0, 1, 'مجرد'), (5, 39, 0, 2, 'متاهل'), (5, 40, 0, 1, 'ایرانی'),
 (5, 45, 0, 1400, '1400'), (5, 45, 0, 1401, '1401'), (5, 45, 0, 1402, '1402'), (5, 45, 0, 1403, '1403'), (5, 45, 0, 1404, '1404'),
 (5, 45, 0, 1405, '1405'), (5, 45, 0, 1406, '1406'), (5, 45, 0, 1407, '1407'), (5, 45, 0, 1408, '1408'), (5, 45, 0, 1409, '1409'),
 (5, 45, 0, 1410, '1410'), (5, 45, 0, 1411, '1411'), (5, 45, 0, 1412, '1412'), (5, 45, 0, 1413, '1413'), (5, 45, 0, 1414, '1414'),
 (5, 45, 0, 1415, '1415'), (5, 45, 0, 1416, '1416'), (5, 45, 0, 1417, '1417'), (5, 45, 0, 1418, '1418'), (5, 45, 0, 1419, '1419'), (5, 45, 0, 1420, '1420'),
 (5, 46, 0, 1, 'فروردین'), (5, 46, 0, 2, 'اردیبهشت'), (5, 46, 0, 3, 'خرداد'), (5, 46, 0, 4, 'تیر'), (5, 46, 0, 5, 'مرداد'), (5, 46, 0, 6, 'شهریور'),
 (5, 46, 0, 7, 'مهر'), (5, 46, 0, 8, 'آبان'), (5, 46, 0, 9, 'آذر'), (5, 46, 0, 10, 'دی'), (5, 46, 0, 11, 'بهمن'), (5, 46, 0, 12, 'اسفند'),
 (5, 47, 0, 1, 'ماهانه'), (5, 47, 0, 2, 'روزانه'),
 (5, 48, 0, 1, 'کارگاه مرکزی')
GO
INSERT INTO BaseValue (BSI_ID, Value, From_Date, To_Date)
SELECT ID, CASE WHEN DOMI_ID = 48 THEN '0000000000' ELSE CAST(CODE AS varchar(20)) END, '', '' FROM BaseInfo
GO
-- The decree constants that frm_S_Mamoriat prices a mission from, set per employment type in frmConstantHokm: 115 the daily
-- rate, 109 the rate per kilometre. Each is what frmAddFields makes of a decree-constant item for every employment type:
-- the field, its PEOPLE_PROP column, and a constant of 0 for each type.
INSERT INTO All_Fields_Info (ID, Code, Field_Eng_Name, Field_Frs_Name, Field_Type, Calculate_Sort, Show_Sort, Employee_Nezam, Has_Formula,
 SystemType, DoConstant, FormulaText) VALUES
 (109, 109, 'Rate_Km_Mission', 'نرخ هر کیلومتر ماموریت', 6, 0, 0, 7, 0, 2, 1, ''),
 (115, 115, 'Rate_Day_Mission', 'نرخ روزانه ماموریت', 6, 0, 0, 7, 0, 2, 1, '')
GO
ALTER TABLE PEOPLE_PROP ADD Rate_Km_Mission float
GO
ALTER TABLE PEOPLE_PROP ADD Rate_Day_Mission float
GO
INSERT INTO BaseInfo (DOM_ID, DOMI_ID, BI_ID, CODE, TITLE)
SELECT 5, 42, T.ID, F.ID, F.Field_Frs_Name FROM BaseInfo T CROSS JOIN All_Fields_Info F WHERE T.DOMI_ID = 14 AND F.ID IN (109, 115)
GO
INSERT INTO BaseValue (BSI_ID, Value, From_Date, To_Date) SELECT ID, '0', '', '' FROM BaseInfo WHERE DOMI_ID = 42
GO
INSERT INTO Proc_Formula (ID, Proc_Name, Formula) VALUES
 (1, 'Salary', 'شناسایی:EMP:80; نام:name:80; نام خانوادگی:family:120; جمع مزایا:SumEarning:120; جمع کسور:SumReduce:120; خالص پرداختی:EarningPay:120'),
 (2, 'Constant', 'شناسایی:EMP:80; نام:name:80; نام خانوادگی:family:120; مقدار:ReturnPrice:100; باقی مانده:Remainder:100'),
 (3, 'Reward', 'شناسایی:EMP:80; نام:name:80; نام خانوادگی:family:120; مبلغ پاداش:Price_Reward:120'),
 (4, 'Mission', 'شناسایی:EMP:80; نام:name:80; نام خانوادگی:family:120; تعداد روز:Per_Roz:80; مسافت:Masafat:80'),
 (5, 'Arrival', 'شناسایی:EMP:80; نام:name:80; نام خانوادگی:family:120; تاریخ:Date_Arrival:100; ورود:Time_Start:80; خروج:Time_End:80')
GO
INSERT INTO SMS_Setting VALUES (0, 0, 0, 0, '', 0, 35, 3, 0, 0, 0, 1, 0)
GO
INSERT INTO SMS_I_Setting VALUES (0, 5, 0, 0, NULL)
GO
-- Administrator: user code 100 (the default of PEOPLE.Code_User), password "1", level 1, every permission code.
INSERT INTO User_Setting VALUES (100, 'مدیر سیستم', '', 'F72068AC87449EC2',
 'C73B7038882CC09E577B470EA327C664ECA3F9CBF946A1A1A3E2A50F65A88720254341465F23EB082915C92859245A179BA83DDF3B09DB2A4B51B8D4FED2BABC53D6BACE37B6882D',
 'E7B9DC0C3CA84C16', 'E7B9DC0C3CA84C16', '06E70D818E2798A9FC48FAB0FF3A8E10421983B90E898F9DEFE0AC51109FD2B7B295E0EA782F9D77', 'EBF1CF0AC524012B', NULL,
 '9566EB5747391777317304AB1C2914346E985C3F77BD7137B3155E794AFA7FBD9D32BD0755937D81E6B7B92A55F3718DD6348838AE080481')
GO
