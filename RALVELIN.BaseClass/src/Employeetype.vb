''' <summary>
''' Maps rows of the EmployeeType table through one nested row object. Its typed column fields are
''' set through properties and then turned into SQL text that E_Data executes. Insert supplies the
''' ID itself, taken as one more than the current largest ID, and returns that number. Edit writes
''' bonded or null-flagged columns to the rows that match caller text. GetInfo, Select and MAXID
''' read the table.
''' </summary>
Public Class Employeetype
    ''' <summary>
    ''' One shared row object; field values persist across calls until Reset is called.
    ''' </summary>
    Public Row As New clsRow()
    Public Class clsRow
        ''' <summary>
        ''' Inserted into every statement built below, so it must match the table name.
        ''' </summary>
        Friend _TableName As String = "EmployeeType"
        Friend _Id As DataType.Type.stcInteger
        Friend _BinfoId As DataType.Type.stcLong
        Friend _Typeworkday As DataType.Type.stcLong
        Friend _NumWorkday As DataType.Type.stcInteger
        Friend _Insurancestatus As DataType.Type.stcInteger
        Friend _Taxstatus As DataType.Type.stcInteger
        Friend _Code As DataType.Type.stcLong

        ''' <summary>
        ''' These Names are the literal column identifiers used in generated SQL and must match the
        ''' table's columns.
        ''' </summary>
        Public Sub New()
            _Id.Name = "ID"
            _BinfoId.Name = "BInfo_ID"
            _Typeworkday.Name = "TypeWorkDay"
            _NumWorkday.Name = "Num_WorkDay"
            _Insurancestatus.Name = "InsuranceStatus"
            _Taxstatus.Name = "TaxStatus"
            _Code.Name = "Code"
            Reset()
        End Sub
        Public Sub Reset()
            _Id.Reset()
            _BinfoId.Reset()
            _Typeworkday.Reset()
            _NumWorkday.Reset()
            _Insurancestatus.Reset()
            _Taxstatus.Reset()
            _Code.Reset()
        End Sub
        ''' <summary>
        ''' Typed Integer, while MAXID and Insert work in Int64, so an ID read back through this
        ''' property must fit in 32 bits.
        ''' </summary>
        Public Property Id() As Integer
            Get
                Return _Id.Value
            End Get
            Set(ByVal value As Integer)
                _Id.Value = value
            End Set
        End Property
        Public Property BinfoId() As Int64
            Get
                Return _BinfoId.Value
            End Get
            Set(ByVal value As Int64)
                _BinfoId.Value = value
            End Set
        End Property
        Public Property Typeworkday() As Int64
            Get
                Return _Typeworkday.Value
            End Get
            Set(ByVal value As Int64)
                _Typeworkday.Value = value
            End Set
        End Property
        Public Property NumWorkday() As Integer
            Get
                Return _NumWorkday.Value
            End Get
            Set(ByVal value As Integer)
                _NumWorkday.Value = value
            End Set
        End Property
        Public Property Insurancestatus() As Integer
            Get
                Return _Insurancestatus.Value
            End Get
            Set(ByVal value As Integer)
                _Insurancestatus.Value = value
            End Set
        End Property
        Public Property Taxstatus() As Integer
            Get
                Return _Taxstatus.Value
            End Get
            Set(ByVal value As Integer)
                _Taxstatus.Value = value
            End Set
        End Property
        Public Property Code() As Int64
            Get
                Return _Code.Value
            End Get
            Set(ByVal value As Int64)
                _Code.Value = value
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the INSERT with an explicit ID column first, followed by each bonded field as a
        ''' name and value pair. _Id is never read here: the ID always comes from MAXID.
        ''' </summary>
        Public Function Insert() As Int64
            Dim Str1 As String = ""
            Dim Str2 As String = ""
            ' MAXID returns 0 for an empty table, so the first row gets ID 1; if the current
            ' largest ID is 41, Tmp is 42.
            Dim Tmp As Int64 = MAXID() + 1
            Str1 = "INSERT INTO " & _TableName & "(ID,"
            ' Because ID is always listed, both lists end in a comma at least once, so the
            ' trimming below always runs.
            Str2 = ") VALUES(" & Tmp & ","

            If (_BinfoId.isBonded) Then
                Str1 += _BinfoId.Name & ","
                Str2 += _BinfoId.Value & ","
            End If

            If (_Code.isBonded) Then
                Str1 += _Code.Name & ","
                Str2 += _Code.Value & ","
            End If

            If (_Typeworkday.isBonded) Then
                Str1 += _Typeworkday.Name & ","
                Str2 += _Typeworkday.Value & ","
            End If

            If (_NumWorkday.isBonded) Then
                Str1 += _NumWorkday.Name & ","
                Str2 += _NumWorkday.Value & ","
            End If

            If (_Insurancestatus.isBonded) Then
                Str1 += _Insurancestatus.Name & ","
                Str2 += _Insurancestatus.Value & ","
            End If

            If (_Taxstatus.isBonded) Then
                Str1 += _Taxstatus.Name & ","
                Str2 += _Taxstatus.Value & ","
            End If
          

            If (Str1.EndsWith(",")) Then
                Str1 = Mid(Str1, 1, Len(Str1) - 1)
            End If
            If (Str2.EndsWith(",")) Then
                Str2 = Mid(Str2, 1, Len(Str2) - 1)
            End If
            ' The scalar result is discarded. The method reports Tmp, the ID it wrote, and the
            ' text after ) is a SQL block comment.
            E_Data.ExecuteScalar(Nothing, Str1 & Str2 & ")/* ;SELECT SCOPE_IDENTITY()*/")
            Return Tmp
        End Function

        ''' <summary>
        ''' For each column, IsDbNull is checked before isBonded and emits =NULL. ID is included in
        ''' the SET list, so it can be overwritten on every row Condition matches.
        ''' </summary>
        Public Sub Edit(Condition As String)

            Dim Str1 As String = " UPDATE " & _TableName & " SET "

            If (_Id.IsDbNull = True) Then
                Str1 &= _Id.Name & "=NULL,"
            Else
                If (_Id.isBonded) Then
                    Str1 += _Id.Name & "=" & _Id.Value & ","
                End If
            End If

            If (_BinfoId.IsDbNull = True) Then
                Str1 &= _BinfoId.Name & "=NULL,"
            Else
                If (_BinfoId.isBonded) Then
                    Str1 += _BinfoId.Name & "=" & _BinfoId.Value & ","
                End If
            End If

            If (_Code.IsDbNull = True) Then
                Str1 &= _Code.Name & "=NULL,"
            Else
                If (_Code.isBonded) Then
                    Str1 += _Code.Name & "=" & _Code.Value & ","
                End If
            End If

            If (_Typeworkday.IsDbNull = True) Then
                Str1 &= _Typeworkday.Name & "=NULL,"
            Else
                If (_Typeworkday.isBonded) Then
                    Str1 += _Typeworkday.Name & "=" & _Typeworkday.Value & ","
                End If
            End If

            If (_NumWorkday.IsDbNull = True) Then
                Str1 &= _NumWorkday.Name & "=NULL,"
            Else
                If (_NumWorkday.isBonded) Then
                    Str1 += _NumWorkday.Name & "=" & _NumWorkday.Value & ","
                End If
            End If

            If (_Insurancestatus.IsDbNull = True) Then
                Str1 &= _Insurancestatus.Name & "=NULL,"
            Else
                If (_Insurancestatus.isBonded) Then
                    Str1 += _Insurancestatus.Name & "=" & _Insurancestatus.Value & ","
                End If
            End If

            If (_Taxstatus.IsDbNull = True) Then
                Str1 &= _Taxstatus.Name & "=NULL,"
            Else
                If (_Taxstatus.isBonded) Then
                    Str1 += _Taxstatus.Name & "=" & _Taxstatus.Value & ","
                End If
            End If

            If (Str1.EndsWith(",")) Then
                Str1 = Mid(Str1, 1, Len(Str1) - 1)
            End If

            ' Condition is appended verbatim after WHERE.
            E_Data.ExecuteNonquery(Nothing, Str1 & " WHERE " & Condition & "")
        End Sub
        ''' <summary>
        ''' Returns the first matching row or Nothing when none exists.
        ''' </summary>
        Public Function GetInfo(Id As Int64) As DataRow
            Dim DT As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
            If (DT.Rows.Count > 0) Then Return DT.Rows(0)
            Return Nothing
        End Function
        ''' <summary>
        ''' Only the first row is returned when the condition matches several.
        ''' </summary>
        Public Function GetInfo(Condition As String) As DataRow
            Dim DT As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)
            If (DT.Rows.Count > 0) Then Return DT.Rows(0)
            Return Nothing
        End Function
        ''' <summary>
        ''' Blank Condition or Order drops its clause; a Nothing argument throws on Trim.
        ''' </summary>
        Public Function [Select](Condition As String, Columns As String, Optional Order As String = "") As DataTable
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim() <> "", " WHERE  " & Condition, "") & IIf(Order.Trim() <> "", " ORDER BY  " & Order, ""))
        End Function
        ''' <summary>
        ''' ISNULL maps the NULL that MAX returns on an empty table to 0, so Insert can always add
        ''' 1.
        ''' </summary>
        Public Function MAXID() As Int64
            Return E_Data.ExecuteScalar(Nothing, " Select ISNULL(MAX(ID),0) FROM " & _TableName)
        End Function
    End Class

End Class
