''' <summary>
''' Maps rows of the All_Fields_Info table onto one nested row object and builds the SQL text that
''' inserts, updates, deletes and reads those rows. Each column is held in a typed wrapper. The
''' wrapper's Name is the column identifier, and its Value, isBonded and IsDbNull state decide what
''' a generated statement contains. A caller sets properties on Row, or passes them to the long
''' Insert and Edit overloads, then calls Insert or Edit; these walk the wrappers in a fixed order,
''' append the chosen columns and hand the finished text to E_Data. Reads also go through E_Data,
''' either one column by ID, a whole DataRow, or a DataTable from Select. Row is a single instance,
''' so wrapper state set before one call is still there at the next unless Reset runs in between.
''' </summary>
Public Class AllFieldsInfo
    ''' <summary>
    ''' The one row object this class exposes. Every property set, Insert, Edit and read goes
    ''' through this instance and its wrappers, so values assigned for one operation are still
    ''' present at the next unless Reset is called.
    ''' </summary>
    Public Row As New clsRow()

    ''' <summary>
    ''' Holds one wrapper per column plus the table name. All the statement builders below take each
    ''' wrapper's Name as the SQL column identifier. They then use its Value, isBonded and IsDbNull
    ''' state to decide whether that column appears and with what literal.
    ''' </summary>
    Public Class clsRow
        ''' <summary>
        ''' Table name concatenated into every statement. The key column is hard-coded as ID in the
        ''' INSERT column list and in the WHERE clauses of Edit(pId), the GetXxx readers and
        ''' GetInfo(Id); none of those read _Id.Name, so the literal and the name set in the
        ''' constructor must agree.
        ''' </summary>
        Friend _TableName As String = "All_Fields_Info"
        ''' <summary>
        ''' Key wrapper. Insert supplies its own key from MAXID, and Edit(pId) puts pId only in the
        ''' WHERE clause, so neither reads this wrapper's value. Only Edit(Condition) writes it into
        ''' a SET list, and there a bound Id changes the key of every matching row.
        ''' </summary>
        Friend _Id As DataType.Type.stcLong
        ''' <summary>
        ''' Code is a Long wrapper. Like the other numeric columns, it is written into SQL through
        ''' CStr with no quotes, so 12 becomes Code=12 in an update.
        ''' </summary>
        Friend _Code As DataType.Type.stcLong
        Friend _FieldEngName As DataType.Type.stcString
        Friend _FieldFrsName As DataType.Type.stcString
        Friend _FieldType As DataType.Type.stcInteger
        ''' <summary>
        ''' DomId and DomiId are both Long wrappers with separate column names, DOM_ID and DOMI_ID.
        ''' They are written and read independently, and nothing in this class links the two values.
        ''' </summary>
        Friend _DomId As DataType.Type.stcLong
        Friend _DomiId As DataType.Type.stcLong
        ''' <summary>
        ''' Dates are kept as plain strings and written as quoted literals with apostrophes doubled.
        ''' This class does no date parsing, formatting or range checking, so the text must already
        ''' be in a form the column accepts.
        ''' </summary>
        Friend _Fromdate As DataType.Type.stcString
        Friend _Todate As DataType.Type.stcString
        ''' <summary>
        ''' Boolean wrappers such as this one never reach SQL as True or False. Insert and both Edit
        ''' builders turn them into 1 or 0 through IIf before concatenation.
        ''' </summary>
        Friend _NotShow As DataType.Type.stcBoolean
        ''' <summary>
        ''' CalculateSort and ShowSort are separate Integer columns, written as bare numbers. Select
        ''' can order by either one by passing its column name, Calculate_Sort or Show_Sort, as the
        ''' Order argument.
        ''' </summary>
        Friend _CalculateSort As DataType.Type.stcInteger
        Friend _ShowSort As DataType.Type.stcInteger
        Friend _EmployeeNezam As DataType.Type.stcInteger
        Friend _IsReadonly As DataType.Type.stcBoolean
        Friend _FieldSize As DataType.Type.stcInteger
        Friend _HasFormula As DataType.Type.stcBoolean
        ''' <summary>
        ''' IncludeTax and IncludeInsurance are Integer wrappers even though their names read like
        ''' flags. They are written as plain numbers through CStr, not through the 1/0 conversion
        ''' used for the Boolean columns, so values other than 0 and 1 pass through unchanged.
        ''' </summary>
        Friend _IncludeTax As DataType.Type.stcInteger
        Friend _IncludeInsurance As DataType.Type.stcInteger
        Friend _Domajazi As DataType.Type.stcBoolean
        Friend _Dosabeghe As DataType.Type.stcBoolean
        ''' <summary>
        ''' Systemtype and CalculationType are Long wrappers and are written as bare numbers. Their
        ''' column names, SystemType and Calculation_TYPE, differ in casing from the property names.
        ''' </summary>
        Friend _Systemtype As DataType.Type.stcLong
        Friend _CalculationType As DataType.Type.stcLong
        Friend _Dosaver As DataType.Type.stcBoolean
        Friend _Dokarfarma As DataType.Type.stcBoolean
        Friend _DoConstant As DataType.Type.stcBoolean
        ''' <summary>
        ''' Formula text is written as a quoted literal with apostrophes doubled, so a formula
        ''' containing a quote survives the concatenation; it is stored as text and not evaluated
        ''' here.
        ''' </summary>
        Friend _Formulatext As DataType.Type.stcString
        ''' <summary>
        ''' The six account strings come in Bed and Bes pairs for code, title and description. They
        ''' take part in Insert and both Edit builders, but no GetXxx reader exists for them, so
        ''' they are read back only through GetInfo or Select.
        ''' </summary>
        Friend _AccCodeBed As DataType.Type.stcString
        Friend _AccCodeBes As DataType.Type.stcString
        Friend _AccTitleBed As DataType.Type.stcString
        Friend _AccTitleBes As DataType.Type.stcString
        Friend _AccDescBed As DataType.Type.stcString
        Friend _AccDescBes As DataType.Type.stcString
        ''' <summary>
        ''' Has_Print's null flag is handled differently by the two Edit builders. Edit(pId) writes
        ''' 0 for it, while Edit(Condition) writes NULL; Insert ignores the flag, as it does for
        ''' every column.
        ''' </summary>
        Friend _Has_Print As DataType.Type.stcBoolean
        ''' <summary>
        ''' Assigns each wrapper's Name before calling Reset. Every Insert, Edit and GetXxx uses
        ''' these strings verbatim as SQL column identifiers, so changing one here changes the
        ''' column all statements target.
        ''' </summary>
        Public Sub New()
            _Id.Name = "ID"
            _Code.Name = "Code"
            _FieldEngName.Name = "Field_Eng_Name"
            _FieldFrsName.Name = "Field_Frs_Name"
            _FieldType.Name = "Field_Type"
            _DomId.Name = "DOM_ID"
            _DomiId.Name = "DOMI_ID"
            _Fromdate.Name = "FromDate"
            _Todate.Name = "ToDate"
            _NotShow.Name = "Not_Show"
            _CalculateSort.Name = "Calculate_Sort"
            _ShowSort.Name = "Show_Sort"
            _EmployeeNezam.Name = "Employee_Nezam"
            _IsReadonly.Name = "Is_Readonly"
            _FieldSize.Name = "Field_Size"
            _HasFormula.Name = "Has_Formula"
            _IncludeTax.Name = "Include_Tax"
            _IncludeInsurance.Name = "Include_Insurance"
            _Domajazi.Name = "DoMajazi"
            _Dosabeghe.Name = "DoSabeghe"
            _Systemtype.Name = "SystemType"
            _CalculationType.Name = "Calculation_TYPE"
            _Dosaver.Name = "DoSaver"
            _Dokarfarma.Name = "DoKarFarma"
            _DoConstant.Name = "DoConstant"
            _Formulatext.Name = "FormulaText"
            _AccCodeBed.Name = "AccCodeBed"
            _AccCodeBes.Name = "AccCodeBes"
            _AccTitleBed.Name = "AccTitleBed"
            _AccTitleBes.Name = "AccTitleBes"
            _AccDescBed.Name = "AccDescBed"
            _AccDescBes.Name = "AccDescBes"
            _Has_Print.Name = "Has_Print"
            Reset()
        End Sub
        ''' <summary>
        ''' Calls Reset on all 33 column wrappers in declaration order. The long Insert and Edit
        ''' overloads call it before assigning their arguments, so the statement they build starts
        ''' from reset wrappers and not from values set on Row earlier.
        ''' </summary>
        Public Sub Reset()
            _Id.Reset()
            _Code.Reset()
            _FieldEngName.Reset()
            _FieldFrsName.Reset()
            _FieldType.Reset()
            _DomId.Reset()
            _DomiId.Reset()
            _Fromdate.Reset()
            _Todate.Reset()
            _NotShow.Reset()
            _CalculateSort.Reset()
            _ShowSort.Reset()
            _EmployeeNezam.Reset()
            _IsReadonly.Reset()
            _FieldSize.Reset()
            _HasFormula.Reset()
            _IncludeTax.Reset()
            _IncludeInsurance.Reset()
            _Domajazi.Reset()
            _Dosabeghe.Reset()
            _Systemtype.Reset()
            _CalculationType.Reset()
            _Dosaver.Reset()
            _Dokarfarma.Reset()
            _DoConstant.Reset()
            _Formulatext.Reset()
            _AccCodeBed.Reset()
            _AccCodeBes.Reset()
            _AccTitleBed.Reset()
            _AccTitleBes.Reset()
            _AccDescBed.Reset()
            _AccDescBes.Reset()
            _Has_Print.Reset()
        End Sub
        ''' <summary>
        ''' The value properties only pass through to the wrapper's Value. Whether a column then
        ''' appears in Insert or Edit is decided by the wrapper's isBonded state, which these
        ''' setters do not touch themselves.
        ''' </summary>
        Public Property Id() As Long
            Get
                Return _Id.Value
            End Get
            Set(ByVal value As Long)
                _Id.Value = value
            End Set
        End Property
        Public Property Code() As Long
            Get
                Return _Code.Value
            End Get
            Set(ByVal value As Long)
                _Code.Value = value
            End Set
        End Property
        ''' <summary>
        ''' String properties accept any text. Quoting and apostrophe doubling happen only when
        ''' Insert or Edit builds the SQL, so the stored Value keeps the caller's original
        ''' apostrophes.
        ''' </summary>
        Public Property FieldEngName() As String
            Get
                Return _FieldEngName.Value
            End Get
            Set(ByVal value As String)
                _FieldEngName.Value = value
            End Set
        End Property
        Public Property FieldFrsName() As String
            Get
                Return _FieldFrsName.Value
            End Get
            Set(ByVal value As String)
                _FieldFrsName.Value = value
            End Set
        End Property
        ''' <summary>
        ''' FieldType, like the other Integer properties, is converted to text with CStr when
        ''' written. An Integer value therefore appears as its decimal digits, such as Field_Type=3.
        ''' </summary>
        Public Property FieldType() As Integer
            Get
                Return _FieldType.Value
            End Get
            Set(ByVal value As Integer)
                _FieldType.Value = value
            End Set
        End Property
        Public Property DomId() As Long
            Get
                Return _DomId.Value
            End Get
            Set(ByVal value As Long)
                _DomId.Value = value
            End Set
        End Property
        Public Property DomiId() As Long
            Get
                Return _DomiId.Value
            End Get
            Set(ByVal value As Long)
                _DomiId.Value = value
            End Set
        End Property
        Public Property Fromdate() As String
            Get
                Return _Fromdate.Value
            End Get
            Set(ByVal value As String)
                _Fromdate.Value = value
            End Set
        End Property
        Public Property Todate() As String
            Get
                Return _Todate.Value
            End Get
            Set(ByVal value As String)
                _Todate.Value = value
            End Set
        End Property
        ''' <summary>
        ''' NotShow holds the Boolean itself. Converting it to the stored 1 or 0 is left to the
        ''' statement builders.
        ''' </summary>
        Public Property NotShow() As Boolean
            Get
                Return _NotShow.Value
            End Get
            Set(ByVal value As Boolean)
                _NotShow.Value = value
            End Set
        End Property
        ''' <summary>
        ''' Declared here out of column order, next to NotShow. Position among the properties does
        ''' not matter, because every builder names the wrapper explicitly.
        ''' </summary>
        Public Property Has_Print() As Boolean
            Get
                Return _Has_Print.Value
            End Get
            Set(ByVal value As Boolean)
                _Has_Print.Value = value
            End Set
        End Property

        Public Property CalculateSort() As Integer
            Get
                Return _CalculateSort.Value
            End Get
            Set(ByVal value As Integer)
                _CalculateSort.Value = value
            End Set
        End Property
        Public Property ShowSort() As Integer
            Get
                Return _ShowSort.Value
            End Get
            Set(ByVal value As Integer)
                _ShowSort.Value = value
            End Set
        End Property
        Public Property EmployeeNezam() As Integer
            Get
                Return _EmployeeNezam.Value
            End Get
            Set(ByVal value As Integer)
                _EmployeeNezam.Value = value
            End Set
        End Property
        Public Property IsReadonly() As Boolean
            Get
                Return _IsReadonly.Value
            End Get
            Set(ByVal value As Boolean)
                _IsReadonly.Value = value
            End Set
        End Property
        Public Property FieldSize() As Integer
            Get
                Return _FieldSize.Value
            End Get
            Set(ByVal value As Integer)
                _FieldSize.Value = value
            End Set
        End Property
        Public Property HasFormula() As Boolean
            Get
                Return _HasFormula.Value
            End Get
            Set(ByVal value As Boolean)
                _HasFormula.Value = value
            End Set
        End Property
        Public Property IncludeTax() As Integer
            Get
                Return _IncludeTax.Value
            End Get
            Set(ByVal value As Integer)
                _IncludeTax.Value = value
            End Set
        End Property
        Public Property IncludeInsurance() As Integer
            Get
                Return _IncludeInsurance.Value
            End Get
            Set(ByVal value As Integer)
                _IncludeInsurance.Value = value
            End Set
        End Property
        Public Property Domajazi() As Boolean
            Get
                Return _Domajazi.Value
            End Get
            Set(ByVal value As Boolean)
                _Domajazi.Value = value
            End Set
        End Property
        Public Property Dosabeghe() As Boolean
            Get
                Return _Dosabeghe.Value
            End Get
            Set(ByVal value As Boolean)
                _Dosabeghe.Value = value
            End Set
        End Property
        ''' <summary>
        ''' Systemtype is a Long property, so values beyond the Integer range are kept without loss
        ''' on their way into CStr.
        ''' </summary>
        Public Property Systemtype() As Long
            Get
                Return _Systemtype.Value
            End Get
            Set(ByVal value As Long)
                _Systemtype.Value = value
            End Set
        End Property
        Public Property CalculationType() As Long
            Get
                Return _CalculationType.Value
            End Get
            Set(ByVal value As Long)
                _CalculationType.Value = value
            End Set
        End Property
        Public Property Dosaver() As Boolean
            Get
                Return _Dosaver.Value
            End Get
            Set(ByVal value As Boolean)
                _Dosaver.Value = value
            End Set
        End Property
        Public Property Dokarfarma() As Boolean
            Get
                Return _Dokarfarma.Value
            End Get
            Set(ByVal value As Boolean)
                _Dokarfarma.Value = value
            End Set
        End Property
        Public Property DoConstant() As Boolean
            Get
                Return _DoConstant.Value
            End Get
            Set(ByVal value As Boolean)
                _DoConstant.Value = value
            End Set
        End Property
        ''' <summary>
        ''' Formulatext is kept as given. The long Insert and Edit overloads skip an empty string,
        ''' so clearing a formula takes either a direct property set or the null flag with Edit.
        ''' </summary>
        Public Property Formulatext() As String
            Get
                Return _Formulatext.Value
            End Get
            Set(ByVal value As String)
                _Formulatext.Value = value
            End Set
        End Property
        Public Property AccCodeBed() As String
            Get
                Return _AccCodeBed.Value
            End Get
            Set(ByVal value As String)
                _AccCodeBed.Value = value
            End Set
        End Property
        Public Property AccCodeBes() As String
            Get
                Return _AccCodeBes.Value
            End Get
            Set(ByVal value As String)
                _AccCodeBes.Value = value
            End Set
        End Property
        Public Property AccTitleBed() As String
            Get
                Return _AccTitleBed.Value
            End Get
            Set(ByVal value As String)
                _AccTitleBed.Value = value
            End Set
        End Property
        Public Property AccTitleBes() As String
            Get
                Return _AccTitleBes.Value
            End Get
            Set(ByVal value As String)
                _AccTitleBes.Value = value
            End Set
        End Property
        Public Property AccDescBed() As String
            Get
                Return _AccDescBed.Value
            End Get
            Set(ByVal value As String)
                _AccDescBed.Value = value
            End Set
        End Property
        Public Property AccDescBes() As String
            Get
                Return _AccDescBes.Value
            End Get
            Set(ByVal value As String)
                _AccDescBes.Value = value
            End Set
        End Property

        ''' <summary>
        ''' The IsDbNull properties expose each wrapper's null flag. Both Edit builders check this
        ''' flag before isBonded and write NULL when it is set; Insert never reads it, so a null
        ''' flag has no effect on a new row.
        ''' </summary>
        Public Property IsDbNullId() As Boolean
            Get
                Return _Id.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Id.IsDbNull = value
            End Set
        End Property
        ''' <summary>
        ''' Setting IsDbNullCode to True makes the next Edit emit Code=NULL, even if a Code value
        ''' was also assigned, because the null branch is tested first.
        ''' </summary>
        Public Property IsDbNullCode() As Boolean
            Get
                Return _Code.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Code.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullFieldEngName() As Boolean
            Get
                Return _FieldEngName.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _FieldEngName.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullFieldFrsName() As Boolean
            Get
                Return _FieldFrsName.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _FieldFrsName.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullFieldType() As Boolean
            Get
                Return _FieldType.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _FieldType.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDomId() As Boolean
            Get
                Return _DomId.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _DomId.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDomiId() As Boolean
            Get
                Return _DomiId.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _DomiId.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullFromdate() As Boolean
            Get
                Return _Fromdate.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Fromdate.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullTodate() As Boolean
            Get
                Return _Todate.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Todate.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullNotShow() As Boolean
            Get
                Return _NotShow.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _NotShow.IsDbNull = value
            End Set
        End Property
        ''' <summary>
        ''' The null flag on Has_Print is the one flag whose meaning differs between builders: in
        ''' Edit(pId) it produces Has_Print=0, in Edit(Condition) Has_Print=NULL.
        ''' </summary>
        Public Property IsDbNullHas_Print() As Boolean
            Get
                Return _Has_Print.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Has_Print.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullCalculateSort() As Boolean
            Get
                Return _CalculateSort.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _CalculateSort.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullShowSort() As Boolean
            Get
                Return _ShowSort.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _ShowSort.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullEmployeeNezam() As Boolean
            Get
                Return _EmployeeNezam.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _EmployeeNezam.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullIsReadonly() As Boolean
            Get
                Return _IsReadonly.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IsReadonly.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullFieldSize() As Boolean
            Get
                Return _FieldSize.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _FieldSize.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullHasFormula() As Boolean
            Get
                Return _HasFormula.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _HasFormula.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullIncludeTax() As Boolean
            Get
                Return _IncludeTax.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IncludeTax.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullIncludeInsurance() As Boolean
            Get
                Return _IncludeInsurance.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IncludeInsurance.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDomajazi() As Boolean
            Get
                Return _Domajazi.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Domajazi.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDosabeghe() As Boolean
            Get
                Return _Dosabeghe.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Dosabeghe.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullSystemtype() As Boolean
            Get
                Return _Systemtype.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Systemtype.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullCalculationType() As Boolean
            Get
                Return _CalculationType.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _CalculationType.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDosaver() As Boolean
            Get
                Return _Dosaver.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Dosaver.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDokarfarma() As Boolean
            Get
                Return _Dokarfarma.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Dokarfarma.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDoConstant() As Boolean
            Get
                Return _DoConstant.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _DoConstant.IsDbNull = value
            End Set
        End Property
        ''' <summary>
        ''' Setting this flag is the way to blank the formula column through Edit. An empty
        ''' Formulatext argument to the long Edit overload is skipped rather than written.
        ''' </summary>
        Public Property IsDbNullFormulatext() As Boolean
            Get
                Return _Formulatext.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Formulatext.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullAccCodeBed() As Boolean
            Get
                Return _AccCodeBed.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _AccCodeBed.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullAccCodeBes() As Boolean
            Get
                Return _AccCodeBes.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _AccCodeBes.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullAccTitleBed() As Boolean
            Get
                Return _AccTitleBed.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _AccTitleBed.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullAccTitleBes() As Boolean
            Get
                Return _AccTitleBes.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _AccTitleBes.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullAccDescBed() As Boolean
            Get
                Return _AccDescBed.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _AccDescBed.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullAccDescBes() As Boolean
            Get
                Return _AccDescBes.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _AccDescBes.IsDbNull = value
            End Set
        End Property
        ''' <summary>
        ''' Builds and runs an INSERT for a new row. The column list always starts with ID. The
        ''' remaining columns are only those whose wrapper reports isBonded, taken in a fixed order,
        ''' and the name and value lists grow in step so each column lines up with its literal.
        ''' </summary>
        Public Function Insert() As Long
            Dim strField As String = ""
            Dim strValue As String = ""
            ' The new key is computed here, not by the database. With a current maximum ID of 41
            ' the row gets 42; on an empty table MAXID returns 1, so the first row gets 2.
            Dim NewID As Long = MAXID() + 1
            ' Both lists open with a trailing comma after ID, so each bound column can append
            ' "name," and "value," without checking whether it is the first.
            strField = "INSERT INTO " + _TableName + "(ID,"
            strValue = ") VALUES(" + CStr(NewID) + ","
            ' Numeric columns are appended unquoted through CStr. A Code of 12 adds Code, to the
            ' column list and 12, to the value list.
            If _Code.isBonded = True Then
                strField = strField + _Code.Name + ","
                strValue = strValue + CStr(_Code.Value) + ","
            End If
            ' Text columns are wrapped in single quotes, and each embedded apostrophe is doubled,
            ' so the value it's becomes the literal 'it''s'.
            If _FieldEngName.isBonded = True Then
                strField = strField + _FieldEngName.Name + ","
                strValue = strValue + "'" + Replace(_FieldEngName.Value, "'", "''") + "',"
            End If
            If _FieldFrsName.isBonded = True Then
                strField = strField + _FieldFrsName.Name + ","
                strValue = strValue + "'" + Replace(_FieldFrsName.Value, "'", "''") + "',"
            End If
            If _FieldType.isBonded = True Then
                strField = strField + _FieldType.Name + ","
                strValue = strValue + CStr(_FieldType.Value) + ","
            End If
            If _DomId.isBonded = True Then
                strField = strField + _DomId.Name + ","
                strValue = strValue + CStr(_DomId.Value) + ","
            End If
            If _DomiId.isBonded = True Then
                strField = strField + _DomiId.Name + ","
                strValue = strValue + CStr(_DomiId.Value) + ","
            End If
            ' Fromdate goes in as a quoted string exactly like the name columns; any date format
            ' the caller used is passed through unchanged.
            If _Fromdate.isBonded = True Then
                strField = strField + _Fromdate.Name + ","
                strValue = strValue + "'" + Replace(_Fromdate.Value, "'", "''") + "',"
            End If
            If _Todate.isBonded = True Then
                strField = strField + _Todate.Name + ","
                strValue = strValue + "'" + Replace(_Todate.Value, "'", "''") + "',"
            End If
            ' Boolean columns go in as 1 or 0. IIf picks the number, and CStr turns it into text,
            ' so a True NotShow adds 1, to the value list.
            If _NotShow.isBonded = True Then
                strField = strField + _NotShow.Name + ","
                strValue = strValue + CStr(IIf(_NotShow.Value = True, 1, 0)) + ","
            End If
            If _CalculateSort.isBonded = True Then
                strField = strField + _CalculateSort.Name + ","
                strValue = strValue + CStr(_CalculateSort.Value) + ","
            End If
            If _ShowSort.isBonded = True Then
                strField = strField + _ShowSort.Name + ","
                strValue = strValue + CStr(_ShowSort.Value) + ","
            End If
            If _EmployeeNezam.isBonded = True Then
                strField = strField + _EmployeeNezam.Name + ","
                strValue = strValue + CStr(_EmployeeNezam.Value) + ","
            End If
            If _IsReadonly.isBonded = True Then
                strField = strField + _IsReadonly.Name + ","
                strValue = strValue + CStr(IIf(_IsReadonly.Value = True, 1, 0)) + ","
            End If
            If _FieldSize.isBonded = True Then
                strField = strField + _FieldSize.Name + ","
                strValue = strValue + CStr(_FieldSize.Value) + ","
            End If
            If _HasFormula.isBonded = True Then
                strField = strField + _HasFormula.Name + ","
                strValue = strValue + CStr(IIf(_HasFormula.Value = True, 1, 0)) + ","
            End If
            ' IncludeTax is appended as its Integer value, so 2 is written as 2 and not collapsed
            ' to 1 as a Boolean would be.
            If _IncludeTax.isBonded = True Then
                strField = strField + _IncludeTax.Name + ","
                strValue = strValue + CStr(_IncludeTax.Value) + ","
            End If
            If _IncludeInsurance.isBonded = True Then
                strField = strField + _IncludeInsurance.Name + ","
                strValue = strValue + CStr(_IncludeInsurance.Value) + ","
            End If
            If _Domajazi.isBonded = True Then
                strField = strField + _Domajazi.Name + ","
                strValue = strValue + CStr(IIf(_Domajazi.Value = True, 1, 0)) + ","
            End If
            If _Dosabeghe.isBonded = True Then
                strField = strField + _Dosabeghe.Name + ","
                strValue = strValue + CStr(IIf(_Dosabeghe.Value = True, 1, 0)) + ","
            End If
            If _Systemtype.isBonded = True Then
                strField = strField + _Systemtype.Name + ","
                strValue = strValue + CStr(_Systemtype.Value) + ","
            End If
            If _CalculationType.isBonded = True Then
                strField = strField + _CalculationType.Name + ","
                strValue = strValue + CStr(_CalculationType.Value) + ","
            End If
            If _Dosaver.isBonded = True Then
                strField = strField + _Dosaver.Name + ","
                strValue = strValue + CStr(IIf(_Dosaver.Value = True, 1, 0)) + ","
            End If
            If _Dokarfarma.isBonded = True Then
                strField = strField + _Dokarfarma.Name + ","
                strValue = strValue + CStr(IIf(_Dokarfarma.Value = True, 1, 0)) + ","
            End If
            If _DoConstant.isBonded = True Then
                strField = strField + _DoConstant.Name + ","
                strValue = strValue + CStr(IIf(_DoConstant.Value = True, 1, 0)) + ","
            End If
            ' The formula is quoted with apostrophes doubled, so formula text that contains quotes
            ' is still stored as one string literal.
            If _Formulatext.isBonded = True Then
                strField = strField + _Formulatext.Name + ","
                strValue = strValue + "'" + Replace(_Formulatext.Value, "'", "''") + "',"
            End If
            If _AccCodeBed.isBonded = True Then
                strField = strField + _AccCodeBed.Name + ","
                strValue = strValue + "'" + Replace(_AccCodeBed.Value, "'", "''") + "',"
            End If
            If _AccCodeBes.isBonded = True Then
                strField = strField + _AccCodeBes.Name + ","
                strValue = strValue + "'" + Replace(_AccCodeBes.Value, "'", "''") + "',"
            End If
            If _AccTitleBed.isBonded = True Then
                strField = strField + _AccTitleBed.Name + ","
                strValue = strValue + "'" + Replace(_AccTitleBed.Value, "'", "''") + "',"
            End If
            If _AccTitleBes.isBonded = True Then
                strField = strField + _AccTitleBes.Name + ","
                strValue = strValue + "'" + Replace(_AccTitleBes.Value, "'", "''") + "',"
            End If
            If _AccDescBed.isBonded = True Then
                strField = strField + _AccDescBed.Name + ","
                strValue = strValue + "'" + Replace(_AccDescBed.Value, "'", "''") + "',"
            End If
            If _AccDescBes.isBonded = True Then
                strField = strField + _AccDescBes.Name + ","
                strValue = strValue + "'" + Replace(_AccDescBes.Value, "'", "''") + "',"
            End If
            ' Has_Print is the last column considered, so when it is bound it is the final entry
            ' before the trailing comma is trimmed.
            If _Has_Print.isBonded = True Then
                strField = strField + _Has_Print.Name + ","
                strValue = strValue + CStr(IIf(_Has_Print.Value = True, 1, 0)) + ","
            End If
            ' Trims the single trailing comma from each list. With only Code bound as 12 and NewID
            ' 5, strField is INSERT INTO All_Fields_Info(ID,Code, and strValue is ) VALUES(5,12,.
            ' Trimming both and appending ) gives INSERT INTO All_Fields_Info(ID,Code)
            ' VALUES(5,12). With nothing bound, the result is INSERT INTO All_Fields_Info(ID)
            ' VALUES(5).
            If strField.EndsWith(",") = True Then
                strField = Mid(strField, 1, Len(strField) - 1)
            End If
            If strValue.EndsWith(",") = True Then
                strValue = Mid(strValue, 1, Len(strValue) - 1)
            End If
            ' The scalar result is not used. The SELECT SCOPE_IDENTITY text sits inside a SQL
            ' block comment, so the server never runs it, and the key the caller gets comes from
            ' NewID.
            E_Data.ExecuteScalar(Nothing, "" + strField + strValue + ")/* ;SELECT SCOPE_IDENTITY()*/")
            ' Returns the locally computed key, the same value written into the ID column above.
            Return NewID
        End Function
        ''' <summary>
        ''' Fills the row from arguments, then delegates to Insert(). Each argument is assigned only
        ''' when it differs from its type's default: 0 for numbers, False for Booleans (Nothing
        ''' converts to False), and "" for strings (VB string comparison treats Nothing as equal to
        ''' ""). A zero, False or empty argument is therefore not assigned, and its column's
        ''' presence depends only on the state Reset left in its wrapper.
        ''' </summary>
        Public Function Insert( _
            ByVal pCode As Long, _
            ByVal pFieldEngName As String, _
            ByVal pFieldFrsName As String, _
            ByVal pFieldType As Integer, _
            ByVal pDomId As Long, _
            ByVal pDomiId As Long, _
            ByVal pFromdate As String, _
            ByVal pTodate As String, _
            ByVal pNotShow As Boolean, _
            ByVal pCalculateSort As Integer, _
            ByVal pShowSort As Integer, _
            ByVal pEmployeeNezam As Integer, _
            ByVal pIsReadonly As Boolean, _
            ByVal pFieldSize As Integer, _
            ByVal pHasFormula As Boolean, _
            ByVal pIncludeTax As Integer, _
            ByVal pIncludeInsurance As Integer, _
            ByVal pDomajazi As Boolean, _
            ByVal pDosabeghe As Boolean, _
            ByVal pSystemtype As Long, _
            ByVal pCalculationType As Long, _
            ByVal pDosaver As Boolean, _
            ByVal pDokarfarma As Boolean, _
            ByVal pDoConstant As Boolean, _
            ByVal pFormulatext As String, _
            ByVal pAccCodeBed As String, _
            ByVal pAccCodeBes As String, _
            ByVal pAccTitleBed As String, _
            ByVal pAccTitleBes As String, _
            ByVal pAccDescBed As String, _
            ByVal pAccDescBes As String, _
            ByVal pHas_Print As Boolean _
        ) As Long
            ' Runs before any assignment, so the arguments below are applied to reset wrappers and
            ' not on top of whatever was set on Row earlier.
            Reset()
            If pCode <> Nothing Then
                Code = pCode
            End If
            If pFieldEngName <> "" Then
                FieldEngName = pFieldEngName
            End If
            If pFieldFrsName <> "" Then
                FieldFrsName = pFieldFrsName
            End If
            If pFieldType <> Nothing Then
                FieldType = pFieldType
            End If
            If pDomId <> Nothing Then
                DomId = pDomId
            End If
            If pDomiId <> Nothing Then
                DomiId = pDomiId
            End If
            If pFromdate <> "" Then
                Fromdate = pFromdate
            End If
            If pTodate <> "" Then
                Todate = pTodate
            End If
            ' Because Nothing as a Boolean is False, this test passes only when pNotShow is True.
            ' A False argument leaves NotShow unassigned instead of writing 0.
            If pNotShow <> Nothing Then
                NotShow = pNotShow
            End If
            If pCalculateSort <> Nothing Then
                CalculateSort = pCalculateSort
            End If
            If pShowSort <> Nothing Then
                ShowSort = pShowSort
            End If
            If pEmployeeNezam <> Nothing Then
                EmployeeNezam = pEmployeeNezam
            End If
            If pIsReadonly <> Nothing Then
                ' Inside this branch pIsReadonly is already True, so the IIf yields 1. The
                ' implicit conversion to the Boolean property turns that back into True, so the
                ' net effect is IsReadonly = True.
                IsReadonly = IIf(pIsReadonly = True, 1, 0)
            End If
            If pFieldSize <> Nothing Then
                FieldSize = pFieldSize
            End If
            If pHasFormula <> Nothing Then
                HasFormula = IIf(pHasFormula = True, 1, 0)
            End If
            ' An IncludeTax argument of 0 is skipped like any other zero. Only nonzero values such
            ' as 1 or 2 are assigned.
            If pIncludeTax <> Nothing Then
                IncludeTax = pIncludeTax
            End If
            If pIncludeInsurance <> Nothing Then
                IncludeInsurance = pIncludeInsurance
            End If
            If pDomajazi <> Nothing Then
                Domajazi = IIf(pDomajazi = True, 1, 0)
            End If
            If pDosabeghe <> Nothing Then
                Dosabeghe = IIf(pDosabeghe = True, 1, 0)
            End If
            If pSystemtype <> Nothing Then
                Systemtype = pSystemtype
            End If
            If pCalculationType <> Nothing Then
                CalculationType = pCalculationType
            End If
            If pDosaver <> Nothing Then
                Dosaver = IIf(pDosaver = True, 1, 0)
            End If
            If pDokarfarma <> Nothing Then
                Dokarfarma = IIf(pDokarfarma = True, 1, 0)
            End If
            If pDoConstant <> Nothing Then
                DoConstant = IIf(pDoConstant = True, 1, 0)
            End If
            ' Empty or Nothing formula text is skipped, so this overload never writes an empty
            ' formula.
            If pFormulatext <> "" Then
                Formulatext = pFormulatext
            End If
            If pAccCodeBed <> "" Then
                AccCodeBed = pAccCodeBed
            End If
            If pAccCodeBes <> "" Then
                AccCodeBes = pAccCodeBes
            End If
            If pAccTitleBed <> "" Then
                AccTitleBed = pAccTitleBed
            End If
            If pAccTitleBes <> "" Then
                AccTitleBes = pAccTitleBes
            End If
            If pAccDescBed <> "" Then
                AccDescBed = pAccDescBed
            End If
            If pAccDescBes <> "" Then
                AccDescBes = pAccDescBes
            End If
            ' Assigned directly rather than through IIf. Inside the branch pHas_Print is True, so
            ' both forms set the same value.
            If pHas_Print <> Nothing Then
                Has_Print = pHas_Print
            End If
            ' Returns whatever Insert returns, the MAXID-based key of the new row.
            Return Insert()
        End Function
        ''' <summary>
        ''' Builds an UPDATE for the single row whose ID equals pId. For each of the 32 non-key
        ''' columns, a set null flag wins and writes NULL (0 for Has_Print). Otherwise the column is
        ''' written only if its wrapper reports isBonded, and columns with neither are left out of
        ''' the SET list and keep their stored values.
        ''' </summary>
        Public Sub Edit(ByVal pId As Long)
            Dim strFields As String = "UPDATE " + _TableName + " SET "
            ' Null markers are appended with &= as name=NULL , (for example Code=NULL ,), and
            ' bound values as name=value,. Both end in a comma, so the final trim only has to
            ' remove one character.
            If _Code.IsDbNull = True Then
                strFields &= _Code.Name + "=NULL ,"
            Else
                If _Code.isBonded = True Then
                    strFields = strFields + _Code.Name + "=" + CStr(_Code.Value) + ","
                End If
            End If
            ' Text columns in an update use the same quoting as Insert: FieldEngName set to it's
            ' produces Field_Eng_Name='it''s',.
            If _FieldEngName.IsDbNull = True Then
                strFields &= _FieldEngName.Name + "=NULL ,"
            Else
                If _FieldEngName.isBonded = True Then
                    strFields = strFields + _FieldEngName.Name + "='" + Replace(_FieldEngName.Value, "'", "''") + "',"
                End If
            End If
            If _FieldFrsName.IsDbNull = True Then
                strFields &= _FieldFrsName.Name + "=NULL ,"
            Else
                If _FieldFrsName.isBonded = True Then
                    strFields = strFields + _FieldFrsName.Name + "='" + Replace(_FieldFrsName.Value, "'", "''") + "',"
                End If
            End If
            If _FieldType.IsDbNull = True Then
                strFields &= _FieldType.Name + "=NULL ,"
            Else
                If _FieldType.isBonded = True Then
                    strFields = strFields + _FieldType.Name + "=" + CStr(_FieldType.Value) + ","
                End If
            End If
            If _DomId.IsDbNull = True Then
                strFields &= _DomId.Name + "=NULL ,"
            Else
                If _DomId.isBonded = True Then
                    strFields = strFields + _DomId.Name + "=" + CStr(_DomId.Value) + ","
                End If
            End If
            If _DomiId.IsDbNull = True Then
                strFields &= _DomiId.Name + "=NULL ,"
            Else
                If _DomiId.isBonded = True Then
                    strFields = strFields + _DomiId.Name + "=" + CStr(_DomiId.Value) + ","
                End If
            End If
            If _Fromdate.IsDbNull = True Then
                strFields &= _Fromdate.Name + "=NULL ,"
            Else
                If _Fromdate.isBonded = True Then
                    strFields = strFields + _Fromdate.Name + "='" + Replace(_Fromdate.Value, "'", "''") + "',"
                End If
            End If
            If _Todate.IsDbNull = True Then
                strFields &= _Todate.Name + "=NULL ,"
            Else
                If _Todate.isBonded = True Then
                    strFields = strFields + _Todate.Name + "='" + Replace(_Todate.Value, "'", "''") + "',"
                End If
            End If
            ' Booleans in an update are written as 1 or 0, so a bound NotShow of False produces
            ' Not_Show=0, rather than being left out.
            If _NotShow.IsDbNull = True Then
                strFields &= _NotShow.Name + "=NULL ,"
            Else
                If _NotShow.isBonded = True Then
                    strFields = strFields + _NotShow.Name + "=" + CStr(IIf(_NotShow.Value = True, 1, 0)) + ","
                End If
            End If
            If _CalculateSort.IsDbNull = True Then
                strFields &= _CalculateSort.Name + "=NULL ,"
            Else
                If _CalculateSort.isBonded = True Then
                    strFields = strFields + _CalculateSort.Name + "=" + CStr(_CalculateSort.Value) + ","
                End If
            End If
            If _ShowSort.IsDbNull = True Then
                strFields &= _ShowSort.Name + "=NULL ,"
            Else
                If _ShowSort.isBonded = True Then
                    strFields = strFields + _ShowSort.Name + "=" + CStr(_ShowSort.Value) + ","
                End If
            End If
            If _EmployeeNezam.IsDbNull = True Then
                strFields &= _EmployeeNezam.Name + "=NULL ,"
            Else
                If _EmployeeNezam.isBonded = True Then
                    strFields = strFields + _EmployeeNezam.Name + "=" + CStr(_EmployeeNezam.Value) + ","
                End If
            End If
            If _IsReadonly.IsDbNull = True Then
                strFields &= _IsReadonly.Name + "=NULL ,"
            Else
                If _IsReadonly.isBonded = True Then
                    strFields = strFields + _IsReadonly.Name + "=" + CStr(IIf(_IsReadonly.Value = True, 1, 0)) + ","
                End If
            End If
            If _FieldSize.IsDbNull = True Then
                strFields &= _FieldSize.Name + "=NULL ,"
            Else
                If _FieldSize.isBonded = True Then
                    strFields = strFields + _FieldSize.Name + "=" + CStr(_FieldSize.Value) + ","
                End If
            End If
            If _HasFormula.IsDbNull = True Then
                strFields &= _HasFormula.Name + "=NULL ,"
            Else
                If _HasFormula.isBonded = True Then
                    strFields = strFields + _HasFormula.Name + "=" + CStr(IIf(_HasFormula.Value = True, 1, 0)) + ","
                End If
            End If
            ' IncludeTax is written as its Integer value in the update, the same as in Insert.
            If _IncludeTax.IsDbNull = True Then
                strFields &= _IncludeTax.Name + "=NULL ,"
            Else
                If _IncludeTax.isBonded = True Then
                    strFields = strFields + _IncludeTax.Name + "=" + CStr(_IncludeTax.Value) + ","
                End If
            End If
            If _IncludeInsurance.IsDbNull = True Then
                strFields &= _IncludeInsurance.Name + "=NULL ,"
            Else
                If _IncludeInsurance.isBonded = True Then
                    strFields = strFields + _IncludeInsurance.Name + "=" + CStr(_IncludeInsurance.Value) + ","
                End If
            End If
            If _Domajazi.IsDbNull = True Then
                strFields &= _Domajazi.Name + "=NULL ,"
            Else
                If _Domajazi.isBonded = True Then
                    strFields = strFields + _Domajazi.Name + "=" + CStr(IIf(_Domajazi.Value = True, 1, 0)) + ","
                End If
            End If
            If _Dosabeghe.IsDbNull = True Then
                strFields &= _Dosabeghe.Name + "=NULL ,"
            Else
                If _Dosabeghe.isBonded = True Then
                    strFields = strFields + _Dosabeghe.Name + "=" + CStr(IIf(_Dosabeghe.Value = True, 1, 0)) + ","
                End If
            End If
            If _Systemtype.IsDbNull = True Then
                strFields &= _Systemtype.Name + "=NULL ,"
            Else
                If _Systemtype.isBonded = True Then
                    strFields = strFields + _Systemtype.Name + "=" + CStr(_Systemtype.Value) + ","
                End If
            End If
            If _CalculationType.IsDbNull = True Then
                strFields &= _CalculationType.Name + "=NULL ,"
            Else
                If _CalculationType.isBonded = True Then
                    strFields = strFields + _CalculationType.Name + "=" + CStr(_CalculationType.Value) + ","
                End If
            End If
            If _Dosaver.IsDbNull = True Then
                strFields &= _Dosaver.Name + "=NULL ,"
            Else
                If _Dosaver.isBonded = True Then
                    strFields = strFields + _Dosaver.Name + "=" + CStr(IIf(_Dosaver.Value = True, 1, 0)) + ","
                End If
            End If
            If _Dokarfarma.IsDbNull = True Then
                strFields &= _Dokarfarma.Name + "=NULL ,"
            Else
                If _Dokarfarma.isBonded = True Then
                    strFields = strFields + _Dokarfarma.Name + "=" + CStr(IIf(_Dokarfarma.Value = True, 1, 0)) + ","
                End If
            End If
            If _DoConstant.IsDbNull = True Then
                strFields &= _DoConstant.Name + "=NULL ,"
            Else
                If _DoConstant.isBonded = True Then
                    strFields = strFields + _DoConstant.Name + "=" + CStr(IIf(_DoConstant.Value = True, 1, 0)) + ","
                End If
            End If
            If _Formulatext.IsDbNull = True Then
                strFields &= _Formulatext.Name + "=NULL ,"
            Else
                If _Formulatext.isBonded = True Then
                    strFields = strFields + _Formulatext.Name + "='" + Replace(_Formulatext.Value, "'", "''") + "',"
                End If
            End If
            If _AccCodeBed.IsDbNull = True Then
                strFields &= _AccCodeBed.Name + "=NULL ,"
            Else
                If _AccCodeBed.isBonded = True Then
                    strFields = strFields + _AccCodeBed.Name + "='" + Replace(_AccCodeBed.Value, "'", "''") + "',"
                End If
            End If
            If _AccCodeBes.IsDbNull = True Then
                strFields &= _AccCodeBes.Name + "=NULL ,"
            Else
                If _AccCodeBes.isBonded = True Then
                    strFields = strFields + _AccCodeBes.Name + "='" + Replace(_AccCodeBes.Value, "'", "''") + "',"
                End If
            End If
            ' In this builder the AccDesc columns come before the AccTitle columns, unlike the
            ' declaration order. The assignments are independent literals, so their order in the
            ' SET list does not change the result.
            If _AccDescBed.IsDbNull = True Then
                strFields &= _AccDescBed.Name + "=NULL ,"
            Else
                If _AccDescBed.isBonded = True Then
                    strFields = strFields + _AccDescBed.Name + "='" + Replace(_AccDescBed.Value, "'", "''") + "',"
                End If
            End If
            If _AccDescBes.IsDbNull = True Then
                strFields &= _AccDescBes.Name + "=NULL ,"
            Else
                If _AccDescBes.isBonded = True Then
                    strFields = strFields + _AccDescBes.Name + "='" + Replace(_AccDescBes.Value, "'", "''") + "',"
                End If
            End If
            If _AccTitleBed.IsDbNull = True Then
                strFields &= _AccTitleBed.Name + "=NULL ,"
            Else
                If _AccTitleBed.isBonded = True Then
                    strFields = strFields + _AccTitleBed.Name + "='" + Replace(_AccTitleBed.Value, "'", "''") + "',"
                End If
            End If
            If _AccTitleBes.IsDbNull = True Then
                strFields &= _AccTitleBes.Name + "=NULL ,"
            Else
                If _AccTitleBes.isBonded = True Then
                    strFields = strFields + _AccTitleBes.Name + "='" + Replace(_AccTitleBes.Value, "'", "''") + "',"
                End If
            End If
            ' A null flag on Has_Print writes 0 here, not NULL, so through this overload Has_Print
            ' is never set to NULL.
            If _Has_Print.IsDbNull = True Then
                strFields &= _Has_Print.Name + "=0 ,"
            Else
                If _Has_Print.isBonded = True Then
                    strFields = strFields + _Has_Print.Name + "=" + CStr(IIf(_Has_Print.Value = True, 1, 0)) + ","
                End If
            End If
            ' Removes the trailing comma. Code=12,Field_Eng_Name='x', becomes
            ' Code=12,Field_Eng_Name='x' before the WHERE clause is appended; a trailing null
            ' marker keeps only its space.
            If strFields.EndsWith(",") = True Then
                strFields = Mid(strFields, 1, Len(strFields) - 1)
            End If
            ' The WHERE clause uses the literal column ID and pId converted with CStr. ID itself
            ' is never in the SET list here, so this overload does not change a row's key.
            E_Data.ExecuteNonquery(Nothing, "" + strFields + " WHERE ID =" + CStr(pId) + "")
        End Sub
        ''' <summary>
        ''' Uses the same argument filtering as the long Insert overload, then delegates to
        ''' Edit(pId) and returns pId. A zero, False or empty argument is skipped rather than
        ''' assigned, so such a value reaches the UPDATE only if the reset wrapper itself is bound
        ''' or null-flagged.
        ''' </summary>
        Public Function Edit( _
            ByVal pId As Long, _
            ByVal pCode As Long, _
            ByVal pFieldEngName As String, _
            ByVal pFieldFrsName As String, _
            ByVal pFieldType As Integer, _
            ByVal pDomId As Long, _
            ByVal pDomiId As Long, _
            ByVal pFromdate As String, _
            ByVal pTodate As String, _
            ByVal pNotShow As Boolean, _
            ByVal pCalculateSort As Integer, _
            ByVal pShowSort As Integer, _
            ByVal pEmployeeNezam As Integer, _
            ByVal pIsReadonly As Boolean, _
            ByVal pFieldSize As Integer, _
            ByVal pHasFormula As Boolean, _
            ByVal pIncludeTax As Integer, _
            ByVal pIncludeInsurance As Integer, _
            ByVal pDomajazi As Boolean, _
            ByVal pDosabeghe As Boolean, _
            ByVal pSystemtype As Long, _
            ByVal pCalculationType As Long, _
            ByVal pDosaver As Boolean, _
            ByVal pDokarfarma As Boolean, _
            ByVal pDoConstant As Boolean, _
            ByVal pFormulatext As String, _
            ByVal pAccCodeBed As String, _
            ByVal pAccCodeBes As String, _
            ByVal pAccTitleBed As String, _
            ByVal pAccTitleBes As String, _
            ByVal pAccDescBed As String, _
            ByVal pAccDescBes As String, _
            ByVal pHas_Print As Boolean _
        ) As Long
            ' Resetting first keeps properties set on Row before this call out of the update built
            ' from these arguments.
            Reset()
            If pCode <> Nothing Then
                Code = pCode
            End If
            If pFieldEngName <> "" Then
                FieldEngName = pFieldEngName
            End If
            If pFieldFrsName <> "" Then
                FieldFrsName = pFieldFrsName
            End If
            If pFieldType <> Nothing Then
                FieldType = pFieldType
            End If
            If pDomId <> Nothing Then
                DomId = pDomId
            End If
            If pDomiId <> Nothing Then
                DomiId = pDomiId
            End If
            If pFromdate <> "" Then
                Fromdate = pFromdate
            End If
            If pTodate <> "" Then
                Todate = pTodate
            End If
            ' As in Insert, only a True pNotShow is assigned. A False argument is not assigned, so
            ' it cannot turn the stored flag off through this overload.
            If pNotShow <> Nothing Then
                NotShow = pNotShow
            End If
            If pCalculateSort <> Nothing Then
                CalculateSort = pCalculateSort
            End If
            If pShowSort <> Nothing Then
                ShowSort = pShowSort
            End If
            If pEmployeeNezam <> Nothing Then
                EmployeeNezam = pEmployeeNezam
            End If
            If pIsReadonly <> Nothing Then
                IsReadonly = IIf(pIsReadonly = True, 1, 0)
            End If
            If pFieldSize <> Nothing Then
                FieldSize = pFieldSize
            End If
            If pHasFormula <> Nothing Then
                HasFormula = IIf(pHasFormula = True, 1, 0)
            End If
            If pIncludeTax <> Nothing Then
                IncludeTax = pIncludeTax
            End If
            If pIncludeInsurance <> Nothing Then
                IncludeInsurance = pIncludeInsurance
            End If
            If pDomajazi <> Nothing Then
                Domajazi = IIf(pDomajazi = True, 1, 0)
            End If
            If pDosabeghe <> Nothing Then
                Dosabeghe = IIf(pDosabeghe = True, 1, 0)
            End If
            If pSystemtype <> Nothing Then
                Systemtype = pSystemtype
            End If
            If pCalculationType <> Nothing Then
                CalculationType = pCalculationType
            End If
            If pDosaver <> Nothing Then
                Dosaver = IIf(pDosaver = True, 1, 0)
            End If
            If pDokarfarma <> Nothing Then
                Dokarfarma = IIf(pDokarfarma = True, 1, 0)
            End If
            If pDoConstant <> Nothing Then
                DoConstant = IIf(pDoConstant = True, 1, 0)
            End If
            If pFormulatext <> "" Then
                Formulatext = pFormulatext
            End If
            If pAccCodeBed <> "" Then
                AccCodeBed = pAccCodeBed
            End If
            If pAccCodeBes <> "" Then
                AccCodeBes = pAccCodeBes
            End If
            If pAccTitleBed <> "" Then
                AccTitleBed = pAccTitleBed
            End If
            If pAccTitleBes <> "" Then
                AccTitleBes = pAccTitleBes
            End If
            If pAccDescBed <> "" Then
                AccDescBed = pAccDescBed
            End If
            If pAccDescBes <> "" Then
                AccDescBes = pAccDescBes
            End If
            If pHas_Print <> Nothing Then
                Has_Print = pHas_Print
            End If
            ' pId is used only in the WHERE clause of Edit(pId); none of the arguments assigns the
            ' Id property.
            Edit(pId)
            ' Returns the caller's pId unchanged, not a value read back from the database.
            Return pId
        End Function
        ''' <summary>
        ''' Builds the same SET list as Edit(pId) but also includes ID, then applies it to every row
        ''' matching Condition. Condition is placed after WHERE verbatim, so it must be a complete
        ''' SQL predicate such as ID = 7 or DOM_ID = 3.
        ''' </summary>
        Public Sub Edit(ByVal Condition As String)
            Dim strFields As String = " UPDATE " + _TableName + " SET "
            ' A null flag on Id writes ID=NULL, and a bound Id writes ID=n. In either case the key
            ' of every matching row is changed, which Edit(pId) never does.
            If _Id.IsDbNull = True Then
                strFields &= _Id.Name + "=NULL ,"
            Else
                If _Id.isBonded = True Then
                    strFields = strFields + _Id.Name + "=" + CStr(_Id.Value) + ","
                End If
            End If
            If _Code.IsDbNull = True Then
                strFields &= _Code.Name + "=NULL ,"
            Else
                If _Code.isBonded = True Then
                    strFields = strFields + _Code.Name + "=" + CStr(_Code.Value) + ","
                End If
            End If
            ' From here on, each column follows the same rules as in Edit(pId): the null flag
            ' first, then isBonded, otherwise omitted.
            If _FieldEngName.IsDbNull = True Then
                strFields &= _FieldEngName.Name + "=NULL ,"
            Else
                If _FieldEngName.isBonded = True Then
                    strFields = strFields + _FieldEngName.Name + "='" + Replace(_FieldEngName.Value, "'", "''") + "',"
                End If
            End If
            If _FieldFrsName.IsDbNull = True Then
                strFields &= _FieldFrsName.Name + "=NULL ,"
            Else
                If _FieldFrsName.isBonded = True Then
                    strFields = strFields + _FieldFrsName.Name + "='" + Replace(_FieldFrsName.Value, "'", "''") + "',"
                End If
            End If
            If _FieldType.IsDbNull = True Then
                strFields &= _FieldType.Name + "=NULL ,"
            Else
                If _FieldType.isBonded = True Then
                    strFields = strFields + _FieldType.Name + "=" + CStr(_FieldType.Value) + ","
                End If
            End If
            If _DomId.IsDbNull = True Then
                strFields &= _DomId.Name + "=NULL ,"
            Else
                If _DomId.isBonded = True Then
                    strFields = strFields + _DomId.Name + "=" + CStr(_DomId.Value) + ","
                End If
            End If
            If _DomiId.IsDbNull = True Then
                strFields &= _DomiId.Name + "=NULL ,"
            Else
                If _DomiId.isBonded = True Then
                    strFields = strFields + _DomiId.Name + "=" + CStr(_DomiId.Value) + ","
                End If
            End If
            If _Fromdate.IsDbNull = True Then
                strFields &= _Fromdate.Name + "=NULL ,"
            Else
                If _Fromdate.isBonded = True Then
                    strFields = strFields + _Fromdate.Name + "='" + Replace(_Fromdate.Value, "'", "''") + "',"
                End If
            End If
            If _Todate.IsDbNull = True Then
                strFields &= _Todate.Name + "=NULL ,"
            Else
                If _Todate.isBonded = True Then
                    strFields = strFields + _Todate.Name + "='" + Replace(_Todate.Value, "'", "''") + "',"
                End If
            End If
            ' A bound NotShow of True becomes Not_Show=1, in the same form as the key-based
            ' update.
            If _NotShow.IsDbNull = True Then
                strFields &= _NotShow.Name + "=NULL ,"
            Else
                If _NotShow.isBonded = True Then
                    strFields = strFields + _NotShow.Name + "=" + CStr(IIf(_NotShow.Value = True, 1, 0)) + ","
                End If
            End If
            If _CalculateSort.IsDbNull = True Then
                strFields &= _CalculateSort.Name + "=NULL ,"
            Else
                If _CalculateSort.isBonded = True Then
                    strFields = strFields + _CalculateSort.Name + "=" + CStr(_CalculateSort.Value) + ","
                End If
            End If
            If _ShowSort.IsDbNull = True Then
                strFields &= _ShowSort.Name + "=NULL ,"
            Else
                If _ShowSort.isBonded = True Then
                    strFields = strFields + _ShowSort.Name + "=" + CStr(_ShowSort.Value) + ","
                End If
            End If
            If _EmployeeNezam.IsDbNull = True Then
                strFields &= _EmployeeNezam.Name + "=NULL ,"
            Else
                If _EmployeeNezam.isBonded = True Then
                    strFields = strFields + _EmployeeNezam.Name + "=" + CStr(_EmployeeNezam.Value) + ","
                End If
            End If
            If _IsReadonly.IsDbNull = True Then
                strFields &= _IsReadonly.Name + "=NULL ,"
            Else
                If _IsReadonly.isBonded = True Then
                    strFields = strFields + _IsReadonly.Name + "=" + CStr(IIf(_IsReadonly.Value = True, 1, 0)) + ","
                End If
            End If
            If _FieldSize.IsDbNull = True Then
                strFields &= _FieldSize.Name + "=NULL ,"
            Else
                If _FieldSize.isBonded = True Then
                    strFields = strFields + _FieldSize.Name + "=" + CStr(_FieldSize.Value) + ","
                End If
            End If
            If _HasFormula.IsDbNull = True Then
                strFields &= _HasFormula.Name + "=NULL ,"
            Else
                If _HasFormula.isBonded = True Then
                    strFields = strFields + _HasFormula.Name + "=" + CStr(IIf(_HasFormula.Value = True, 1, 0)) + ","
                End If
            End If
            If _IncludeTax.IsDbNull = True Then
                strFields &= _IncludeTax.Name + "=NULL ,"
            Else
                If _IncludeTax.isBonded = True Then
                    strFields = strFields + _IncludeTax.Name + "=" + CStr(_IncludeTax.Value) + ","
                End If
            End If
            If _IncludeInsurance.IsDbNull = True Then
                strFields &= _IncludeInsurance.Name + "=NULL ,"
            Else
                If _IncludeInsurance.isBonded = True Then
                    strFields = strFields + _IncludeInsurance.Name + "=" + CStr(_IncludeInsurance.Value) + ","
                End If
            End If
            If _Domajazi.IsDbNull = True Then
                strFields &= _Domajazi.Name + "=NULL ,"
            Else
                If _Domajazi.isBonded = True Then
                    strFields = strFields + _Domajazi.Name + "=" + CStr(IIf(_Domajazi.Value = True, 1, 0)) + ","
                End If
            End If
            If _Dosabeghe.IsDbNull = True Then
                strFields &= _Dosabeghe.Name + "=NULL ,"
            Else
                If _Dosabeghe.isBonded = True Then
                    strFields = strFields + _Dosabeghe.Name + "=" + CStr(IIf(_Dosabeghe.Value = True, 1, 0)) + ","
                End If
            End If
            If _Systemtype.IsDbNull = True Then
                strFields &= _Systemtype.Name + "=NULL ,"
            Else
                If _Systemtype.isBonded = True Then
                    strFields = strFields + _Systemtype.Name + "=" + CStr(_Systemtype.Value) + ","
                End If
            End If
            If _CalculationType.IsDbNull = True Then
                strFields &= _CalculationType.Name + "=NULL ,"
            Else
                If _CalculationType.isBonded = True Then
                    strFields = strFields + _CalculationType.Name + "=" + CStr(_CalculationType.Value) + ","
                End If
            End If
            If _Dosaver.IsDbNull = True Then
                strFields &= _Dosaver.Name + "=NULL ,"
            Else
                If _Dosaver.isBonded = True Then
                    strFields = strFields + _Dosaver.Name + "=" + CStr(IIf(_Dosaver.Value = True, 1, 0)) + ","
                End If
            End If
            If _Dokarfarma.IsDbNull = True Then
                strFields &= _Dokarfarma.Name + "=NULL ,"
            Else
                If _Dokarfarma.isBonded = True Then
                    strFields = strFields + _Dokarfarma.Name + "=" + CStr(IIf(_Dokarfarma.Value = True, 1, 0)) + ","
                End If
            End If
            If _DoConstant.IsDbNull = True Then
                strFields &= _DoConstant.Name + "=NULL ,"
            Else
                If _DoConstant.isBonded = True Then
                    strFields = strFields + _DoConstant.Name + "=" + CStr(IIf(_DoConstant.Value = True, 1, 0)) + ","
                End If
            End If
            ' The formula text is quoted and its apostrophes doubled, exactly as in the other
            ' builders.
            If _Formulatext.IsDbNull = True Then
                strFields &= _Formulatext.Name + "=NULL ,"
            Else
                If _Formulatext.isBonded = True Then
                    strFields = strFields + _Formulatext.Name + "='" + Replace(_Formulatext.Value, "'", "''") + "',"
                End If
            End If
            If _AccCodeBed.IsDbNull = True Then
                strFields &= _AccCodeBed.Name + "=NULL ,"
            Else
                If _AccCodeBed.isBonded = True Then
                    strFields = strFields + _AccCodeBed.Name + "='" + Replace(_AccCodeBed.Value, "'", "''") + "',"
                End If
            End If
            If _AccCodeBes.IsDbNull = True Then
                strFields &= _AccCodeBes.Name + "=NULL ,"
            Else
                If _AccCodeBes.isBonded = True Then
                    strFields = strFields + _AccCodeBes.Name + "='" + Replace(_AccCodeBes.Value, "'", "''") + "',"
                End If
            End If
            If _AccDescBed.IsDbNull = True Then
                strFields &= _AccDescBed.Name + "=NULL ,"
            Else
                If _AccDescBed.isBonded = True Then
                    strFields = strFields + _AccDescBed.Name + "='" + Replace(_AccDescBed.Value, "'", "''") + "',"
                End If
            End If
            If _AccDescBes.IsDbNull = True Then
                strFields &= _AccDescBes.Name + "=NULL ,"
            Else
                If _AccDescBes.isBonded = True Then
                    strFields = strFields + _AccDescBes.Name + "='" + Replace(_AccDescBes.Value, "'", "''") + "',"
                End If
            End If
            If _AccTitleBed.IsDbNull = True Then
                strFields &= _AccTitleBed.Name + "=NULL ,"
            Else
                If _AccTitleBed.isBonded = True Then
                    strFields = strFields + _AccTitleBed.Name + "='" + Replace(_AccTitleBed.Value, "'", "''") + "',"
                End If
            End If
            If _AccTitleBes.IsDbNull = True Then
                strFields &= _AccTitleBes.Name + "=NULL ,"
            Else
                If _AccTitleBes.isBonded = True Then
                    strFields = strFields + _AccTitleBes.Name + "='" + Replace(_AccTitleBes.Value, "'", "''") + "',"
                End If
            End If
            ' Here Has_Print's null flag writes NULL, unlike Edit(pId), which writes 0 for the
            ' same flag.
            If _Has_Print.IsDbNull = True Then
                strFields &= _Has_Print.Name + "=NULL ,"
            Else
                If _Has_Print.isBonded = True Then
                    strFields = strFields + _Has_Print.Name + "=" + CStr(IIf(_Has_Print.Value = True, 1, 0)) + ","
                End If
            End If
            ' The trailing comma is trimmed, then WHERE and the caller's Condition are appended.
            If strFields.EndsWith(",") = True Then
                strFields = Mid(strFields, 1, Len(strFields) - 1)
            End If
            ' Every row matching Condition receives the same SET list. A Condition that matches
            ' many rows updates all of them at once.
            E_Data.ExecuteNonquery(Nothing, "" + strFields + " WHERE " + Condition + "")
        End Sub
        ''' <summary>
        ''' Deletes every row matching Condition, which is placed after WHERE verbatim. T-SQL
        ''' accepts DELETE without FROM, so the statement reads DELETE All_Fields_Info WHERE
        ''' followed by the condition.
        ''' </summary>
        Public Sub Delete(ByVal Condition As String)
            E_Data.ExecuteNonquery(Nothing, " DELETE " + _TableName + " WHERE " + Condition + "")
        End Sub
        ''' <summary>
        ''' Each GetXxx reads one column for the given ID through ExecuteScalar, using the wrapper's
        ''' Name as the column. The function returns String, so numeric and Boolean columns come
        ''' back as text and callers must convert them. GetId selects the ID column itself, so it
        ''' returns the key it was given when that row exists.
        ''' </summary>
        Public Function GetId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Id.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetCode(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Code.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetFieldEngName(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _FieldEngName.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetFieldFrsName(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _FieldFrsName.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetFieldType(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _FieldType.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetDomId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _DomId.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetDomiId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _DomiId.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetFromdate(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Fromdate.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetTodate(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Todate.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        ''' <summary>
        ''' NotShow is a Boolean column, but this reader returns the scalar converted to String. The
        ''' caller sees the text form of whatever value the database returns.
        ''' </summary>
        Public Function GetNotShow(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _NotShow.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetCalculateSort(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _CalculateSort.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetShowSort(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _ShowSort.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetEmployeeNezam(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _EmployeeNezam.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetIsReadonly(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _IsReadonly.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetFieldSize(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _FieldSize.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetHasFormula(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _HasFormula.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        ''' <summary>
        ''' IncludeTax comes back as text, so a stored 2 arrives as "2" and must be converted to
        ''' Integer by the caller.
        ''' </summary>
        Public Function GetIncludeTax(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _IncludeTax.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetIncludeInsurance(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _IncludeInsurance.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetDomajazi(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Domajazi.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetDosabeghe(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Dosabeghe.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetSystemtype(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Systemtype.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetCalculationType(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _CalculationType.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetDosaver(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Dosaver.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetDokarfarma(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Dokarfarma.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetDoConstant(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _DoConstant.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        Public Function GetFormulatext(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Formulatext.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        ''' <summary>
        ''' Has_Print is read by key like the others. It is the last single-column reader; the
        ''' account columns have none.
        ''' </summary>
        Public Function GetHas_Print(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " + _Has_Print.Name + " FROM " + _TableName + " WHERE ID =" + CStr(Id))
        End Function
        ''' <summary>
        ''' Runs SELECT * for the key and returns the first DataRow, or Nothing when no row has that
        ''' ID. Callers must test for Nothing before indexing columns.
        ''' </summary>
        Public Function GetInfo(ByVal Id As Long) As DataRow
            Dim dt As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " + _TableName + " WHERE ID = " + CStr(Id))
            If dt.Rows.Count > 0 Then
                Return dt.Rows(0)
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Returns only the first of possibly many matching rows, or Nothing when none match.
        ''' Without an ORDER BY inside Condition, SQL does not guarantee which matching row comes
        ''' first.
        ''' </summary>
        Public Function GetInfo(ByVal Condition As String) As DataRow
            Dim dt As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " + _TableName + " WHERE  " + Condition)
            If dt.Rows.Count > 0 Then
                Return dt.Rows(0)
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Columns is placed after SELECT and must be a valid column list such as * or ID,Code.
        ''' Condition and Order are trimmed, and each clause is added only when non-blank, so
        ''' Select("", "ID,Code", "Show_Sort") yields SELECT ID,Code FROM All_Fields_Info ORDER BY
        ''' Show_Sort. Condition has no default and is trimmed, so it must be a string, not Nothing;
        ''' pass "" for no filter.
        ''' </summary>
        Public Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            Return E_Data.ExecuteDataTable("SELECT " + Columns + " FROM " + _TableName & _
            IIf(Condition.Trim() <> "", " WHERE  " + Condition, "") & _
            IIf(Order.Trim() <> "", " ORDER BY  " + Order, ""))
        End Function
        ''' <summary>
        ''' Returns the largest ID, or 1 when the table is empty, because ISNULL replaces the NULL
        ''' that MAX yields on no rows. The scalar is converted implicitly to Long, and Insert adds
        ''' 1 to it to form the new key.
        ''' </summary>
        Public Function MAXID() As Long
            Return E_Data.ExecuteScalar(Nothing, " Select ISNULL(MAX(ID),1)  FROM " + _TableName)
        End Function
    End Class

End Class
