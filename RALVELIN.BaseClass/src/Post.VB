Imports System.Windows.Forms
Imports RALVELIN.Data
Imports RALVELIN.DataType

Public Class Post
    ''' <summary>
    ''' <para>Contains one data row for the table named 'POST' in the database.</para>
    ''' </summary>
    Public Row As New clsRow

    ''' <summary>
    ''' <para>Contains one data row for the table named 'POST' in the database.</para>
    ''' </summary>
    Public Class clsRow

        Friend _TableName As String = "POST"
        Friend _Id As Type.stcLong
        Friend _PeoId As Type.stcLong
        Friend _PstTitle As Type.stcLong
        Friend _Hozekhedmat As Type.stcLong
        Friend _Vahedkhedmat As Type.stcLong
        Friend _CostCenter As Type.stcString
        Friend _LocationIndex As Type.stcString
        Friend _Jobgroup As Type.stcLong
        Friend _Jobgrade As Type.stcInteger

        ''' <summary>
        ''' <para>Contains one data row for the table named 'POST' in the database.</para>
        ''' </summary>
        Public Sub New()

            _Id.Name = "ID"
            _PeoId.Name = "PEO_ID"
            _PstTitle.Name = "PST_TITLE"
            _Hozekhedmat.Name = "HozeKhedmat"
            _Vahedkhedmat.Name = "VahedKhedmat"
            _CostCenter.Name = "Cost_Center"
            _LocationIndex.Name = "Location_Index"
            _Jobgroup.Name = "JobGroup"
            _Jobgrade.Name = "JobGrade"

            Reset()

        End Sub

        Public Sub Reset()
            _Id.Reset()
            _PeoId.Reset()
            _PstTitle.Reset()
            _Hozekhedmat.Reset()
            _Vahedkhedmat.Reset()
            _CostCenter.Reset()
            _LocationIndex.Reset()
            _Jobgroup.Reset()
            _Jobgrade.Reset()
        End Sub

        ''' <summary>
        ''' <para>Gets or sets a value for field named 'ID' in the 'POST' table.</para>
        ''' </summary>
        Public Property Id As Long
            Get
                Return _Id.Value
            End Get
            Set
                _Id.Value = Value
            End Set
        End Property
        ''' <summary>
        ''' <para>Gets or sets a value for field named 'PEO_ID' in the 'POST' table.</para>
        ''' </summary>
        Public Property PeoId As Long
            Get
                Return _PeoId.Value
            End Get
            Set
                _PeoId.Value = Value
            End Set
        End Property
        ''' <summary>
        ''' <para>Gets or sets a value for field named 'PST_TITLE' in the 'POST' table.</para>
        ''' </summary>
        Public Property PstTitle As Long
            Get
                Return _PstTitle.Value
            End Get
            Set
                _PstTitle.Value = Value
            End Set
        End Property
        ''' <summary>
        ''' <para>Gets or sets a value for field named 'HozeKhedmat' in the 'POST' table.</para>
        ''' </summary>
        Public Property Hozekhedmat As Long
            Get
                Return _Hozekhedmat.Value
            End Get
            Set
                _Hozekhedmat.Value = Value
            End Set
        End Property
        ''' <summary>
        ''' <para>Gets or sets a value for field named 'VahedKhedmat' in the 'POST' table.</para>
        ''' </summary>
        Public Property Vahedkhedmat As Long
            Get
                Return _Vahedkhedmat.Value
            End Get
            Set
                _Vahedkhedmat.Value = Value
            End Set
        End Property
        ''' <summary>
        ''' <para>Gets or sets a value for field named 'Cost_Center' in the 'POST' table.</para>
        ''' </summary>
        Public Property CostCenter As String
            Get
                Return _CostCenter.Value
            End Get
            Set
                _CostCenter.Value = Value
            End Set
        End Property
        ''' <summary>
        ''' <para>Gets or sets a value for field named 'Location_Index' in the 'POST' table.</para>
        ''' </summary>
        Public Property LocationIndex As String
            Get
                Return _LocationIndex.Value
            End Get
            Set
                _LocationIndex.Value = Value
            End Set
        End Property
        ''' <summary>
        ''' <para>Gets or sets a value for field named 'JobGroup' in the 'POST' table.</para>
        ''' </summary>
        Public Property Jobgroup As Long
            Get
                Return _Jobgroup.Value
            End Get
            Set
                _Jobgroup.Value = Value
            End Set
        End Property
        ''' <summary>
        ''' <para>Gets or sets a value for field named 'JobGrade' in the 'POST' table.</para>
        ''' </summary>
        Public Property Jobgrade As Integer
            Get
                Return _Jobgrade.Value
            End Get
            Set
                _Jobgrade.Value = Value
            End Set
        End Property

        ''' <summary>
        ''' <para>When retrieving, if the field named 'ID' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullId As Boolean
            Get
                Return _Id.IsDbNull
            End Get
            Set
                _Id.Value = value
            End Set
        End Property
        ''' <summary>
        ''' <para>When retrieving, if the field named 'PEO_ID' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullPeoId As Boolean
            Get
                Return _PeoId.IsDbNull
            End Get
            Set
                _PeoId.Value = value
            End Set
        End Property
        ''' <summary>
        ''' <para>When retrieving, if the field named 'PST_TITLE' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullPstTitle As Boolean
            Get
                Return _PstTitle.IsDbNull
            End Get
            Set
                _PstTitle.Value = value
            End Set
        End Property
        ''' <summary>
        ''' <para>When retrieving, if the field named 'HozeKhedmat' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullHozekhedmat As Boolean
            Get
                Return _Hozekhedmat.IsDbNull
            End Get
            Set
                _Hozekhedmat.Value = value
            End Set
        End Property
        ''' <summary>
        ''' <para>When retrieving, if the field named 'VahedKhedmat' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullVahedkhedmat As Boolean
            Get
                Return _Vahedkhedmat.IsDbNull
            End Get
            Set
                _Vahedkhedmat.Value = value
            End Set
        End Property
        ''' <summary>
        ''' <para>When retrieving, if the field named 'Cost_Center' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullCostCenter As Boolean
            Get
                Return _CostCenter.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _CostCenter.Value = value
            End Set
        End Property
        ''' <summary>
        ''' <para>When retrieving, if the field named 'Location_Index' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullLocationIndex As Boolean
            Get
                Return _LocationIndex.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _LocationIndex.Value = value
            End Set
        End Property
        ''' <summary>
        ''' <para>When retrieving, if the field named 'JobGroup' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullJobgroup As Boolean
            Get
                Return _Jobgroup.IsDbNull
            End Get
            Set
                _Jobgroup.Value = value
            End Set
        End Property
        ''' <summary>
        ''' <para>When retrieving, if the field named 'JobGrade' is DBNull, the function will return true. If the value is any other type, the return value will be false.</para>
        ''' </summary>
        Public Property IsDbNullJobgrade As Boolean
            Get
                Return _Jobgrade.IsDbNull
            End Get
            Set
                _Jobgrade.Value = value
            End Set
        End Property


        ''' <summary>
        ''' <para>Inserts one row into the 'POST' table in the database.</para>
        ''' <para>The values for the row to be inserted, are taken from the
        ''' properties previously filled using this class's other properties.</para>
        ''' </summary>
        ''' <returns>The id using this insert.</returns>
        Public Function Insert() As Long
            Dim SqlFields As String = ""
            Dim SqlValues As String = ""

            SqlFields = "INSERT INTO " & _TableName & "("
            SqlValues = ") VALUES("


            If _PeoId.isBonded = True Then
                SqlFields &= _PeoId.Name & ","
                SqlValues &= _PeoId.Value & ","
            End If

            If _PstTitle.isBonded = True Then
                SqlFields &= _PstTitle.Name & ","
                SqlValues &= _PstTitle.Value & ","
            End If

            If _Hozekhedmat.isBonded = True Then
                SqlFields &= _Hozekhedmat.Name & ","
                SqlValues &= _Hozekhedmat.Value & ","
            End If

            If _Vahedkhedmat.isBonded = True Then
                SqlFields &= _Vahedkhedmat.Name & ","
                SqlValues &= _Vahedkhedmat.Value & ","
            End If

            If _CostCenter.isBonded = True Then
                SqlFields &= _CostCenter.Name & ","
                SqlValues &= "'" & Replace(_CostCenter.Value, "'", "''") & "',"
            End If
            If _LocationIndex.isBonded = True Then
                SqlFields &= _LocationIndex.Name & ","
                SqlValues &= "'" & Replace(_LocationIndex.Value, "'", "''") & "',"
            End If


            If _Jobgroup.isBonded = True Then
                SqlFields &= _Jobgroup.Name & ","
                SqlValues &= _Jobgroup.Value & ","
            End If

            If _Jobgrade.isBonded = True Then
                SqlFields &= _Jobgrade.Name & ","
                SqlValues &= _Jobgrade.Value & ","
            End If

            If SqlFields.EndsWith(",") Then SqlFields = Mid(SqlFields, 1, Len(SqlFields) - 1)
            If SqlValues.EndsWith(",") Then SqlValues = Mid(SqlValues, 1, Len(SqlValues) - 1)

            Return E_Data.ExecuteScalar(Nothing, SqlFields & SqlValues & ") ;SELECT SCOPE_IDENTITY()")
        End Function

        Public Function Insert(ByVal pPeoId As Long, ByVal pPstTitle As Long, ByVal pHozekhedmat As Long, ByVal pVahedkhedmat As Long, ByVal pCostCenter As String, ByVal pLocationIndex As String, ByVal pJobgroup As Long, ByVal pJobgrade As Integer) As Long
            Reset()
            If pPeoId <> 0 Then PeoId = pPeoId
            If pPstTitle <> 0 Then PstTitle = pPstTitle
            If pHozekhedmat <> 0 Then Hozekhedmat = pHozekhedmat
            If pVahedkhedmat <> 0 Then Vahedkhedmat = pVahedkhedmat
            If pCostCenter <> "" Then CostCenter = pCostCenter
            If pLocationIndex <> "" Then LocationIndex = pLocationIndex
            If pJobgroup <> 0 Then Jobgroup = pJobgroup
            If pJobgrade <> 0 Then Jobgrade = pJobgrade
            Return Insert()
        End Function

        ''' <summary>
        ''' <para>Updates one row in the 'POST' table in the database. Will update the row with
        ''' the value for the primary key field which is passed to the function.</para>
        ''' <para>The values for the row to be updated, are taken from the
        ''' properties previously filled using this class's other properties.</para>
        ''' </summary>
        ''' <param name="pId">The value for the primary key, used to determine which
        ''' record in the table to update.</param>
        Public Sub Edit(ByVal pId As Long)
            Dim SqlFields As String = ""

            SqlFields = "UPDATE " & _TableName & " SET "

            If _PeoId.IsDbNull Then
                SqlFields &= (_PeoId.Name = "NULL ,")
            Else
                If _PeoId.isBonded = True Then SqlFields &= _PeoId.Name & "=" & _PeoId.Value & ","
            End If

            If _PstTitle.IsDbNull Then
                SqlFields &= (_PstTitle.Name = "NULL ,")
            Else
                If _PstTitle.isBonded = True Then SqlFields &= _PstTitle.Name & "=" & _PstTitle.Value & ","
            End If

            If _Hozekhedmat.IsDbNull Then
                SqlFields &= (_Hozekhedmat.Name = "NULL ,")
            Else
                If _Hozekhedmat.isBonded = True Then SqlFields &= _Hozekhedmat.Name & "=" & _Hozekhedmat.Value & ","
            End If

            If _Vahedkhedmat.IsDbNull Then
                SqlFields &= (_Vahedkhedmat.Name = "NULL ,")
            Else
                If _Vahedkhedmat.isBonded = True Then SqlFields &= _Vahedkhedmat.Name & "=" & _Vahedkhedmat.Value & ","
            End If

            If _CostCenter.IsDbNull Then
                SqlFields &= (_CostCenter.Name = "NULL ,")
            Else
                If _CostCenter.isBonded = True Then SqlFields &= _CostCenter.Name & "='" & Replace(_CostCenter.Value, "'", "''") & "',"
            End If
            If _LocationIndex.IsDbNull Then
                SqlFields &= (_LocationIndex.Name = "NULL ,")
            Else
                If _LocationIndex.isBonded = True Then SqlFields &= _LocationIndex.Name & "='" & Replace(_LocationIndex.Value, "'", "''") & "',"
            End If

            If _Jobgroup.IsDbNull Then
                SqlFields &= (_Jobgroup.Name = "NULL ,")
            Else
                If _Jobgroup.isBonded = True Then SqlFields &= _Jobgroup.Name & "=" & _Jobgroup.Value & ","
            End If

            If _Jobgrade.IsDbNull Then
                SqlFields &= (_Jobgrade.Name = "NULL ,")
            Else
                If _Jobgrade.isBonded = True Then SqlFields &= _Jobgrade.Name & "=" & _Jobgrade.Value & ","
            End If


            If SqlFields.EndsWith(",") Then SqlFields = Mid(SqlFields, 1, Len(SqlFields) - 1)

            E_Data.ExecuteNonquery(Nothing, SqlFields & " WHERE ID =" & pId & "")

        End Sub

        Public Function Edit(ByVal pId As Long, ByVal pPeoId As Long, ByVal pPstTitle As Long, ByVal pHozekhedmat As Long, ByVal pVahedkhedmat As Long, ByVal pCostCenter As String, ByVal pLocationIndex As String, ByVal pJobgroup As Long, ByVal pJobgrade As Integer) As Long
            Reset()
            If pPeoId <> 0 Then PeoId = pPeoId
            If pPstTitle <> 0 Then PstTitle = pPstTitle
            If pHozekhedmat <> 0 Then Hozekhedmat = pHozekhedmat
            If pVahedkhedmat <> 0 Then Vahedkhedmat = pVahedkhedmat
            If pCostCenter <> "" Then CostCenter = pCostCenter
            If pLocationIndex <> "" Then LocationIndex = pLocationIndex
            If pJobgroup <> 0 Then Jobgroup = pJobgroup
            If pJobgrade <> 0 Then Jobgrade = pJobgrade

            Edit(pId)
        End Function

        ''' <summary>
        ''' <para>Update one or more rows in the 'POST' table in the database. Will update the row(s) that match the condition
        ''' that was passed to the function.</para>
        ''' <para>The values for the row to be updated, are taken from the
        ''' properties previously filled using this class's other properties.</para>
        ''' </summary>
        ''' <param name="Condition">SQL condition to match the row(s) that need to be modified.</param>
        Public Sub Edit(ByVal Condition As String)
            Dim SqlFields As String = ""

            SqlFields = " UPDATE " & _TableName & " SET "

            If _Id.IsDbNull Then
                SqlFields &= (_Id.Name = "NULL ,")
            Else
                If _Id.isBonded = True Then SqlFields &= _Id.Name & "=" & _Id.Value & ","
            End If

            If _PeoId.IsDbNull Then
                SqlFields &= (_PeoId.Name = "NULL ,")
            Else
                If _PeoId.isBonded = True Then SqlFields &= _PeoId.Name & "=" & _PeoId.Value & ","
            End If

            If _PstTitle.IsDbNull Then
                SqlFields &= (_PstTitle.Name = "NULL ,")
            Else
                If _PstTitle.isBonded = True Then SqlFields &= _PstTitle.Name & "=" & _PstTitle.Value & ","
            End If

            If _Hozekhedmat.IsDbNull Then
                SqlFields &= (_Hozekhedmat.Name = "NULL ,")
            Else
                If _Hozekhedmat.isBonded = True Then SqlFields &= _Hozekhedmat.Name & "=" & _Hozekhedmat.Value & ","
            End If

            If _Vahedkhedmat.IsDbNull Then
                SqlFields &= (_Vahedkhedmat.Name = "NULL ,")
            Else
                If _Vahedkhedmat.isBonded = True Then SqlFields &= _Vahedkhedmat.Name & "=" & _Vahedkhedmat.Value & ","
            End If

            If _CostCenter.IsDbNull Then
                SqlFields &= (_CostCenter.Name = "NULL ,")
            Else
                If _CostCenter.isBonded = True Then SqlFields &= _CostCenter.Name & "='" & Replace(_CostCenter.Value, "'", "''") & "',"
            End If
            If _LocationIndex.IsDbNull Then
                SqlFields &= (_LocationIndex.Name = "NULL ,")
            Else
                If _LocationIndex.isBonded = True Then SqlFields &= _LocationIndex.Name & "='" & Replace(_LocationIndex.Value, "'", "''") & "',"
            End If

            If _Jobgroup.IsDbNull Then
                SqlFields &= (_Jobgroup.Name = "NULL ,")
            Else
                If _Jobgroup.isBonded = True Then SqlFields &= _Jobgroup.Name & "=" & _Jobgroup.Value & ","
            End If

            If _Jobgrade.IsDbNull Then
                SqlFields &= (_Jobgrade.Name = "NULL ,")
            Else
                If _Jobgrade.isBonded = True Then SqlFields &= _Jobgrade.Name & "=" & _Jobgrade.Value & ","
            End If


            If SqlFields.EndsWith(",") Then SqlFields = Mid(SqlFields, 1, Len(SqlFields) - 1)

            E_Data.ExecuteNonquery(Nothing, SqlFields & " WHERE " & Condition & "")

        End Sub

        ''' <summary>
        ''' <para>Delete one or more rows from the 'POST' table in the database. Will delete the rows matching the condition
        ''' that wassupplied.</para>
        ''' </summary>
        ''' <param name="Condition">SQL condition to match the row(s) that need to be deleted.</param>
        Public Sub Delete(ByVal Condition As String)
            E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition & "")
        End Sub

        ''' <summary>
        ''' <para>Gets one value for the field named 'ID' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetId(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function

        ''' <summary>
        ''' <para>Gets one value for the field named 'PEO_ID' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetPeoId(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _PeoId.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function

        ''' <summary>
        ''' <para>Gets one value for the field named 'PST_TITLE' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetPstTitle(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _PstTitle.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function

        ''' <summary>
        ''' <para>Gets one value for the field named 'HozeKhedmat' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetHozekhedmat(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _Hozekhedmat.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function

        ''' <summary>
        ''' <para>Gets one value for the field named 'VahedKhedmat' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetVahedkhedmat(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _Vahedkhedmat.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function

        ''' <summary>
        ''' <para>Gets one value for the field named 'Cost_Center' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetCostCenter(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _CostCenter.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function

        ''' <summary>
        ''' <para>Gets one value for the field named 'Location_Index' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetLocationIndex(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _LocationIndex.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function

        ''' <summary>
        ''' <para>Gets one value for the field named 'JobGroup' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetJobgroup(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _Jobgroup.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function

        ''' <summary>
        ''' <para>Gets one value for the field named 'JobGrade' in the 'POST' table. This function
        ''' is the function most suited when only one value is being retrieved,
        ''' and the row(s) will be determined based on the table's primary key.</para>
        ''' </summary>
        ''' <param name="Id">Used to determine which row will be used.</param>
        ''' <returns>Value for the row.</returns>
        Public Function GetJobgrade(ByVal Id As Long) As String
            Return (E_Data.ExecuteScalar(Nothing, "SELECT " & _Jobgrade.Name & " FROM " & _TableName & " WHERE ID =" & Id))
        End Function


        ''' <summary>
        ''' <para>Returns a data row from the 'POST' table. Will return the row recognized
        ''' by the value passed to the function which contains the value
        ''' for the table's primary key field.</para>
        ''' </summary>
        ''' <param name="Id">ID number that identifies the data row to be retrieved from
        ''' the table.</param>
        ''' <returns>DataRow object for the row from the table.</returns>
        Public Function GetInfo(ByVal Id As Long) As DataRow
            Dim dtTemp As DataTable

            dtTemp = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
            If dtTemp.Rows.Count > 0 Then
                Return dtTemp.Rows.Item(0)
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' <para>Returns a data row which matches the condition supplied for the 'POST' table.</para>
        ''' </summary>
        ''' <param name="Condition">Condition that will be used to retrieve the data row from the
        ''' table. This condition must be a valid SQL condition.</param>
        ''' <returns>DataRow object for the row from the table.</returns>
        Public Function GetInfo(ByVal Condition As String) As DataRow
            Dim dtTemp As DataTable

            dtTemp = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)
            If dtTemp.Rows.Count > 0 Then
                Return dtTemp.Rows.Item(0)
            Else
                Return Nothing
            End If

        End Function


        ''' <summary>
        ''' <para>Overloaded function. Returns a data table for the selected fields, and for all rows
        ''' that match the condition.</para>
        ''' </summary>
        ''' <param name="Condition">Condition that will be used to select the rows to retrieve
        ''' from the database.</param>
        ''' <param name="Columns">List of comma-delineated fields that need to be returned.</param>
        ''' <param name="Order">Condition used to sort the result. Blank by default. This
        ''' condition must be a valid SQL condition.</param>
        ''' <returns>DataTable object containing the result.</returns>
        Public Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim <> "", " WHERE  " & Condition, "") & IIf(Order.Trim <> "", " ORDER BY  " & Order, ""))
        End Function


    End Class
End Class
