''' <summary>
''' Maps the PEOPLE table onto a row object. People holds one clsRow in Row, and each Friend wrapper
''' field in it pairs a column name with a typed value and state flags. Callers set properties,
''' which write into a wrapper's Value, then call Insert to add a row or Edit to update one by ID.
''' Both build SQL text from only the wrappers that report isBonded (and, for Edit, IsDbNull) and
''' send it through E_Data. The read-side members fetch one column, one DataRow or a DataTable by ID
''' or by a caller-written condition string. Wrappers keep their state across calls, so a reused Row
''' goes back through Reset.
''' </summary>
Public Class People
   ''' <summary>
   ''' Created together with each People object and never replaced by the class itself, so every
   ''' caller that reaches Row through the same People instance reads and writes the same set of
   ''' column wrappers.
   ''' </summary>
   Public Row As New clsRow
   ''' <summary>
   ''' Holds one record's worth of column wrappers plus the SQL builders that act on them. Every
   ''' statement it issues targets _TableName, and every column name comes from a wrapper's Name
   ''' field rather than from a literal in the SQL-building code.
   ''' </summary>
   Public Class clsRow
       ''' بسته به DataType ستون‌های جدول People
       Friend _TableName As String = "PEOPLE"
       ''' <summary>
       ''' Carries the ID column name for GetId, but Insert never reads its value (the key comes
       ''' from MAXID) and Edit never writes it (the row is chosen by the pId argument). Setting the
       ''' Id property therefore does not affect which row Insert creates or which row Edit changes.
       ''' </summary>
       Friend _Id As RALVELIN.DataType.Type.stcLong
       Friend _Emp As RALVELIN.DataType.Type.stcLong
       Friend _PeoIdOld As RALVELIN.DataType.Type.stcLong
       Friend _PosId As RALVELIN.DataType.Type.stcLong
       Friend _Name As RALVELIN.DataType.Type.stcString
       Friend _Family As RALVELIN.DataType.Type.stcString
       ''' <summary>
       ''' Numeric wrappers like this one are written into SQL bare, without quotes, using the
       ''' value's default string form. For example, a value of 3 becomes Status_TYPE=3 in Edit.
       ''' </summary>
       Friend _StatusType As RALVELIN.DataType.Type.stcLong
       Friend _NoPersonel As RALVELIN.DataType.Type.stcString
       Friend _CertificateNo As RALVELIN.DataType.Type.stcString
       Friend _CertificateLocation As RALVELIN.DataType.Type.stcString
       ''' <summary>
       ''' The date-like columns are held as strings, so Insert and Edit quote them like any text
       ''' and pass through whatever format the caller supplied. No parsing or validation of the
       ''' date happens in this class.
       ''' </summary>
       Friend _CertificateDate As RALVELIN.DataType.Type.stcString
       Friend _BirthLocation As RALVELIN.DataType.Type.stcString
       Friend _BirthDate As RALVELIN.DataType.Type.stcString
       Friend _FatherName As RALVELIN.DataType.Type.stcString
       Friend _Gender As RALVELIN.DataType.Type.stcLong
       Friend _MaritalStatus As RALVELIN.DataType.Type.stcLong
       Friend _Address As RALVELIN.DataType.Type.stcString
       Friend _Phone As RALVELIN.DataType.Type.stcString
       Friend _Mobile As RALVELIN.DataType.Type.stcString
       Friend _Email As RALVELIN.DataType.Type.stcString
       Friend _NationalCode As RALVELIN.DataType.Type.stcString
       Friend _InsuranceCode As RALVELIN.DataType.Type.stcString
       Friend _PreId As RALVELIN.DataType.Type.stcLong
       ''' <summary>
       ''' One of the three Integer-typed wrappers (with _StatusH and _Childnum). They are emitted
       ''' unquoted the same way as the Long wrappers, so only the range of the exposed property
       ''' differs.
       ''' </summary>
       Friend _CodeH As RALVELIN.DataType.Type.stcInteger
       Friend _ExecuteDate As RALVELIN.DataType.Type.stcString
       Friend _IssueNo As RALVELIN.DataType.Type.stcString
       Friend _IssueDate As RALVELIN.DataType.Type.stcString
       Friend _PaymentDate As RALVELIN.DataType.Type.stcString
       Friend _StatusH As RALVELIN.DataType.Type.stcInteger
       ''' <summary>
       ''' The only Boolean wrapper. Insert and Edit turn it into 1 or 0 instead of True or False
       ''' before putting it into the SQL text.
       ''' </summary>
       Friend _Islast As RALVELIN.DataType.Type.stcBoolean
       Friend _TypeHokm As RALVELIN.DataType.Type.stcLong
       Friend _DescHokm As RALVELIN.DataType.Type.stcLong
       Friend _SignedPeoId As RALVELIN.DataType.Type.stcLong
       Friend _Persactive As RALVELIN.DataType.Type.stcLong
       Friend _EmployeeNezam As RALVELIN.DataType.Type.stcLong
       Friend _Nationality As RALVELIN.DataType.Type.stcLong
       Friend _Childnum As RALVELIN.DataType.Type.stcInteger
       Friend _Statusmiliraty As RALVELIN.DataType.Type.stcLong
       Friend _Madraktahsili As RALVELIN.DataType.Type.stcLong
       Friend _Reshtetahsili As RALVELIN.DataType.Type.stcLong
       Friend _Postcode As RALVELIN.DataType.Type.stcString
       Friend _Costcenter As RALVELIN.DataType.Type.stcString
       Friend _Bankname As RALVELIN.DataType.Type.stcLong
       Friend _NoHesab As RALVELIN.DataType.Type.stcString
       Friend _Insurancetype As RALVELIN.DataType.Type.stcLong
       Friend _Titlejobinsurance As RALVELIN.DataType.Type.stcLong
       ''' <summary>
       ''' Declared among the insurance fields, but the constructor names it last, Reset clears it
       ''' last, and Insert and Edit emit it last. Position in those lists only affects column order
       ''' in the generated SQL.
       ''' </summary>
       Friend _Code_User As RALVELIN.DataType.Type.stcLong
       Friend _Supplementaryinsurancetype As RALVELIN.DataType.Type.stcLong
       Friend _Supplementarynomembership As RALVELIN.DataType.Type.stcString
       Friend _Startwork As RALVELIN.DataType.Type.stcString
       Friend _Endwork As RALVELIN.DataType.Type.stcString
       Friend _datStartInsuranceWork As RALVELIN.DataType.Type.stcString
       Friend _datEndInsuranceWork As RALVELIN.DataType.Type.stcString
       Friend _CauseEndWork As RALVELIN.DataType.Type.stcString
       Friend _WorkShopCODE As RALVELIN.DataType.Type.stcString
       ''' <summary>
       ''' The only Double wrapper. It is the one numeric column that Insert and Edit format with
       ''' the invariant culture and wrap in quotes.
       ''' </summary>
       Friend _KarkardNumType As RALVELIN.DataType.Type.stcDouble

       ''' <summary>
       ''' The names assigned here are the exact column identifiers pasted into SQL text, so each
       ''' string must match the real column in the PEOPLE table. The matching property and Get
       ''' function rely on these assignments having run.
       ''' </summary>
       Public Sub New()
           _Id.Name = "ID"
           _Emp.Name = "EMP"
           _PeoIdOld.Name = "PEO_ID_OLD"
           _PosId.Name = "POS_ID"
           _Name.Name = "NAME"
           _Family.Name = "FAMILY"
           ' Column names keep their mixed casing as written. They are used verbatim, so any
           ' renaming must be mirrored in the table itself.
           _StatusType.Name = "Status_TYPE"
           _NoPersonel.Name = "No_Personel"
           _CertificateNo.Name = "CERTIFICATE_NO"
           _CertificateLocation.Name = "CERTIFICATE_LOCATION"
           _CertificateDate.Name = "CERTIFICATE_DATE"
           _BirthLocation.Name = "BIRTH_LOCATION"
           _BirthDate.Name = "BIRTH_DATE"
           _FatherName.Name = "FATHER_NAME"
           _Gender.Name = "GENDER"
           _MaritalStatus.Name = "MARITAL_STATUS"
           _Address.Name = "ADDRESS"
           _Phone.Name = "PHONE"
           _Mobile.Name = "Mobile"
           _Email.Name = "EMAIL"
           _NationalCode.Name = "National_CODE"
           _InsuranceCode.Name = "Insurance_CODE"
           _PreId.Name = "PRE_ID"
           _CodeH.Name = "Code_H"
           _ExecuteDate.Name = "EXECUTE_DATE"
           _IssueNo.Name = "ISSUE_NO"
           _IssueDate.Name = "ISSUE_DATE"
           _PaymentDate.Name = "PAYMENT_DATE"
           _StatusH.Name = "Status_H"
           _Islast.Name = "IsLast"
           _TypeHokm.Name = "Type_Hokm"
           _DescHokm.Name = "Desc_Hokm"
           _SignedPeoId.Name = "Signed_Peo_ID"
           _Persactive.Name = "PersActive"
           _EmployeeNezam.Name = "EMPLOYEE_NEZAM"
           _Nationality.Name = "Nationality"
           _Childnum.Name = "ChildNum"
           _Statusmiliraty.Name = "StatusMiliraty"
           _Madraktahsili.Name = "MadrakTahsili"
           _Reshtetahsili.Name = "ReshteTahsili"
           _Postcode.Name = "PostCode"
           _Costcenter.Name = "CostCenter"
           _Bankname.Name = "BankName"
           _NoHesab.Name = "No_Hesab"
           _Insurancetype.Name = "InsuranceType"
           _Titlejobinsurance.Name = "TitleJobInsurance"
           _Supplementaryinsurancetype.Name = "SupplementaryInsuranceType"
           _Supplementarynomembership.Name = "SupplementaryNoMembership"
           _Startwork.Name = "StartWork"
           _Endwork.Name = "Endwork"
           _datStartInsuranceWork.Name = "datStartInsuranceWork"
           _datEndInsuranceWork.Name = "datEndInsuranceWork"
           _CauseEndWork.Name = "CauseEndWork"
           _WorkShopCODE.Name = "WorkShopCODE"
           _KarkardNumType.Name = "KarkardNumType"
           ' Assigned last, after the block of fields declared after it. The order of these
           ' assignments is free because each touches only its own wrapper.
           _Code_User.Name = "Code_User"
           ' Runs after every Name has been set, so each wrapper starts from whatever state its
           ' own Reset defines. The Name assignments above are not repeated by this class's Reset.
           Reset()
       End Sub

       ''' <summary>
       ''' Calls Reset on every wrapper, in a slightly different order from the declarations, which
       ''' does not matter since each call is independent. Insert and Edit never call this
       ''' themselves, so a caller reusing Row for another record calls it to drop the flags and
       ''' values left over from the previous one.
       ''' </summary>
       Public Sub Reset()
           _Id.Reset()
           _Emp.Reset()
           _PeoIdOld.Reset()
           _PosId.Reset()
           _Name.Reset()
           _Family.Reset()
           _StatusType.Reset()
           _NoPersonel.Reset()
           _CertificateNo.Reset()
           _CertificateLocation.Reset()
           _CertificateDate.Reset()
           _BirthLocation.Reset()
           _BirthDate.Reset()
           _FatherName.Reset()
           _Gender.Reset()
           _MaritalStatus.Reset()
           _Address.Reset()
           _Phone.Reset()
           _Mobile.Reset()
           _Email.Reset()
           _NationalCode.Reset()
           _InsuranceCode.Reset()
           _PreId.Reset()
           _CodeH.Reset()
           _ExecuteDate.Reset()
           _IssueNo.Reset()
           _IssueDate.Reset()
           _PaymentDate.Reset()
           _StatusH.Reset()
           _Islast.Reset()
           _TypeHokm.Reset()
           _DescHokm.Reset()
           _SignedPeoId.Reset()
           _Persactive.Reset()
           _EmployeeNezam.Reset()
           _Nationality.Reset()
           _Childnum.Reset()
           _Statusmiliraty.Reset()
           _Madraktahsili.Reset()
           _Reshtetahsili.Reset()
           _Postcode.Reset()
           _Costcenter.Reset()
           _Bankname.Reset()
           _NoHesab.Reset()
           _Insurancetype.Reset()
           _Titlejobinsurance.Reset()
           _Supplementaryinsurancetype.Reset()
           _Supplementarynomembership.Reset()
           _Startwork.Reset()
           _Endwork.Reset()
           ' datEndInsuranceWork is reset before datStartInsuranceWork here. Each wrapper is
           ' self-contained, so this order has no effect on the result.
           _datEndInsuranceWork.Reset()
           _datStartInsuranceWork.Reset()
           _CauseEndWork.Reset()
           _WorkShopCODE.Reset()
           _KarkardNumType.Reset()
           _Code_User.Reset()
       End Sub

       ''' <summary>
       ''' Every property below follows the same shape: the getter returns the wrapper's Value and
       ''' the setter assigns it. Any bookkeeping such as the isBonded flag that Insert and Edit
       ''' test lives in the wrapper type, not here.
       ''' </summary>
       Public Property Id() As Long
           Get
               Return _Id.Value
           End Get
           Set(ByVal Value As Long)
               _Id.Value = Value
           End Set
       End Property

       Public Property Emp() As Long
           Get
               Return _Emp.Value
           End Get
           Set(ByVal Value As Long)
               _Emp.Value = Value
           End Set
       End Property

       Public Property PeoIdOld() As Long
           Get
               Return _PeoIdOld.Value
           End Get
           Set(ByVal Value As Long)
               _PeoIdOld.Value = Value
           End Set
       End Property

       Public Property PosId() As Long
           Get
               Return _PosId.Value
           End Get
           Set(ByVal Value As Long)
               _PosId.Value = Value
           End Set
       End Property

       ''' <summary>
       ''' String properties such as this one are later quoted by Insert and Edit with embedded
       ''' single quotes doubled. For example, a value of a'b becomes 'a''b' in the SQL text.
       ''' </summary>
       Public Property Name() As String
           Get
               Return _Name.Value
           End Get
           Set(ByVal Value As String)
               _Name.Value = Value
           End Set
       End Property

       Public Property Family() As String
           Get
               Return _Family.Value
           End Get
           Set(ByVal Value As String)
               _Family.Value = Value
           End Set
       End Property

       Public Property StatusType() As Long
           Get
               Return _StatusType.Value
           End Get
           Set(ByVal Value As Long)
               _StatusType.Value = Value
           End Set
       End Property

       Public Property NoPersonel() As String
           Get
               Return _NoPersonel.Value
           End Get
           Set(ByVal Value As String)
               _NoPersonel.Value = Value
           End Set
       End Property

       Public Property CertificateNo() As String
           Get
               Return _CertificateNo.Value
           End Get
           Set(ByVal Value As String)
               _CertificateNo.Value = Value
           End Set
       End Property

       Public Property CertificateLocation() As String
           Get
               Return _CertificateLocation.Value
           End Get
           Set(ByVal Value As String)
               _CertificateLocation.Value = Value
           End Set
       End Property

       Public Property CertificateDate() As String
           Get
               Return _CertificateDate.Value
           End Get
           Set(ByVal Value As String)
               _CertificateDate.Value = Value
           End Set
       End Property

       Public Property BirthLocation() As String
           Get
               Return _BirthLocation.Value
           End Get
           Set(ByVal Value As String)
               _BirthLocation.Value = Value
           End Set
       End Property

       Public Property BirthDate() As String
           Get
               Return _BirthDate.Value
           End Get
           Set(ByVal Value As String)
               _BirthDate.Value = Value
           End Set
       End Property

       Public Property FatherName() As String
           Get
               Return _FatherName.Value
           End Get
           Set(ByVal Value As String)
               _FatherName.Value = Value
           End Set
       End Property

       Public Property Gender() As Long
           Get
               Return _Gender.Value
           End Get
           Set(ByVal Value As Long)
               _Gender.Value = Value
           End Set
       End Property

       Public Property MaritalStatus() As Long
           Get
               Return _MaritalStatus.Value
           End Get
           Set(ByVal Value As Long)
               _MaritalStatus.Value = Value
           End Set
       End Property

       Public Property Address() As String
           Get
               Return _Address.Value
           End Get
           Set(ByVal Value As String)
               _Address.Value = Value
           End Set
       End Property

       Public Property Phone() As String
           Get
               Return _Phone.Value
           End Get
           Set(ByVal Value As String)
               _Phone.Value = Value
           End Set
       End Property

       Public Property Mobile() As String
           Get
               Return _Mobile.Value
           End Get
           Set(ByVal Value As String)
               _Mobile.Value = Value
           End Set
       End Property

       Public Property Email() As String
           Get
               Return _Email.Value
           End Get
           Set(ByVal Value As String)
               _Email.Value = Value
           End Set
       End Property

       Public Property NationalCode() As String
           Get
               Return _NationalCode.Value
           End Get
           Set(ByVal Value As String)
               _NationalCode.Value = Value
           End Set
       End Property

       Public Property InsuranceCode() As String
           Get
               Return _InsuranceCode.Value
           End Get
           Set(ByVal Value As String)
               _InsuranceCode.Value = Value
           End Set
       End Property

       Public Property PreId() As Long
           Get
               Return _PreId.Value
           End Get
           Set(ByVal Value As Long)
               _PreId.Value = Value
           End Set
       End Property

       ''' <summary>
       ''' Exposed as Integer to match its stcInteger wrapper. Unlike the Long properties, a value
       ''' outside the Integer range cannot be assigned here.
       ''' </summary>
       Public Property CodeH() As Integer
           Get
               Return _CodeH.Value
           End Get
           Set(ByVal Value As Integer)
               _CodeH.Value = Value
           End Set
       End Property

       Public Property ExecuteDate() As String
           Get
               Return _ExecuteDate.Value
           End Get
           Set(ByVal Value As String)
               _ExecuteDate.Value = Value
           End Set
       End Property

       Public Property IssueNo() As String
           Get
               Return _IssueNo.Value
           End Get
           Set(ByVal Value As String)
               _IssueNo.Value = Value
           End Set
       End Property

       Public Property IssueDate() As String
           Get
               Return _IssueDate.Value
           End Get
           Set(ByVal Value As String)
               _IssueDate.Value = Value
           End Set
       End Property

       Public Property PaymentDate() As String
           Get
               Return _PaymentDate.Value
           End Get
           Set(ByVal Value As String)
               _PaymentDate.Value = Value
           End Set
       End Property

       Public Property StatusH() As Integer
           Get
               Return _StatusH.Value
           End Get
           Set(ByVal Value As Integer)
               _StatusH.Value = Value
           End Set
       End Property

       ''' <summary>
       ''' Stored as a Boolean but written to SQL as 1 for True and 0 for False by both Insert and
       ''' Edit.
       ''' </summary>
       Public Property Islast() As Boolean
           Get
               Return _Islast.Value
           End Get
           Set(ByVal Value As Boolean)
               _Islast.Value = Value
           End Set
       End Property

       Public Property TypeHokm() As Long
           Get
               Return _TypeHokm.Value
           End Get
           Set(ByVal Value As Long)
               _TypeHokm.Value = Value
           End Set
       End Property

       Public Property DescHokm() As Long
           Get
               Return _DescHokm.Value
           End Get
           Set(ByVal Value As Long)
               _DescHokm.Value = Value
           End Set
       End Property

       Public Property SignedPeoId() As Long
           Get
               Return _SignedPeoId.Value
           End Get
           Set(ByVal Value As Long)
               _SignedPeoId.Value = Value
           End Set
       End Property

       Public Property Persactive() As Long
           Get
               Return _Persactive.Value
           End Get
           Set(ByVal Value As Long)
               _Persactive.Value = Value
           End Set
       End Property

       Public Property EmployeeNezam() As Long
           Get
               Return _EmployeeNezam.Value
           End Get
           Set(ByVal Value As Long)
               _EmployeeNezam.Value = Value
           End Set
       End Property

       Public Property Nationality() As Long
           Get
               Return _Nationality.Value
           End Get
           Set(ByVal Value As Long)
               _Nationality.Value = Value
           End Set
       End Property

       ''' <summary>
       ''' Integer-typed like CodeH and StatusH. Written unquoted, so for example 2 becomes
       ''' ChildNum=2 in an UPDATE.
       ''' </summary>
       Public Property Childnum() As Integer
           Get
               Return _Childnum.Value
           End Get
           Set(ByVal Value As Integer)
               _Childnum.Value = Value
           End Set
       End Property

       Public Property Statusmiliraty() As Long
           Get
               Return _Statusmiliraty.Value
           End Get
           Set(ByVal Value As Long)
               _Statusmiliraty.Value = Value
           End Set
       End Property

       Public Property Madraktahsili() As Long
           Get
               Return _Madraktahsili.Value
           End Get
           Set(ByVal Value As Long)
               _Madraktahsili.Value = Value
           End Set
       End Property

       Public Property Reshtetahsili() As Long
           Get
               Return _Reshtetahsili.Value
           End Get
           Set(ByVal Value As Long)
               _Reshtetahsili.Value = Value
           End Set
       End Property

       Public Property Postcode() As String
           Get
               Return _Postcode.Value
           End Get
           Set(ByVal Value As String)
               _Postcode.Value = Value
           End Set
       End Property

       Public Property Costcenter() As String
           Get
               Return _Costcenter.Value
           End Get
           Set(ByVal Value As String)
               _Costcenter.Value = Value
           End Set
       End Property

       Public Property Bankname() As Long
           Get
               Return _Bankname.Value
           End Get
           Set(ByVal Value As Long)
               _Bankname.Value = Value
           End Set
       End Property

       Public Property NoHesab() As String
           Get
               Return _NoHesab.Value
           End Get
           Set(ByVal Value As String)
               _NoHesab.Value = Value
           End Set
       End Property

       Public Property Insurancetype() As Long
           Get
               Return _Insurancetype.Value
           End Get
           Set(ByVal Value As Long)
               _Insurancetype.Value = Value
           End Set
       End Property

       Public Property Titlejobinsurance() As Long
           Get
               Return _Titlejobinsurance.Value
           End Get
           Set(ByVal Value As Long)
               _Titlejobinsurance.Value = Value
           End Set
       End Property

       ''' <summary>
       ''' Sits among the properties in declaration order, but its column is the final one emitted
       ''' by Insert and Edit. There is no matching Get function among the single-column readers
       ''' below.
       ''' </summary>
       Public Property Code_User() As Long
           Get
               Return _Code_User.Value
           End Get
           Set(ByVal Value As Long)
               _Code_User.Value = Value
           End Set
       End Property

       Public Property Supplementaryinsurancetype() As Long
           Get
               Return _Supplementaryinsurancetype.Value
           End Get
           Set(ByVal Value As Long)
               _Supplementaryinsurancetype.Value = Value
           End Set
       End Property

       Public Property Supplementarynomembership() As String
           Get
               Return _Supplementarynomembership.Value
           End Get
           Set(ByVal Value As String)
               _Supplementarynomembership.Value = Value
           End Set
       End Property

       Public Property Startwork() As String
           Get
               Return _Startwork.Value
           End Get
           Set(ByVal Value As String)
               _Startwork.Value = Value
           End Set
       End Property

       Public Property Endwork() As String
           Get
               Return _Endwork.Value
           End Get
           Set(ByVal Value As String)
               _Endwork.Value = Value
           End Set
       End Property

       ''' <summary>
       ''' Declared after Endwork, with datEndInsuranceWork ahead of datStartInsuranceWork. Insert
       ''' keeps that order, while Edit writes start before end; the two column lists are built
       ''' independently.
       ''' </summary>
       Public Property datEndInsuranceWork() As String
           Get
               Return _datEndInsuranceWork.Value
           End Get
           Set(ByVal Value As String)
               _datEndInsuranceWork.Value = Value
           End Set
       End Property

       Public Property datStartInsuranceWork() As String
           Get
               Return _datStartInsuranceWork.Value
           End Get
           Set(ByVal Value As String)
               _datStartInsuranceWork.Value = Value
           End Set
       End Property

       Public Property CauseEndWork() As String
           Get
               Return _CauseEndWork.Value
           End Get
           Set(ByVal Value As String)
               _CauseEndWork.Value = Value
           End Set
       End Property

       Public Property WorkShopCODE() As String
           Get
               Return _WorkShopCODE.Value
           End Get
           Set(ByVal Value As String)
               _WorkShopCODE.Value = Value
           End Set
       End Property

       ''' <summary>
       ''' Reads and writes the Double wrapper. Its SQL form is produced with the invariant culture,
       ''' so the decimal separator is always a dot regardless of the machine's regional settings.
       ''' </summary>
       Public Property KarkardNumType() As Double
           Get
               Return _KarkardNumType.Value
           End Get
           Set(ByVal Value As Double)
               _KarkardNumType.Value = Value
           End Set
       End Property

       ''' Insert
       Public Function Insert() As Long
           ' str accumulates the column list and Values the matching value list. The two are built
           ' in lockstep, one block per column, so the Nth name always pairs with the Nth value.
           Dim str As String = ""
           Dim Values As String = ""
           ' The new key is one more than the current largest ID, read before any SQL is built.
           ' For example, if MAXID returns 41 the row is inserted with ID 42; on an empty table
           ' MAXID returns 0 and the first row gets ID 1.
           Dim NewId As Long = MAXID() + 1

           ' ID is always the first column, followed by a comma. This means str ends with a comma
           ' even when no other column is bonded, which the trimming step further down relies on.
           str = "INSERT INTO " & _TableName & "(ID,"
           ' Values opens with the closing bracket of the column list and then the new key, so
           ' concatenating str and Values yields one statement of the form INSERT INTO
           ' PEOPLE(ID,...) VALUES(42,...).
           Values = ") VALUES(" & NewId & ","
           ' A column is emitted only when its wrapper reports isBonded. Unbonded columns are left
           ' out entirely, so the database's own default for them applies. IsDbNull is not
           ' consulted here, unlike in Edit.
           If _Emp.isBonded Then
               str = str + _Emp.Name + ","
               Values += _Emp.Value & ","
           End If


           ' Every numeric block appends name-plus-comma to str and value-plus-comma to Values.
           ' Adding a column means adding a block that appends to both, or the two lists fall out
           ' of step.
           If _PeoIdOld.isBonded Then
               str = str + _PeoIdOld.Name + ","
               Values += _PeoIdOld.Value & ","
           End If


           If _PosId.isBonded Then
               str = str + _PosId.Name + ","
               Values += _PosId.Value & ","
           End If


           ' Text columns are wrapped in single quotes with each embedded single quote doubled by
           ' Replace. A Name of a'b becomes 'a''b',.
           If _Name.isBonded Then
               str = str + _Name.Name + ","
               Values += "'" & Replace(_Name.Value, "'", "''") & "',"
           End If


           If _Family.isBonded Then
               str = str + _Family.Name + ","
               Values += "'" & Replace(_Family.Value, "'", "''") & "',"
           End If


           If _StatusType.isBonded Then
               str = str + _StatusType.Name + ","
               Values += _StatusType.Value & ","
           End If


           If _NoPersonel.isBonded Then
               str = str + _NoPersonel.Name + ","
               Values += "'" & Replace(_NoPersonel.Value, "'", "''") & "',"
           End If


           If _CertificateNo.isBonded Then
               str = str + _CertificateNo.Name + ","
               Values += "'" & Replace(_CertificateNo.Value, "'", "''") & "',"
           End If


           If _CertificateLocation.isBonded Then
               str = str + _CertificateLocation.Name + ","
               Values += "'" & Replace(_CertificateLocation.Value, "'", "''") & "',"
           End If


           If _CertificateDate.isBonded Then
               str = str + _CertificateDate.Name + ","
               Values += "'" & Replace(_CertificateDate.Value, "'", "''") & "',"
           End If


           If _BirthLocation.isBonded Then
               str = str + _BirthLocation.Name + ","
               Values += "'" & Replace(_BirthLocation.Value, "'", "''") & "',"
           End If


           If _BirthDate.isBonded Then
               str = str + _BirthDate.Name + ","
               Values += "'" & Replace(_BirthDate.Value, "'", "''") & "',"
           End If


           If _FatherName.isBonded Then
               str = str + _FatherName.Name + ","
               Values += "'" & Replace(_FatherName.Value, "'", "''") & "',"
           End If


           If _Gender.isBonded Then
               str = str + _Gender.Name + ","
               Values += _Gender.Value & ","
           End If


           If _MaritalStatus.isBonded Then
               str = str + _MaritalStatus.Name + ","
               Values += _MaritalStatus.Value & ","
           End If


           If _Address.isBonded Then
               str = str + _Address.Name + ","
               Values += "'" & Replace(_Address.Value, "'", "''") & "',"
           End If


           If _Phone.isBonded Then
               str = str + _Phone.Name + ","
               Values += "'" & Replace(_Phone.Value, "'", "''") & "',"
           End If


           If _Mobile.isBonded Then
               str = str + _Mobile.Name + ","
               Values += "'" & Replace(_Mobile.Value, "'", "''") & "',"
           End If


           If _Email.isBonded Then
               str = str + _Email.Name + ","
               Values += "'" & Replace(_Email.Value, "'", "''") & "',"
           End If


           If _NationalCode.isBonded Then
               str = str + _NationalCode.Name + ","
               Values += "'" & Replace(_NationalCode.Value, "'", "''") & "',"
           End If


           If _InsuranceCode.isBonded Then
               str = str + _InsuranceCode.Name + ","
               Values += "'" & Replace(_InsuranceCode.Value, "'", "''") & "',"
           End If


           If _PreId.isBonded Then
               str = str + _PreId.Name + ","
               Values += _PreId.Value & ","
           End If


           If _CodeH.isBonded Then
               str = str + _CodeH.Name + ","
               Values += _CodeH.Value & ","
           End If


           If _ExecuteDate.isBonded Then
               str = str + _ExecuteDate.Name + ","
               Values += "'" & Replace(_ExecuteDate.Value, "'", "''") & "',"
           End If


           If _IssueNo.isBonded Then
               str = str + _IssueNo.Name + ","
               Values += "'" & Replace(_IssueNo.Value, "'", "''") & "',"
           End If


           If _IssueDate.isBonded Then
               str = str + _IssueDate.Name + ","
               Values += "'" & Replace(_IssueDate.Value, "'", "''") & "',"
           End If


           If _PaymentDate.isBonded Then
               str = str + _PaymentDate.Name + ","
               Values += "'" & Replace(_PaymentDate.Value, "'", "''") & "',"
           End If


           If _StatusH.isBonded Then
               str = str + _StatusH.Name + ","
               Values += _StatusH.Value & ","
           End If


           ' IIf picks 1 or 0 from the Boolean and the result is joined with &. With Islast True,
           ' this appends IsLast, to str and 1, to Values.
           If _Islast.isBonded Then
               str = str + _Islast.Name + ","
               Values &= IIf(_Islast.Value, 1, 0) & ","
           End If


           If _TypeHokm.isBonded Then
               str = str + _TypeHokm.Name + ","
               Values += _TypeHokm.Value & ","
           End If


           If _DescHokm.isBonded Then
               str = str + _DescHokm.Name + ","
               Values += _DescHokm.Value & ","
           End If


           If _SignedPeoId.isBonded Then
               str = str + _SignedPeoId.Name + ","
               Values += _SignedPeoId.Value & ","
           End If


           If _Persactive.isBonded Then
               str = str + _Persactive.Name + ","
               Values += _Persactive.Value & ","
           End If


           If _EmployeeNezam.isBonded Then
               str = str + _EmployeeNezam.Name + ","
               Values += _EmployeeNezam.Value & ","
           End If


           If _Nationality.isBonded Then
               str = str + _Nationality.Name + ","
               Values += _Nationality.Value & ","
           End If


           If _Childnum.isBonded Then
               str = str + _Childnum.Name + ","
               Values += _Childnum.Value & ","
           End If


           If _Statusmiliraty.isBonded Then
               str = str + _Statusmiliraty.Name + ","
               Values += _Statusmiliraty.Value & ","
           End If


           If _Madraktahsili.isBonded Then
               str = str + _Madraktahsili.Name + ","
               Values += _Madraktahsili.Value & ","
           End If


           If _Reshtetahsili.isBonded Then
               str = str + _Reshtetahsili.Name + ","
               Values += _Reshtetahsili.Value & ","
           End If


           If _Postcode.isBonded Then
               str = str + _Postcode.Name + ","
               Values += "'" & Replace(_Postcode.Value, "'", "''") & "',"
           End If


           If _Costcenter.isBonded Then
               str = str + _Costcenter.Name + ","
               Values += "'" & Replace(_Costcenter.Value, "'", "''") & "',"
           End If


           If _Bankname.isBonded Then
               str = str + _Bankname.Name + ","
               Values += _Bankname.Value & ","
           End If


           If _NoHesab.isBonded Then
               str = str + _NoHesab.Name + ","
               Values += "'" & Replace(_NoHesab.Value, "'", "''") & "',"
           End If


           If _Insurancetype.isBonded Then
               str = str + _Insurancetype.Name + ","
               Values += _Insurancetype.Value & ","
           End If


           If _Titlejobinsurance.isBonded Then
               str = str + _Titlejobinsurance.Name + ","
               Values += _Titlejobinsurance.Value & ","
           End If


           If _Supplementaryinsurancetype.isBonded Then
               str = str + _Supplementaryinsurancetype.Name + ","
               Values += _Supplementaryinsurancetype.Value & ","
           End If


           If _Supplementarynomembership.isBonded Then
               str = str + _Supplementarynomembership.Name + ","
               Values += "'" & Replace(_Supplementarynomembership.Value, "'", "''") & "',"
           End If


           If _Startwork.isBonded Then
               str = str + _Startwork.Name + ","
               Values += "'" & Replace(_Startwork.Value, "'", "''") & "',"
           End If


           If _Endwork.isBonded Then
               str = str + _Endwork.Name + ","
               Values += "'" & Replace(_Endwork.Value, "'", "''") & "',"
           End If


           If _datEndInsuranceWork.isBonded Then
               str = str + _datEndInsuranceWork.Name + ","
               Values += "'" & Replace(_datEndInsuranceWork.Value, "'", "''") & "',"
           End If


           If _datStartInsuranceWork.isBonded Then
               str = str + _datStartInsuranceWork.Name + ","
               Values += "'" & Replace(_datStartInsuranceWork.Value, "'", "''") & "',"
           End If


           If _CauseEndWork.isBonded Then
               str = str + _CauseEndWork.Name + ","
               Values += "'" & Replace(_CauseEndWork.Value, "'", "''") & "',"
           End If


           If _WorkShopCODE.isBonded Then
               str = str + _WorkShopCODE.Name + ","
               Values += "'" & Replace(_WorkShopCODE.Value, "'", "''") & "',"
           End If


           ' The Double is rendered with the invariant culture so the separator is a dot (2.5
           ' stays 2.5 rather than becoming 2,5 under a comma-decimal culture). It is then wrapped
           ' in single quotes like a text value.
           If _KarkardNumType.isBonded Then
               str = str + _KarkardNumType.Name + ","
               Values += "'" & _KarkardNumType.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "',"
           End If

           ' The final column emitted. Its trailing comma, like every other block's, is removed by
           ' the trimming lines that follow.
           If _Code_User.isBonded Then
               str = str + _Code_User.Name + ","
               Values += _Code_User.Value & ","
           End If

           ' Both lists always end with a comma because the ID entries are always present, so
           ' exactly one trailing comma is stripped from each. With nothing else bonded, this
           ' leaves INSERT INTO PEOPLE(ID and ) VALUES(42.
           If str.EndsWith(",") Then str = Mid(str, 1, Len(str) - 1)
           If Values.EndsWith(",") Then Values = Mid(Values, 1, Len(Values) - 1)
           ' Closes the value list and runs the statement through ExecuteScalar. The text after
           ' the closing bracket is inside a SQL block comment, so the server executes only the
           ' INSERT, and any scalar result is discarded.
           E_Data.ExecuteScalar(Nothing, str + Values + ") /*;SELECT SCOPE_IDENTITY()*/")
           ' Returns the key computed locally from MAXID, not a value read back from the database,
           ' so callers receive the ID the statement was built with.
           Return NewId
       End Function
       ''' <summary>
       ''' داده‌های جدول People را ویرایش می‌کند
       ''' </summary>
       Public Sub Edit(ByVal pId As Long)
           ' Builds one UPDATE over the row whose ID equals pId. The SET list is made only from
           ' wrappers flagged IsDbNull (written as NULL) or isBonded (written with their value).
           ' For a valid SET list, at least one wrapper must carry one of those flags. ID itself
           ' is never in the list.
           Dim str As String = "UPDATE " & _TableName & " SET "


           ' IsDbNull is checked first and wins. A wrapper that reports both IsDbNull and isBonded
           ' writes NULL, and one that reports neither is left out, so that column is unchanged in
           ' the database.
           If _Emp.IsDbNull Then
               str += _Emp.Name + "=NULL ,"
           Else
               ' Numeric values go in unquoted after the column name. With Emp bonded to 7, this
               ' appends EMP=7,.
               If _Emp.isBonded Then str += _Emp.Name + "=" & _Emp.Value & ","
           End If

           ' The NULL branch appends =NULL with a space before the comma. The comma is still the
           ' last character, so the final trim still removes it when this is the last entry.
           If _PeoIdOld.IsDbNull Then
               str += _PeoIdOld.Name + "=NULL ,"
           Else
               If _PeoIdOld.isBonded Then str += _PeoIdOld.Name + "=" & _PeoIdOld.Value & ","
           End If

           If _PosId.IsDbNull Then
               str += _PosId.Name + "=NULL ,"
           Else
               If _PosId.isBonded Then str += _PosId.Name + "=" & _PosId.Value & ","
           End If

           ' Text values are quoted with embedded single quotes doubled, the same as in Insert.
           ' For example, NAME set to a'b yields NAME='a''b',.
           If _Name.IsDbNull Then
               str += _Name.Name + "=NULL ,"
           Else
               If _Name.isBonded Then str += _Name.Name + "='" & Replace(_Name.Value, "'", "''") & "',"
           End If

           If _Family.IsDbNull Then
               str += _Family.Name + "=NULL ,"
           Else
               If _Family.isBonded Then str += _Family.Name + "='" & Replace(_Family.Value, "'", "''") & "',"
           End If

           If _StatusType.IsDbNull Then
               str += _StatusType.Name + "=NULL ,"
           Else
               If _StatusType.isBonded Then str += _StatusType.Name + "=" & _StatusType.Value & ","
           End If

           If _NoPersonel.IsDbNull Then
               str += _NoPersonel.Name + "=NULL ,"
           Else
               If _NoPersonel.isBonded Then str += _NoPersonel.Name + "='" & Replace(_NoPersonel.Value, "'", "''") & "',"
           End If

           If _CertificateNo.IsDbNull Then
               str += _CertificateNo.Name + "=NULL ,"
           Else
               If _CertificateNo.isBonded Then str += _CertificateNo.Name + "='" & Replace(_CertificateNo.Value, "'", "''") & "',"
           End If

           If _CertificateLocation.IsDbNull Then
               str += _CertificateLocation.Name + "=NULL ,"
           Else
               If _CertificateLocation.isBonded Then str += _CertificateLocation.Name + "='" & Replace(_CertificateLocation.Value, "'", "''") & "',"
           End If

           If _CertificateDate.IsDbNull Then
               str += _CertificateDate.Name + "=NULL ,"
           Else
               If _CertificateDate.isBonded Then str += _CertificateDate.Name + "='" & Replace(_CertificateDate.Value, "'", "''") & "',"
           End If

           If _BirthLocation.IsDbNull Then
               str += _BirthLocation.Name + "=NULL ,"
           Else
               If _BirthLocation.isBonded Then str += _BirthLocation.Name + "='" & Replace(_BirthLocation.Value, "'", "''") & "',"
           End If

           If _BirthDate.IsDbNull Then
               str += _BirthDate.Name + "=NULL ,"
           Else
               If _BirthDate.isBonded Then str += _BirthDate.Name + "='" & Replace(_BirthDate.Value, "'", "''") & "',"
           End If

           If _FatherName.IsDbNull Then
               str += _FatherName.Name + "=NULL ,"
           Else
               If _FatherName.isBonded Then str += _FatherName.Name + "='" & Replace(_FatherName.Value, "'", "''") & "',"
           End If

           If _Gender.IsDbNull Then
               str += _Gender.Name + "=NULL ,"
           Else
               If _Gender.isBonded Then str += _Gender.Name + "=" & _Gender.Value & ","
           End If

           If _MaritalStatus.IsDbNull Then
               str += _MaritalStatus.Name + "=NULL ,"
           Else
               If _MaritalStatus.isBonded Then str += _MaritalStatus.Name + "=" & _MaritalStatus.Value & ","
           End If

           If _Address.IsDbNull Then
               str += _Address.Name + "=NULL ,"
           Else
               If _Address.isBonded Then str += _Address.Name + "='" & Replace(_Address.Value, "'", "''") & "',"
           End If

           If _Phone.IsDbNull Then
               str += _Phone.Name + "=NULL ,"
           Else
               If _Phone.isBonded Then str += _Phone.Name + "='" & Replace(_Phone.Value, "'", "''") & "',"
           End If

           If _Mobile.IsDbNull Then
               str += _Mobile.Name + "=NULL ,"
           Else
               If _Mobile.isBonded Then str += _Mobile.Name + "='" & Replace(_Mobile.Value, "'", "''") & "',"
           End If

           If _Email.IsDbNull Then
               str += _Email.Name + "=NULL ,"
           Else
               If _Email.isBonded Then str += _Email.Name + "='" & Replace(_Email.Value, "'", "''") & "',"
           End If

           If _NationalCode.IsDbNull Then
               str += _NationalCode.Name + "=NULL ,"
           Else
               If _NationalCode.isBonded Then str += _NationalCode.Name + "='" & Replace(_NationalCode.Value, "'", "''") & "',"
           End If

           If _InsuranceCode.IsDbNull Then
               str += _InsuranceCode.Name + "=NULL ,"
           Else
               If _InsuranceCode.isBonded Then str += _InsuranceCode.Name + "='" & Replace(_InsuranceCode.Value, "'", "''") & "',"
           End If

           If _PreId.IsDbNull Then
               str += _PreId.Name + "=NULL ,"
           Else
               If _PreId.isBonded Then str += _PreId.Name + "=" & _PreId.Value & ","
           End If

           If _CodeH.IsDbNull Then
               str += _CodeH.Name + "=NULL ,"
           Else
               If _CodeH.isBonded Then str += _CodeH.Name + "=" & _CodeH.Value & ","
           End If

           If _ExecuteDate.IsDbNull Then
               str += _ExecuteDate.Name + "=NULL ,"
           Else
               If _ExecuteDate.isBonded Then str += _ExecuteDate.Name + "='" & Replace(_ExecuteDate.Value, "'", "''") & "',"
           End If

           If _IssueNo.IsDbNull Then
               str += _IssueNo.Name + "=NULL ,"
           Else
               If _IssueNo.isBonded Then str += _IssueNo.Name + "='" & Replace(_IssueNo.Value, "'", "''") & "',"
           End If

           If _IssueDate.IsDbNull Then
               str += _IssueDate.Name + "=NULL ,"
           Else
               If _IssueDate.isBonded Then str += _IssueDate.Name + "='" & Replace(_IssueDate.Value, "'", "''") & "',"
           End If

           If _PaymentDate.IsDbNull Then
               str += _PaymentDate.Name + "=NULL ,"
           Else
               If _PaymentDate.isBonded Then str += _PaymentDate.Name + "='" & Replace(_PaymentDate.Value, "'", "''") & "',"
           End If

           If _StatusH.IsDbNull Then
               str += _StatusH.Name + "=NULL ,"
           Else
               If _StatusH.isBonded Then str += _StatusH.Name + "=" & _StatusH.Value & ","
           End If

           ' With Islast bonded and True, this appends IsLast=1,. The IsDbNull check above still
           ' takes precedence and would write IsLast=NULL instead.
           If _Islast.IsDbNull Then
               str += _Islast.Name + "=NULL ,"
           Else
               If _Islast.isBonded Then str &= _Islast.Name + "=" & IIf(_Islast.Value, 1, 0) & ","
           End If

           If _TypeHokm.IsDbNull Then
               str += _TypeHokm.Name + "=NULL ,"
           Else
               If _TypeHokm.isBonded Then str += _TypeHokm.Name + "=" & _TypeHokm.Value & ","
           End If

           If _DescHokm.IsDbNull Then
               str += _DescHokm.Name + "=NULL ,"
           Else
               If _DescHokm.isBonded Then str += _DescHokm.Name + "=" & _DescHokm.Value & ","
           End If

           If _SignedPeoId.IsDbNull Then
               str += _SignedPeoId.Name + "=NULL ,"
           Else
               If _SignedPeoId.isBonded Then str += _SignedPeoId.Name + "=" & _SignedPeoId.Value & ","
           End If

           If _Persactive.IsDbNull Then
               str += _Persactive.Name + "=NULL ,"
           Else
               If _Persactive.isBonded Then str += _Persactive.Name + "=" & _Persactive.Value & ","
           End If

           If _EmployeeNezam.IsDbNull Then
               str += _EmployeeNezam.Name + "=NULL ,"
           Else
               If _EmployeeNezam.isBonded Then str += _EmployeeNezam.Name + "=" & _EmployeeNezam.Value & ","
           End If

           If _Nationality.IsDbNull Then
               str += _Nationality.Name + "=NULL ,"
           Else
               If _Nationality.isBonded Then str += _Nationality.Name + "=" & _Nationality.Value & ","
           End If

           If _Childnum.IsDbNull Then
               str += _Childnum.Name + "=NULL ,"
           Else
               If _Childnum.isBonded Then str += _Childnum.Name + "=" & _Childnum.Value & ","
           End If

           If _Statusmiliraty.IsDbNull Then
               str += _Statusmiliraty.Name + "=NULL ,"
           Else
               If _Statusmiliraty.isBonded Then str += _Statusmiliraty.Name + "=" & _Statusmiliraty.Value & ","
           End If

           If _Madraktahsili.IsDbNull Then
               str += _Madraktahsili.Name + "=NULL ,"
           Else
               If _Madraktahsili.isBonded Then str += _Madraktahsili.Name + "=" & _Madraktahsili.Value & ","
           End If

           If _Reshtetahsili.IsDbNull Then
               str += _Reshtetahsili.Name + "=NULL ,"
           Else
               If _Reshtetahsili.isBonded Then str += _Reshtetahsili.Name + "=" & _Reshtetahsili.Value & ","
           End If

           If _Postcode.IsDbNull Then
               str += _Postcode.Name + "=NULL ,"
           Else
               If _Postcode.isBonded Then str += _Postcode.Name + "='" & Replace(_Postcode.Value, "'", "''") & "',"
           End If

           If _Costcenter.IsDbNull Then
               str += _Costcenter.Name + "=NULL ,"
           Else
               If _Costcenter.isBonded Then str += _Costcenter.Name + "='" & Replace(_Costcenter.Value, "'", "''") & "',"
           End If

           If _Bankname.IsDbNull Then
               str += _Bankname.Name + "=NULL ,"
           Else
               If _Bankname.isBonded Then str += _Bankname.Name + "=" & _Bankname.Value & ","
           End If

           If _NoHesab.IsDbNull Then
               str += _NoHesab.Name + "=NULL ,"
           Else
               If _NoHesab.isBonded Then str += _NoHesab.Name + "='" & Replace(_NoHesab.Value, "'", "''") & "',"
           End If

           If _Insurancetype.IsDbNull Then
               str += _Insurancetype.Name + "=NULL ,"
           Else
               If _Insurancetype.isBonded Then str += _Insurancetype.Name + "=" & _Insurancetype.Value & ","
           End If

           If _Titlejobinsurance.IsDbNull Then
               str += _Titlejobinsurance.Name + "=NULL ,"
           Else
               If _Titlejobinsurance.isBonded Then str += _Titlejobinsurance.Name + "=" & _Titlejobinsurance.Value & ","
           End If

           If _Supplementaryinsurancetype.IsDbNull Then
               str += _Supplementaryinsurancetype.Name + "=NULL ,"
           Else
               If _Supplementaryinsurancetype.isBonded Then str += _Supplementaryinsurancetype.Name + "=" & _Supplementaryinsurancetype.Value & ","
           End If

           If _Supplementarynomembership.IsDbNull Then
               str += _Supplementarynomembership.Name + "=NULL ,"
           Else
               If _Supplementarynomembership.isBonded Then str += _Supplementarynomembership.Name + "='" & Replace(_Supplementarynomembership.Value, "'", "''") & "',"
           End If

           If _Startwork.IsDbNull Then
               str += _Startwork.Name + "=NULL ,"
           Else
               If _Startwork.isBonded Then str += _Startwork.Name + "='" & Replace(_Startwork.Value, "'", "''") & "',"
           End If

           If _Endwork.IsDbNull Then
               str += _Endwork.Name + "=NULL ,"
           Else
               If _Endwork.isBonded Then str += _Endwork.Name + "='" & Replace(_Endwork.Value, "'", "''") & "',"
           End If

           ' Edit emits datStartInsuranceWork before datEndInsuranceWork, the reverse of Insert.
           ' SET assignments are independent, so the order does not change the outcome.
           If _datStartInsuranceWork.IsDbNull Then
               str += _datStartInsuranceWork.Name + "=NULL ,"
           Else
               If _datStartInsuranceWork.isBonded Then str += _datStartInsuranceWork.Name + "='" & Replace(_datStartInsuranceWork.Value, "'", "''") & "',"
           End If

           If _datEndInsuranceWork.IsDbNull Then
               str += _datEndInsuranceWork.Name + "=NULL ,"
           Else
               If _datEndInsuranceWork.isBonded Then str += _datEndInsuranceWork.Name + "='" & Replace(_datEndInsuranceWork.Value, "'", "''") & "',"
           End If

           If _CauseEndWork.IsDbNull Then
               str += _CauseEndWork.Name + "=NULL ,"
           Else
               If _CauseEndWork.isBonded Then str += _CauseEndWork.Name + "='" & Replace(_CauseEndWork.Value, "'", "''") & "',"
           End If

           If _WorkShopCODE.IsDbNull Then
               str += _WorkShopCODE.Name + "=NULL ,"
           Else
               If _WorkShopCODE.isBonded Then str += _WorkShopCODE.Name + "='" & Replace(_WorkShopCODE.Value, "'", "''") & "',"
           End If

           ' Formatted with the invariant culture and quoted, matching Insert. A value of 2.5
           ' yields KarkardNumType='2.5',.
           If _KarkardNumType.IsDbNull Then
               str += _KarkardNumType.Name + "=NULL ,"
           Else
               If _KarkardNumType.isBonded Then str += _KarkardNumType.Name + "='" & _KarkardNumType.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "',"
           End If


           ' The last possible entry in the SET list. Whatever is appended here, NULL or value,
           ' ends in the comma that the next line strips.
           If _Code_User.IsDbNull Then
               str += _Code_User.Name + "=NULL ,"
           Else
               If _Code_User.isBonded Then str += _Code_User.Name + "=" & _Code_User.Value & ","
           End If

           ' Strips one trailing comma. If nothing was appended, str still ends with SET followed
           ' by a space, does not end with a comma, and is left as is.
           If str.EndsWith(",") Then str = Mid(str, 1, Len(str) - 1)

           ' The row is selected only by pId, joined as a bare number. For example, pId 42 gives
           ' ... WHERE ID =42. The SET list is unaffected by the Id property.
           E_Data.ExecuteNonquery(Nothing, str + " WHERE ID =" & pId & "")
       End Sub


       ''' <summary>
       ''' Condition is a raw SQL predicate placed verbatim after WHERE, so it must be non-empty and
       ''' valid T-SQL. For example, ID=42 removes that one row, and a broader predicate removes
       ''' every row it matches.
       ''' </summary>
       Public Sub Delete(ByVal Condition As String)
           ' Uses the DELETE table WHERE form without FROM, which SQL Server accepts. The text
           ' begins with a space that the server ignores.
           E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition & "")
       End Sub

#Region "Get_Functions"
       ''' <summary>
       ''' مقدار ستون Id از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetId(ByVal Id As Long) As String
           ' Selects the ID column filtered by that same ID. It can therefore only echo back the
           ' value passed in, and only when such a row exists. Whatever ExecuteScalar returns is
           ' converted to String for the caller.
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Emp از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetEmp(ByVal Id As Long) As String
           ' Each Get function below reads exactly one column of the row with the given ID, naming
           ' the column through its wrapper's Name. Renaming a column in the constructor
           ' automatically changes the matching getter's SQL.
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Emp.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون PeoIdOld از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetPeoIdOld(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _PeoIdOld.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون PosId از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetPosId(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _PosId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Name از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetName(ByVal Id As Long) As String
           ' The column's content is returned as a String regardless of its database type. Numeric
           ' and Boolean columns come back in their string form, not as typed values.
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Name.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Family از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetFamily(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Family.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون StatusType از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetStatusType(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _StatusType.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون NoPersonel از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetNoPersonel(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _NoPersonel.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون CertificateNo از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetCertificateNo(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _CertificateNo.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون CertificateLocation از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetCertificateLocation(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _CertificateLocation.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون CertificateDate از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetCertificateDate(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _CertificateDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون BirthLocation از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetBirthLocation(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _BirthLocation.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون BirthDate از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetBirthDate(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _BirthDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون FatherName از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetFatherName(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _FatherName.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Gender از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetGender(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Gender.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون MaritalStatus از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetMaritalStatus(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _MaritalStatus.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Address از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetAddress(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Address.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Phone از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetPhone(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Phone.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Mobile از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetMobile(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Mobile.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Email از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetEmail(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Email.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون NationalCode از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetNationalCode(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _NationalCode.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون InsuranceCode از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetInsuranceCode(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _InsuranceCode.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون PreId از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetPreId(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _PreId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون CodeH از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetCodeH(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _CodeH.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون ExecuteDate از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetExecuteDate(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _ExecuteDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون IssueNo از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetIssueNo(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _IssueNo.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون IssueDate از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetIssueDate(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _IssueDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون PaymentDate از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetPaymentDate(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _PaymentDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون StatusH از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetStatusH(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _StatusH.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Islast از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetIslast(ByVal Id As Long) As String
           ' Reads the IsLast column, which Insert and Edit write as 1 or 0. The caller receives
           ' it as a String and must convert it back if a Boolean is needed.
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Islast.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون TypeHokm از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetTypeHokm(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _TypeHokm.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون DescHokm از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetDescHokm(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _DescHokm.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون SignedPeoId از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetSignedPeoId(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _SignedPeoId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Persactive از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetPersactive(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Persactive.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون EmployeeNezam از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetEmployeeNezam(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _EmployeeNezam.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Nationality از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetNationality(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Nationality.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Childnum از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetChildnum(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Childnum.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Statusmiliraty از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetStatusmiliraty(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Statusmiliraty.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Madraktahsili از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetMadraktahsili(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Madraktahsili.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Reshtetahsili از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetReshtetahsili(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Reshtetahsili.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Postcode از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetPostcode(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Postcode.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Costcenter از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetCostcenter(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Costcenter.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Bankname از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetBankname(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Bankname.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون NoHesab از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetNoHesab(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _NoHesab.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Insurancetype از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetInsurancetype(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Insurancetype.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Titlejobinsurance از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetTitlejobinsurance(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Titlejobinsurance.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Supplementaryinsurancetype از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetSupplementaryinsurancetype(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Supplementaryinsurancetype.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Supplementarynomembership از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetSupplementarynomembership(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Supplementarynomembership.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Startwork از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetStartwork(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Startwork.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون Endwork از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetEndwork(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Endwork.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون datStartInsuranceWork از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetdatStartInsuranceWork(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _datStartInsuranceWork.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون datEndInsuranceWork از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetdatEndInsuranceWork(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _datEndInsuranceWork.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون CauseEndWork از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetCausework(ByVal Id As Long) As String
           ' Despite the shorter function name, this reads the CauseEndWork column through the
           ' _CauseEndWork wrapper.
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _CauseEndWork.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون WorkShopCODE از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetWorkShopCODE(ByVal Id As Long) As String
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _WorkShopCODE.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' مقدار ستون KarkardNumType از جدول People را به نوع string برمی گرداند
       ''' </summary>
       Public Function GetKarkardNumType(ByVal Id As Long) As String
           ' Returns the Double column as a String. Its decimal separator depends on how E_Data's
           ' result is converted, unlike the invariant-culture formatting used when writing.
           Return E_Data.ExecuteScalar(Nothing, "SELECT " & _KarkardNumType.Name & " FROM " & _TableName & " WHERE ID =" & Id)
       End Function
       ''' <summary>
       ''' رکورد جاری در جدول People را به صورت DataRow برمی گرداند
       ''' </summary>
       Public Function GetInfo(ByVal Id As Long) As DataRow
           ' Loads every column of the rows matching the ID into a DataTable. ID is the key
           ' assigned by Insert, so at most the first row is used.
           Dim dt As DataTable

           ' Unlike the scalar calls, ExecuteDataTable is called here with only the SQL text. The
           ' ID is concatenated as a bare number, e.g. SELECT * FROM PEOPLE WHERE ID = 42.
           dt = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)

           ' An empty result yields Nothing rather than an exception. Callers must check for
           ' Nothing before reading columns from the returned row.
           If dt.Rows.Count > 0 Then
               Return dt.Rows(0)
           Else
               Return Nothing
           End If

       End Function

       ''' <summary>
       ''' رکوردهای جاری در جدول People را به صورت DataRow برمی گرداند
       ''' </summary>
       Public Function GetInfo(ByVal Condition As String) As DataRow
           ' Overload chosen when a String is passed. The condition is a raw SQL predicate written
           ' by the caller, and only the first matching row is returned.
           Dim dt As DataTable

           ' Condition goes in verbatim after WHERE, so it must be a non-empty, valid predicate.
           ' Without an ORDER BY, which row comes first when several match is up to the database.
           dt = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)

           ' Zero matches return Nothing. With many matches, the rest of the DataTable is dropped
           ' and only row 0 reaches the caller.
           If dt.Rows.Count > 0 Then
               Return dt.Rows(0)
           Else
               Return Nothing
           End If

       End Function

       ''' <summary>
       ''' Columns is a raw column list such as * or ID,NAME. Condition and Order are raw SQL
       ''' fragments, and either may be blank to omit its clause. Condition must not be Nothing,
       ''' since Trim is called on it.
       ''' </summary>
       Public Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable

           ' Each clause is added only when its fragment is non-blank after Trim. For example,
           ' Select("", "ID,NAME", "FAMILY") produces SELECT ID,NAME FROM PEOPLE ORDER BY  FAMILY,
           ' and Select("ID>5", "*") produces SELECT * FROM PEOPLE WHERE  ID>5.
           Return E_Data.ExecuteDataTable(
                "SELECT " & Columns & " FROM " & _TableName &
                IIf(Condition.Trim <> "", " WHERE  " & Condition, "") &
                IIf(Order.Trim <> "", " ORDER BY  " & Order, ""))

       End Function

       ''' <summary>
       ''' بیشترین مقدار ستون Id از جدول People را برمی گرداند
       ''' </summary>
       Public Function MAXID() As Long
           ' ISNULL turns the NULL that MAX returns on an empty table into 0, so the result is
           ' always a number. Insert adds one to it to choose its key. The scalar is converted to
           ' Long by assignment to the function name.
           MAXID = E_Data.ExecuteScalar(Nothing, " Select ISNULL(MAX(ID),0) FROM " & _TableName)
       End Function

#End Region
   End Class
End Class
