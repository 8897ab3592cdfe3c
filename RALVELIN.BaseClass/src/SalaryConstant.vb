''' <summary>
''' Maps the Salary_Constant table onto an object whose nested row type builds SQL text for it and
''' runs it. Callers set typed properties on Row, or pass values to the parameter overloads. Insert
''' and the Edit overloads then walk every column wrapper, emitting only the ones flagged isBonded;
''' Edit also writes NULL for any flagged IsDbNull. Statements are plain strings, with text values
''' quoted and their single quotes doubled, handed to E_Data for execution. One clsRow instance
''' keeps column state between calls, so the parameter overloads call Reset before assigning; reads
''' go either by ID or by a WHERE condition the caller writes.
''' </summary>
Public Class SalaryConstant
    ''' <summary>
    ''' The single row buffer for this object. Its field values and flags stay from one Insert or
    ''' Edit to the next until Reset is called, so a later statement can pick up columns set for an
    ''' earlier one.
    ''' </summary>
    Public Row As New clsRow

    ''' <summary>
    ''' Holds one wrapper per table column and builds INSERT, UPDATE, DELETE and SELECT text from
    ''' them. Column names come from each wrapper's Name, never from the property names.
    ''' </summary>
    Public Class clsRow
        ''' <summary>
        ''' Table name placed into every statement below. Changing it retargets all of them at once.
        ''' </summary>
        Friend _TableName As String = "Salary_Constant"
        ''' <summary>
        ''' Each column wrapper carries a SQL column Name, a Value, and the isBonded and IsDbNull
        ''' flags that the statement builders test. Insert never emits _Id, and Edit(pId) never
        ''' emits it either; only Edit(Condition) can write the ID column.
        ''' </summary>
        Friend _Id As RALVELIN.DataType.Type.stcLong
        Friend _PeoId As RALVELIN.DataType.Type.stcLong
        Friend _AI_ID As RALVELIN.DataType.Type.stcLong
        Friend _Emp As RALVELIN.DataType.Type.stcLong
        Friend _ShId As RALVELIN.DataType.Type.stcLong
        ''' <summary>
        ''' Both date columns are held and sent as quoted text, so the database receives whatever
        ''' format the caller supplies, unchanged.
        ''' </summary>
        Friend _Fromdate As RALVELIN.DataType.Type.stcString
        Friend _Todate As RALVELIN.DataType.Type.stcString
        Friend _Totalprice As RALVELIN.DataType.Type.stcLong
        ''' <summary>
        ''' The only floating-point column. It is the one value the builders format with the
        ''' invariant culture.
        ''' </summary>
        Friend _Returnprice As RALVELIN.DataType.Type.stcDouble
        Friend _Remainder As RALVELIN.DataType.Type.stcLong
        Friend _Paymentprice As RALVELIN.DataType.Type.stcLong
        ''' <summary>
        ''' Sent to SQL as the integer 1 or 0, never as True or False.
        ''' </summary>
        Friend _Status As RALVELIN.DataType.Type.stcBoolean
        Friend _DescInBijack As RALVELIN.DataType.Type.stcString
        Friend _Descriptions As RALVELIN.DataType.Type.stcString
        ''' <summary>
        ''' Gives every wrapper the exact column name the builders emit, then resets all fourteen so
        ''' a new row starts from the wrapper defaults.
        ''' </summary>
        Public Sub New()
            _Id.Name = "ID"
            _PeoId.Name = "PEO_ID"
            _AI_ID.Name = "AI_ID"
            _Emp.Name = "EMP"
            _ShId.Name = "SH_ID"
            _Fromdate.Name = "FromDate"
            _Todate.Name = "ToDate"
            _Totalprice.Name = "TotalPrice"
            _Returnprice.Name = "ReturnPrice"
            _Remainder.Name = "Remainder"
            _Paymentprice.Name = "PaymentPrice"
            _Status.Name = "Status"
            _DescInBijack.Name = "DescInBijack"
            _Descriptions.Name = "Descriptions"
            Reset()
        End Sub
        ''' <summary>
        ''' The parameter overloads of Insert and Edit call this first. Values and flags left on the
        ''' shared Row by an earlier call are cleared before only the passed arguments are assigned.
        ''' </summary>
        Public Sub Reset()
            _Id.Reset()
            _PeoId.Reset()
            _AI_ID.Reset()
            _Emp.Reset()
            _ShId.Reset()
            _Fromdate.Reset()
            _Todate.Reset()
            _Totalprice.Reset()
            _Returnprice.Reset()
            _Remainder.Reset()
            _Paymentprice.Reset()
            _Status.Reset()
            _DescInBijack.Reset()
            _Descriptions.Reset()
        End Sub

        ''' <summary>
        ''' These properties read and write the wrapper's Value only. Insert and Edit test the
        ''' wrapper's isBonded and IsDbNull flags, not the properties, when choosing which columns
        ''' go into the SQL.
        ''' </summary>
        Public Property Id() As Long
            Get
                Return _Id.Value
            End Get
            Set(value As Long)
                _Id.Value = value
            End Set
        End Property
        Public Property PeoId() As Long
            Get
                Return _PeoId.Value
            End Get
            Set(value As Long)
                _PeoId.Value = value
            End Set
        End Property
        Public Property AI_ID() As Long
            Get
                Return _AI_ID.Value
            End Get
            Set(value As Long)
                _AI_ID.Value = value
            End Set
        End Property
        Public Property Emp() As Long
            Get
                Return _Emp.Value
            End Get
            Set(value As Long)
                _Emp.Value = value
            End Set
        End Property
        Public Property ShId() As Long
            Get
                Return _ShId.Value
            End Get
            Set(value As Long)
                _ShId.Value = value
            End Set
        End Property
        Public Property Fromdate() As String
            Get
                Return _Fromdate.Value
            End Get
            Set(value As String)
                _Fromdate.Value = value
            End Set
        End Property
        Public Property Todate() As String
            Get
                Return _Todate.Value
            End Get
            Set(value As String)
                _Todate.Value = value
            End Set
        End Property
        Public Property DescInBijack() As String
            Get
                Return _DescInBijack.Value
            End Get
            Set(value As String)
                _DescInBijack.Value = value
            End Set
        End Property
        Public Property Descriptions() As String
            Get
                Return _Descriptions.Value
            End Get
            Set(value As String)
                _Descriptions.Value = value
            End Set
        End Property
        Public Property Totalprice() As Long
            Get
                Return _Totalprice.Value
            End Get
            Set(value As Long)
                _Totalprice.Value = value
            End Set
        End Property
        Public Property Returnprice() As Double
            Get
                Return _Returnprice.Value
            End Get
            Set(value As Double)
                _Returnprice.Value = value
            End Set
        End Property
        Public Property Remainder() As Long
            Get
                Return _Remainder.Value
            End Get
            Set(value As Long)
                _Remainder.Value = value
            End Set
        End Property
        Public Property Paymentprice() As Long
            Get
                Return _Paymentprice.Value
            End Get
            Set(value As Long)
                _Paymentprice.Value = value
            End Set
        End Property
        Public Property Status() As Boolean
            Get
                Return _Status.Value
            End Get
            Set(value As Boolean)
                _Status.Value = value
            End Set
        End Property

        ''' <summary>
        ''' The IsDbNull properties matter only to the Edit overloads, which emit "column=NULL" when
        ''' the flag is set. Insert never reads IsDbNull, so setting it before Insert has no effect
        ''' on the INSERT text.
        ''' </summary>
        Public Property IsDbNullId() As Boolean
            Get
                Return _Id.IsDbNull
            End Get
            Set(value As Boolean)
                _Id.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullPeoId() As Boolean
            Get
                Return _PeoId.IsDbNull
            End Get
            Set(value As Boolean)
                _PeoId.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullAI_ID() As Boolean
            Get
                Return _AI_ID.IsDbNull
            End Get
            Set(value As Boolean)
                _AI_ID.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullEmp() As Boolean
            Get
                Return _Emp.IsDbNull
            End Get
            Set(value As Boolean)
                _Emp.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullShId() As Boolean
            Get
                Return _ShId.IsDbNull
            End Get
            Set(value As Boolean)
                _ShId.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullFromdate() As Boolean
            Get
                Return _Fromdate.IsDbNull
            End Get
            Set(value As Boolean)
                _Fromdate.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullTodate() As Boolean
            Get
                Return _Todate.IsDbNull
            End Get
            Set(value As Boolean)
                _Todate.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDescInBijack() As Boolean
            Get
                Return _DescInBijack.IsDbNull
            End Get
            Set(value As Boolean)
                _DescInBijack.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDescriptions() As Boolean
            Get
                Return _Descriptions.IsDbNull
            End Get
            Set(value As Boolean)
                _Descriptions.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullTotalprice() As Boolean
            Get
                Return _Totalprice.IsDbNull
            End Get
            Set(value As Boolean)
                _Totalprice.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullReturnprice() As Boolean
            Get
                Return _Returnprice.IsDbNull
            End Get
            Set(value As Boolean)
                _Returnprice.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullRemainder() As Boolean
            Get
                Return _Remainder.IsDbNull
            End Get
            Set(value As Boolean)
                _Remainder.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullPaymentprice() As Boolean
            Get
                Return _Paymentprice.IsDbNull
            End Get
            Set(value As Boolean)
                _Paymentprice.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullStatus() As Boolean
            Get
                Return _Status.IsDbNull
            End Get
            Set(value As Boolean)
                _Status.IsDbNull = value
            End Set
        End Property
        ''' <summary>
        ''' Builds the column list and the value list in step: each bonded column adds its name to
        ''' one string and its literal to the other, in the same order. It then runs both as one
        ''' batch and returns the value E_Data.ExecuteScalar gives back for the trailing SELECT
        ''' SCOPE_IDENTITY().
        ''' </summary>
        Public Function Insert() As Long
            Dim SqlInsertScript As String = ""
            Dim SqlValues As String = ""
            ' The value list opens with the closing parenthesis of the column list. For example,
            ' with only PEO_ID=12 and Status=True bonded, the result is "INSERT INTO
            ' Salary_Constant(PEO_ID,Status) VALUES(12,1) ;SELECT SCOPE_IDENTITY()".
            SqlInsertScript = "INSERT INTO " & _TableName & "("
            SqlValues = ") VALUES("
            If _PeoId.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _PeoId.Name & ","
                ' Numeric columns are concatenated bare, with no quotes.
                SqlValues = SqlValues & _PeoId.Value & ","
            End If
            If _AI_ID.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _AI_ID.Name & ","
                SqlValues = SqlValues & _AI_ID.Value & ","
            End If
            If _Emp.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Emp.Name & ","
                SqlValues = SqlValues & _Emp.Value & ","
            End If
            If _ShId.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _ShId.Name & ","
                SqlValues = SqlValues & _ShId.Value & ","
            End If
            If _Fromdate.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Fromdate.Name & ","
                ' Text columns are wrapped in single quotes, and each embedded quote is doubled so
                ' it is read as a literal quote. For example, O'Brien becomes 'O''Brien'.
                SqlValues = SqlValues & "'" & Replace(_Fromdate.Value, "'", "''") & "',"
            End If
            If _Todate.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Todate.Name & ","
                SqlValues = SqlValues & "'" & Replace(_Todate.Value, "'", "''") & "',"
            End If
            If _DescInBijack.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _DescInBijack.Name & ","
                SqlValues = SqlValues & "'" & Replace(_DescInBijack.Value, "'", "''") & "',"
            End If
            If _Descriptions.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Descriptions.Name & ","
                SqlValues = SqlValues & "'" & Replace(_Descriptions.Value, "'", "''") & "',"
            End If
            If _Totalprice.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Totalprice.Name & ","
                SqlValues = SqlValues & _Totalprice.Value & ","
            End If
            If _Returnprice.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Returnprice.Name & ","
                ' The invariant culture always gives a dot decimal separator. Under a culture that
                ' uses a comma, 1234.5 would otherwise become 1234,5, which SQL would read as two
                ' separate values and misalign the lists.
                SqlValues = SqlValues & _Returnprice.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            End If
            If _Remainder.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Remainder.Name & ","
                SqlValues = SqlValues & _Remainder.Value & ","
            End If
            If _Paymentprice.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Paymentprice.Name & ","
                SqlValues = SqlValues & _Paymentprice.Value & ","
            End If
            If _Status.isBonded = True Then
                SqlInsertScript = SqlInsertScript & _Status.Name & ","
                ' IIf maps the Boolean to 1 or 0 for a bit-style column.
                SqlValues = SqlValues & IIf(_Status.Value = True, 1, 0) & ","
            End If
            ' Remove ',' from end of string
            If SqlInsertScript.EndsWith(",") = True Then SqlInsertScript = Mid(SqlInsertScript, 1, Len(SqlInsertScript) - 1)
            ' Every appended item ends with a comma, so one trailing comma is cut from each list
            ' before the closing parenthesis is added.
            If SqlValues.EndsWith(",") = True Then SqlValues = Mid(SqlValues, 1, Len(SqlValues) - 1)
            ' SCOPE_IDENTITY() runs in the same batch as the INSERT, so it returns the identity
            ' generated by this statement's scope.
            Return E_Data.ExecuteScalar(Nothing, SqlInsertScript + SqlValues + ") ;SELECT SCOPE_IDENTITY()")
        End Function
        ''' <summary>
        ''' Convenience form: it resets the row, assigns only the arguments that differ from their
        ''' type's default, and then delegates to the parameterless Insert.
        ''' </summary>
        Public Function Insert(ByVal pPeoId As Long, ByVal pAI_ID As Long, ByVal pEmp As Long, ByVal pShId As Long, ByVal pFromdate As String, ByVal pTodate As String, ByVal pDescInBijack As String, ByVal pDescriptions As String, ByVal pTotalprice As Long, ByVal pReturnprice As Double, ByVal pRemainder As Long, ByVal pPaymentprice As Long, ByVal pStatus As Boolean) As Long
            Reset()
            ' For numeric types, "<> Nothing" means "<> 0". A PeoId of 0 is therefore never
            ' assigned and stays as Reset left it.
            If pPeoId <> Nothing Then
                PeoId = pPeoId
            End If
            If pAI_ID <> Nothing Then
                AI_ID = pAI_ID
            End If
            If pEmp <> Nothing Then
                Emp = pEmp
            End If
            If pShId <> Nothing Then
                ShId = pShId
            End If
            ' For strings, VB treats Nothing and "" as equal in this comparison, so an empty
            ' string and a Nothing argument are both skipped.
            If pFromdate <> Nothing Then
                Fromdate = pFromdate
            End If
            If pTodate <> Nothing Then
                Todate = pTodate
            End If
            If pDescInBijack <> Nothing Then
                DescInBijack = pDescInBijack
            End If
            If pDescriptions <> Nothing Then
                Descriptions = pDescriptions
            End If
            If pTotalprice <> Nothing Then
                Totalprice = pTotalprice
            End If
            ' A ReturnPrice of exactly 0.0 equals Nothing and is skipped the same way.
            If pReturnprice <> Nothing Then
                Returnprice = pReturnprice
            End If
            If pRemainder <> Nothing Then
                Remainder = pRemainder
            End If
            If pPaymentprice <> Nothing Then
                Paymentprice = pPaymentprice
            End If
            ' Nothing is False for Boolean, so only a True status is ever assigned here; passing
            ' False leaves Status as Reset left it.
            If pStatus <> Nothing Then
                Status = pStatus
            End If
            Return Insert()
        End Function
        ''' <summary>
        ''' Builds "UPDATE Salary_Constant SET ..." from every column except ID and targets the
        ''' single row whose ID equals pId. For each column, IsDbNull is checked first, so a column
        ''' flagged as null is written as NULL even if it is also bonded.
        ''' </summary>
        Public Sub Edit(ByVal pId As Long)
            Dim sSqlUpdate As String = "UPDATE " & _TableName & " SET "
            If _PeoId.IsDbNull = True Then
                ' The NULL form ends in " ," with a space, but it still ends in a comma, so the
                ' trim at the end of the method removes it like the others.
                sSqlUpdate &= _PeoId.Name & "=NULL ,"
            Else
                If _PeoId.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _PeoId.Name & "=" & _PeoId.Value & ","
                End If
            End If
            If _AI_ID.IsDbNull = True Then
                sSqlUpdate &= _AI_ID.Name & "=NULL ,"
            Else
                If _AI_ID.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _AI_ID.Name & "=" & _AI_ID.Value & ","
                End If
            End If
            If _Emp.IsDbNull = True Then
                sSqlUpdate &= _Emp.Name & "=NULL ,"
            Else
                If _Emp.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Emp.Name & "=" & _Emp.Value & ","
                End If
            End If
            If _ShId.IsDbNull = True Then
                sSqlUpdate &= _ShId.Name & "=NULL ,"
            Else
                If _ShId.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _ShId.Name & "=" & _ShId.Value & ","
                End If
            End If
            If _Fromdate.IsDbNull = True Then
                sSqlUpdate &= _Fromdate.Name & "=NULL ,"
            Else
                If _Fromdate.isBonded = True Then
                    ' Same quoting and quote-doubling as in Insert, so text values round-trip
                    ' unchanged.
                    sSqlUpdate = sSqlUpdate & _Fromdate.Name & "='" & Replace(_Fromdate.Value, "'", "''") & "',"
                End If
            End If
            If _Todate.IsDbNull = True Then
                sSqlUpdate &= _Todate.Name & "=NULL ,"
            Else
                If _Todate.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Todate.Name & "='" & Replace(_Todate.Value, "'", "''") & "',"
                End If
            End If
            If _DescInBijack.IsDbNull = True Then
                sSqlUpdate &= _DescInBijack.Name & "=NULL ,"
            Else
                If _DescInBijack.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _DescInBijack.Name & "='" & Replace(_DescInBijack.Value, "'", "''") & "',"
                End If
            End If
            If _Descriptions.IsDbNull = True Then
                sSqlUpdate &= _Descriptions.Name & "=NULL ,"
            Else
                If _Descriptions.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Descriptions.Name & "='" & Replace(_Descriptions.Value, "'", "''") & "',"
                End If
            End If
            If _Totalprice.IsDbNull = True Then
                sSqlUpdate &= _Totalprice.Name & "=NULL ,"
            Else
                If _Totalprice.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Totalprice.Name & "=" & _Totalprice.Value & ","
                End If
            End If
            If _Returnprice.IsDbNull = True Then
                sSqlUpdate &= _Returnprice.Name & "=NULL ,"
            Else
                If _Returnprice.isBonded = True Then
                    ' Invariant formatting again keeps the decimal point a dot. For example, 2.5
                    ' is written as ReturnPrice=2.5.
                    sSqlUpdate = sSqlUpdate & _Returnprice.Name & "=" & _Returnprice.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                End If
            End If
            If _Remainder.IsDbNull = True Then
                sSqlUpdate &= _Remainder.Name & "=NULL ,"
            Else
                If _Remainder.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Remainder.Name & "=" & _Remainder.Value & ","
                End If
            End If
            If _Paymentprice.IsDbNull = True Then
                sSqlUpdate &= _Paymentprice.Name & "=NULL ,"
            Else
                If _Paymentprice.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Paymentprice.Name & "=" & _Paymentprice.Value & ","
                End If
            End If
            If _Status.IsDbNull = True Then
                sSqlUpdate &= _Status.Name & "=NULL ,"
            Else
                If _Status.isBonded = True Then
                    ' Status is written as 1 or 0 here, matching Insert.
                    sSqlUpdate = sSqlUpdate & _Status.Name & "=" & IIf(_Status.Value = True, 1, 0) & ","
                End If
            End If
            ' Drops the single trailing comma left by the last emitted column. For example, "SET
            ' PEO_ID=12,Status=1," becomes "SET PEO_ID=12,Status=1".
            If sSqlUpdate.EndsWith(",") = True Then sSqlUpdate = Mid(sSqlUpdate, 1, Len(sSqlUpdate) - 1)
            ' pId is a Long, so it is appended as a bare number after "WHERE ID =".
            E_Data.ExecuteNonquery(Nothing, sSqlUpdate & " WHERE ID =" & pId & "")
        End Sub
        ''' <summary>
        ''' Resets the row, assigns each argument that differs from its type's default, and then
        ''' runs Edit(pId). Because of that default check, a 0, an empty string or False cannot be
        ''' written through this overload; use the properties and IsDbNull flags with Edit(pId)
        ''' instead.
        ''' </summary>
        Public Function Edit(ByVal pId As Long, ByVal pPeoId As Long, ByVal pAI_ID As Long, ByVal pEmp As Long, ByVal pShId As Long, ByVal pFromdate As String, ByVal pTodate As String, ByVal pDescInBijack As String, ByVal pDescriptions As String, ByVal pTotalprice As Long, ByVal pReturnprice As Double, ByVal pRemainder As Long, ByVal pPaymentprice As Long, ByVal pStatus As Boolean) As Long
            ' Reset runs first so columns set by an earlier call on the shared Row are not carried
            ' into this UPDATE.
            Reset()
            If pPeoId <> Nothing Then
                PeoId = pPeoId
            End If
            If pAI_ID <> Nothing Then
                AI_ID = pAI_ID
            End If
            If pEmp <> Nothing Then
                Emp = pEmp
            End If
            If pShId <> Nothing Then
                ShId = pShId
            End If
            If pFromdate <> Nothing Then
                Fromdate = pFromdate
            End If
            If pTodate <> Nothing Then
                Todate = pTodate
            End If
            If pDescInBijack <> Nothing Then
                DescInBijack = pDescInBijack
            End If
            If pDescriptions <> Nothing Then
                Descriptions = pDescriptions
            End If
            If pTotalprice <> Nothing Then
                Totalprice = pTotalprice
            End If
            If pReturnprice <> Nothing Then
                Returnprice = pReturnprice
            End If
            If pRemainder <> Nothing Then
                Remainder = pRemainder
            End If
            If pPaymentprice <> Nothing Then
                Paymentprice = pPaymentprice
            End If
            If pStatus <> Nothing Then
                Status = pStatus
            End If
            ' Delegates to the Sub overload. pId selects the row; the values above choose what is
            ' written.
            Edit(pId)
        End Function
        ''' <summary>
        ''' Same column walk as Edit(pId), plus the ID column itself. The caller's Condition is
        ''' pasted verbatim after WHERE, so it must be valid SQL in which any text literals are
        ''' already quoted.
        ''' </summary>
        Public Sub Edit(ByVal Condition As String)
            Dim sSqlUpdate As String = " UPDATE " & _TableName & " SET "
            ' Only this overload can change the ID column, and only when _Id is bonded or flagged
            ' null.
            If _Id.IsDbNull = True Then
                sSqlUpdate &= _Id.Name & "=NULL ,"
            Else
                If _Id.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Id.Name & "=" & _Id.Value & ","
                End If
            End If
            If _PeoId.IsDbNull = True Then
                sSqlUpdate &= _PeoId.Name & "=NULL ,"
            Else
                If _PeoId.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _PeoId.Name & "=" & _PeoId.Value & ","
                End If
            End If
            If _AI_ID.IsDbNull = True Then
                sSqlUpdate &= _AI_ID.Name & "=NULL ,"
            Else
                If _AI_ID.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _AI_ID.Name & "=" & _AI_ID.Value & ","
                End If
            End If
            If _Emp.IsDbNull = True Then
                sSqlUpdate &= _Emp.Name & "=NULL ,"
            Else
                If _Emp.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Emp.Name & "=" & _Emp.Value & ","
                End If
            End If
            If _ShId.IsDbNull = True Then
                sSqlUpdate &= _ShId.Name & "=NULL ,"
            Else
                If _ShId.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _ShId.Name & "=" & _ShId.Value & ","
                End If
            End If
            If _Fromdate.IsDbNull = True Then
                sSqlUpdate &= _Fromdate.Name & "=NULL ,"
            Else
                If _Fromdate.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Fromdate.Name & "='" & Replace(_Fromdate.Value, "'", "''") & "',"
                End If
            End If
            If _Todate.IsDbNull = True Then
                sSqlUpdate &= _Todate.Name & "=NULL ,"
            Else
                If _Todate.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Todate.Name & "='" & Replace(_Todate.Value, "'", "''") & "',"
                End If
            End If
            If _DescInBijack.IsDbNull = True Then
                sSqlUpdate &= _DescInBijack.Name & "=NULL ,"
            Else
                If _DescInBijack.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _DescInBijack.Name & "='" & Replace(_DescInBijack.Value, "'", "''") & "',"
                End If
            End If
            If _Descriptions.IsDbNull = True Then
                sSqlUpdate &= _Descriptions.Name & "=NULL ,"
            Else
                If _Descriptions.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Descriptions.Name & "='" & Replace(_Descriptions.Value, "'", "''") & "',"
                End If
            End If
            If _Totalprice.IsDbNull = True Then
                sSqlUpdate &= _Totalprice.Name & "=NULL ,"
            Else
                If _Totalprice.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Totalprice.Name & "=" & _Totalprice.Value & ","
                End If
            End If
            If _Returnprice.IsDbNull = True Then
                sSqlUpdate &= _Returnprice.Name & "=NULL ,"
            Else
                If _Returnprice.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Returnprice.Name & "=" & _Returnprice.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                End If
            End If
            If _Remainder.IsDbNull = True Then
                sSqlUpdate &= _Remainder.Name & "=NULL ,"
            Else
                If _Remainder.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Remainder.Name & "=" & _Remainder.Value & ","
                End If
            End If
            If _Paymentprice.IsDbNull = True Then
                sSqlUpdate &= _Paymentprice.Name & "=NULL ,"
            Else
                If _Paymentprice.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Paymentprice.Name & "=" & _Paymentprice.Value & ","
                End If
            End If
            If _Status.IsDbNull = True Then
                sSqlUpdate &= _Status.Name & "=NULL ,"
            Else
                If _Status.isBonded = True Then
                    sSqlUpdate = sSqlUpdate & _Status.Name & "=" & IIf(_Status.Value = True, 1, 0) & ","
                End If
            End If
            If sSqlUpdate.EndsWith(",") = True Then sSqlUpdate = Mid(sSqlUpdate, 1, Len(sSqlUpdate) - 1)
            ' One UPDATE can touch any number of rows, depending on what Condition matches.
            E_Data.ExecuteNonquery(Nothing, sSqlUpdate & " WHERE " & Condition & "")
        End Sub
        ''' <summary>
        ''' Removes the row with the given ID. SQL Server accepts DELETE without FROM, giving
        ''' "DELETE Salary_Constant WHERE ID=5" for Id 5.
        ''' </summary>
        Public Sub Delete(ByVal Id As Long)
            E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE ID=" & Id & "")
        End Sub
        Public Sub Delete(ByVal Condition As String)
            ' Removes every row matching the caller's Condition, which is inserted as written.
            E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition & "")
        End Sub
        ''' <summary>
        ''' Each Get method below reads one column of the row with the given ID through
        ''' E_Data.ExecuteScalar and returns it as a String. The conversion from that result is left
        ''' to VB's implicit conversion.
        ''' </summary>
        Public Function GetId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetPeoId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _PeoId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetAI_ID(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _AI_ID.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetEmp(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Emp.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetShId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _ShId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetFromdate(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Fromdate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetTodate(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Todate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetDescInBijack(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _DescInBijack.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetDescriptions(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Descriptions.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetTotalprice(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Totalprice.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetReturnprice(ByVal Id As Long) As String
            ' ReturnPrice arrives as a string, so parsing it back into a number depends on the
            ' culture used by that conversion.
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Returnprice.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetRemainder(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Remainder.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetPaymentprice(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Paymentprice.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        ''' <summary>
        ''' Status is read as stored, as a bit or integer value, not mapped back to 1 or 0 text by
        ''' this code.
        ''' </summary>
        Public Function GetStatus(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Status.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        ''' <summary>
        ''' Returns the first row whose ID matches, or Nothing when no row is found. Callers must
        ''' check for Nothing before reading columns.
        ''' </summary>
        Public Function GetInfo(ByVal Id As Long) As DataRow
            Dim tbl As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
            ' Only the first row is used; because ID is matched by equality, more than one row can
            ' appear only if IDs repeat.
            If tbl.Rows.Count > 0 Then
                Return tbl.Rows(0)
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Same as the ID form, but the caller writes the WHERE clause. When several rows match,
        ''' only the first one in result order is returned.
        ''' </summary>
        Public Function GetInfo(ByVal Condition As String) As DataRow
            Dim tbl As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " + Condition)
            If tbl.Rows.Count > 0 Then
                Return tbl.Rows(0)
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Builds a full SELECT from caller-supplied column, condition and order text. Empty or
        ''' blank Condition and Order drop their clauses. Condition and Order must not be Nothing,
        ''' because Trim is called on both.
        ''' </summary>
        Public Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            ' For example, Select("Status=1", "ID,TotalPrice", "ID DESC") produces "SELECT
            ' ID,TotalPrice FROM Salary_Constant WHERE  Status=1 ORDER BY  ID DESC", and
            ' Select("", "*") produces "SELECT * FROM Salary_Constant".
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim() <> "", " WHERE  " + Condition, "") & IIf(Order.Trim() <> "", " ORDER BY  " + Order, ""))
        End Function

    End Class
End Class
