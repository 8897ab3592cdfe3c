Imports RALVELIN.DataType.Type
Public Class SalaryTimecard
    ''' <summary>
    ''' Row is built together with its SalaryTimecard, so its constructor has already named every
    ''' column and called Reset before a caller can touch it; Insert, Edit and Select are all
    ''' reached through this one instance.
    ''' </summary>
    Public Row As New clsRow
    '------------------------------------------------------
    Public Class clsRow
        '-----------------------
        Friend _TableName As String
        '-----------------------
        Friend _Id As stcLong
        ''' <summary>
        ''' Each backing field pairs a column name, set in New, with the value and the isBonded and
        ''' IsDbNull flags that Insert and Edit read. The order of the columns in the SQL comes from
        ''' the order of the blocks in those methods, not from these declarations.
        ''' </summary>
        Friend _Emp As stcLong
        ''' <summary>
        ''' _Yearmonth is the only text field, so it is the only one that Insert and Edit put in
        ''' quotes.
        ''' </summary>
        Friend _Yearmonth As stcString
        Friend _Workday As stcInteger
        Friend _WorkdayIns As stcInteger
        ''' <summary>
        ''' _Overhour is the only Double field, and the only one that Insert and Edit format with
        ''' the invariant culture.
        ''' </summary>
        Friend _Overhour As stcDouble
        Friend _Missionday As stcInteger
        Friend _Missionhour As stcInteger
        Friend _Absence As stcInteger
        Friend _Delaymin As stcInteger
        Friend _Shift As stcInteger
        Friend _Sentry As stcInteger
        Friend _SickVacation As stcInteger
        Friend _Friday As stcInteger
        Friend _Transport As stcInteger
        Friend _Reward As stcLong
        Friend _A_Lunch As stcLong
        Friend _A_Snack As stcLong
        ''' <summary>
        ''' Declared last and handled last in Insert, Edit and Reset, although New names it before
        ''' _Transport.
        ''' </summary>
        Friend _VacationSalaryfreeDaily As stcInteger

        '=================================
        Sub New()
            ' The table name and the column names below go into the SQL text without brackets.
            ' Each must match the database spelling exactly and contain no spaces. Some differ
            ' from their property names: SickVacation maps to Sick_Vacation and WorkdayIns to
            ' WorkDayINS.
            _TableName = "Salary_TimeCard"
            _Id.Name = "ID"
            _Emp.Name = "EMP"
            _Yearmonth.Name = "YearMonth"
            _Workday.Name = "WorkDay"
            _WorkdayIns.Name = "WorkDayINS"
            _Overhour.Name = "OverHour"
            _Missionday.Name = "MissionDay"
            _Missionhour.Name = "MissionHour"
            _Absence.Name = "Absence"
            _Delaymin.Name = "DelayMin"
            _Shift.Name = "Shift"
            _Sentry.Name = "Sentry"
            _SickVacation.Name = "Sick_Vacation"
            _Friday.Name = "Friday"
            _VacationSalaryfreeDaily.Name = "VACATION_SALARYFREE_DAILY"
            _Transport.Name = "Transport"
            _Reward.Name = "Reward"
            _A_Lunch.Name = "A_Lunch"
            _A_Snack.Name = "A_Snack"
            ' Construction ends with the same Reset that callers can run later, so a new Row and a
            ' reset Row start from the same sequence of steps.
            Reset()
        End Sub
        ''' <summary>
        ''' Reset reaches each of the 19 backing fields. A column added to the class needs a line
        ''' here as well as in the declarations, New, Insert and Edit.
        ''' </summary>
        Sub Reset()
            _Id.Reset()
            _Emp.Reset()
            _Yearmonth.Reset()
            _Workday.Reset()
            _WorkdayIns.Reset()
            _Overhour.Reset()
            _Missionday.Reset()
            _Missionhour.Reset()
            _Absence.Reset()
            _Delaymin.Reset()
            _Shift.Reset()
            _Sentry.Reset()
            _SickVacation.Reset()
            _Friday.Reset()
            _VacationSalaryfreeDaily.Reset()
            _Transport.Reset()
            _Reward.Reset()
            _A_Lunch.Reset()
            _A_Snack.Reset()
        End Sub
        '=================================
        Public Property Id As Long
            Get
                Id = _Id.Value
            End Get
            Set(value As Long)
                _Id.Value = value
            End Set
        End Property
        ''' <summary>
        ''' These properties, like Id above, only forward to Value of the matching backing field.
        ''' Insert and Edit then read the fields directly, not these properties.
        ''' </summary>
        Public Property Emp As Long
            Get
                Emp = _Emp.Value
            End Get
            Set(value As Long)
                _Emp.Value = value
            End Set
        End Property
        ''' <summary>
        ''' Yearmonth is kept as text. Insert and Edit wrap it in single quotes and double any quote
        ''' inside it, so ab'c is written as 'ab''c'.
        ''' </summary>
        Public Property Yearmonth As String
            Get
                Yearmonth = _Yearmonth.Value
            End Get
            Set(value As String)
                _Yearmonth.Value = value
            End Set
        End Property
        Public Property Workday As Integer
            Get
                Workday = _Workday.Value
            End Get
            Set(value As Integer)
                _Workday.Value = value
            End Set
        End Property
        Public Property WorkdayIns As Integer
            Get
                WorkdayIns = _WorkdayIns.Value
            End Get
            Set(value As Integer)
                _WorkdayIns.Value = value
            End Set
        End Property
        ''' <summary>
        ''' Because of the invariant culture, an Overhour of 2.5 is written as 2.5 even where the
        ''' current culture uses a comma as its decimal separator. A comma there would split one
        ''' value into two entries of the list.
        ''' </summary>
        Public Property Overhour As Double
            Get
                Overhour = _Overhour.Value
            End Get
            Set(value As Double)
                _Overhour.Value = value
            End Set
        End Property
        Public Property Missionday As Integer
            Get
                Missionday = _Missionday.Value
            End Get
            Set(value As Integer)
                _Missionday.Value = value
            End Set
        End Property
        Public Property Missionhour As Integer
            Get
                Missionhour = _Missionhour.Value
            End Get
            Set(value As Integer)
                _Missionhour.Value = value
            End Set
        End Property
        Public Property Absence As Integer
            Get
                Absence = _Absence.Value
            End Get
            Set(value As Integer)
                _Absence.Value = value
            End Set
        End Property
        Public Property Delaymin As Integer
            Get
                Delaymin = _Delaymin.Value
            End Get
            Set(value As Integer)
                _Delaymin.Value = value
            End Set
        End Property
        Public Property Shift As Integer
            Get
                Shift = _Shift.Value
            End Get
            Set(value As Integer)
                _Shift.Value = value
            End Set
        End Property
        Public Property Sentry As Integer
            Get
                Sentry = _Sentry.Value
            End Get
            Set(value As Integer)
                _Sentry.Value = value
            End Set
        End Property
        Public Property SickVacation As Integer
            Get
                SickVacation = _SickVacation.Value
            End Get
            Set(value As Integer)
                _SickVacation.Value = value
            End Set
        End Property
        Public Property Friday As Integer
            Get
                Friday = _Friday.Value
            End Get
            Set(value As Integer)
                _Friday.Value = value
            End Set
        End Property
        Public Property Transport As Integer
            Get
                Transport = _Transport.Value
            End Get
            Set(value As Integer)
                _Transport.Value = value
            End Set
        End Property
        Public Property Reward As Long
            Get
                Reward = _Reward.Value
            End Get
            Set(value As Long)
                _Reward.Value = value
            End Set
        End Property
        Public Property A_Lunch As Long
            Get
                A_Lunch = _A_Lunch.Value
            End Get
            Set(value As Long)
                _A_Lunch.Value = value
            End Set
        End Property
        Public Property A_Snack As Long
            Get
                A_Snack = _A_Snack.Value
            End Get
            Set(value As Long)
                _A_Snack.Value = value
            End Set
        End Property
        Public Property VacationSalaryfreeDaily As Integer
            Get
                VacationSalaryfreeDaily = _VacationSalaryfreeDaily.Value
            End Get
            Set(value As Integer)
                _VacationSalaryfreeDaily.Value = value
            End Set
        End Property

        '=================================
        Public Function Insert(Optional ByVal STR_List As String = Nothing _
                                               , Optional ByVal Value_List As String = Nothing) As Long
            ' Insert builds the column list in sql_STR and the value list in sql_Value side by
            ' side. A column is added only when its field's isBonded is true, so the two lists
            ' always keep the same length and order.
            Dim sql_STR As String = ""
            Dim sql_Value As String = ""
            '-------------------
            sql_STR = "INSERT INTO " & _TableName & "("
            ' The value half opens with the closing parenthesis of the column list, so joining the
            ' two strings gives the whole statement.
            sql_Value = ") VALUES("
            '-------------------
            If _Emp.isBonded Then
                ' ID has no block in Insert. The key of the new row is read back through
                ' SCOPE_IDENTITY at the end instead.
                sql_STR = sql_STR & _Emp.Name & ","
                sql_Value = sql_Value & _Emp.Value & ","
            End If

            If _Yearmonth.isBonded Then
                sql_STR = sql_STR & _Yearmonth.Name & ","
                ' Single quotes inside the value are doubled so that the text stays one SQL string
                ' literal.
                sql_Value = sql_Value & "'" & Replace(_Yearmonth.Value, "'", "''") & "',"
            End If

            If _Workday.isBonded Then
                sql_STR = sql_STR & _Workday.Name & ","
                ' Example with only Emp = 12 and Workday = 22 bound: sql_STR becomes INSERT INTO
                ' Salary_TimeCard(EMP,WorkDay, and sql_Value becomes ) VALUES(12,22, before the
                ' trailing commas are cut.
                sql_Value = sql_Value & _Workday.Value & ","
            End If

            If _WorkdayIns.isBonded Then
                sql_STR = sql_STR & _WorkdayIns.Name & ","
                sql_Value = sql_Value & _WorkdayIns.Value & ","
            End If

            If _Overhour.isBonded Then
                sql_STR = sql_STR & _Overhour.Name & ","
                ' Integer and Long values are joined with their plain digits, but a Double needs
                ' the invariant culture so that its decimal point is always a dot.
                sql_Value = sql_Value & _Overhour.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            End If

            If _Missionday.isBonded Then
                sql_STR = sql_STR & _Missionday.Name & ","
                sql_Value = sql_Value & _Missionday.Value & ","
            End If

            If _Missionhour.isBonded Then
                sql_STR = sql_STR & _Missionhour.Name & ","
                sql_Value = sql_Value & _Missionhour.Value & ","
            End If

            If _Absence.isBonded Then
                sql_STR = sql_STR & _Absence.Name & ","
                sql_Value = sql_Value & _Absence.Value & ","
            End If

            If _Delaymin.isBonded Then
                sql_STR = sql_STR & _Delaymin.Name & ","
                sql_Value = sql_Value & _Delaymin.Value & ","
            End If

            If _Shift.isBonded Then
                sql_STR = sql_STR & _Shift.Name & ","
                sql_Value = sql_Value & _Shift.Value & ","
            End If

            If _Sentry.isBonded Then
                sql_STR = sql_STR & _Sentry.Name & ","
                sql_Value = sql_Value & _Sentry.Value & ","
            End If

            If _SickVacation.isBonded Then
                sql_STR = sql_STR & _SickVacation.Name & ","
                sql_Value = sql_Value & _SickVacation.Value & ","
            End If

            If _Friday.isBonded Then
                sql_STR = sql_STR & _Friday.Name & ","
                sql_Value = sql_Value & _Friday.Value & ","
            End If

            If _Transport.isBonded Then
                sql_STR = sql_STR & _Transport.Name & ","
                sql_Value = sql_Value & _Transport.Value & ","
            End If

            If _Reward.isBonded Then
                sql_STR = sql_STR & _Reward.Name & ","
                sql_Value = sql_Value & _Reward.Value & ","
            End If

            If _A_Lunch.isBonded Then
                sql_STR = sql_STR & _A_Lunch.Name & ","
                sql_Value = sql_Value & _A_Lunch.Value & ","
            End If

            If _A_Snack.isBonded Then
                sql_STR = sql_STR & _A_Snack.Name & ","
                sql_Value = sql_Value & _A_Snack.Value & ","
            End If

            If _VacationSalaryfreeDaily.isBonded Then
                sql_STR = sql_STR & _VacationSalaryfreeDaily.Name & ","
                sql_Value = sql_Value & _VacationSalaryfreeDaily.Value & ","
            End If

            ' STR_List and Value_List are appended unchanged after the generated entries, so the
            ' caller must give them in matching order and count. In the example above, STR_List
            ' Shift and Value_List 2 give (EMP,WorkDay,Shift) and VALUES(12,22,2).
            sql_STR = sql_STR & STR_List
            sql_Value = sql_Value & Value_List
            '-------------------            
            If sql_STR.EndsWith(",") Then sql_STR = Mid(sql_STR, 1, Len(sql_STR) - 1)
            If sql_Value.EndsWith(",") Then sql_Value = Mid(sql_Value, 1, Len(sql_Value) - 1)

            ' SCOPE_IDENTITY returns the identity value made by this INSERT in the same batch. The
            ' Object result is converted to Long on return, and a Nothing result converts to 0.
            Insert = E_Data.ExecuteScalar(Nothing, sql_STR & sql_Value & ") ;SELECT SCOPE_IDENTITY()")
        End Function


        '=================================
        Public Sub Edit(ByVal Condition As String, Optional ByVal STR_List As String = Nothing)
            ' Edit writes one column=value pair per field, in the same order as Insert. A field
            ' whose IsDbNull is true is set to NULL whatever isBonded says, because that test
            ' comes first. A field that is neither is left out of the SET list.
            Dim sql_STR As String
            ' Example: with Workday bound to 20, Absence null and Condition ID=5, the statement
            ' sent is UPDATE Salary_TimeCard SET WorkDay=20,Absence=NULL  WHERE ID=5. The space in
            ' =NULL , still leaves the comma last, so the trim still removes it.
            sql_STR = " UPDATE " & _TableName & " SET "
            '-----------------------------            
            If _Id.IsDbNull Then
                ' Unlike Insert, Edit can also write ID, either as NULL or as its bound value.
                sql_STR = sql_STR & _Id.Name & "=NULL ,"
            Else
                If _Id.isBonded Then
                    sql_STR = sql_STR & _Id.Name & "=" & _Id.Value & ","
                End If
            End If

            If _Emp.IsDbNull Then
                sql_STR = sql_STR & _Emp.Name & "=NULL ,"
            Else
                If _Emp.isBonded Then
                    sql_STR = sql_STR & _Emp.Name & "=" & _Emp.Value & ","
                End If
            End If

            If _Yearmonth.IsDbNull Then
                sql_STR = sql_STR & _Yearmonth.Name & "=NULL ,"
            Else
                If _Yearmonth.isBonded Then
                    ' The same quote doubling as in Insert.
                    sql_STR = sql_STR & _Yearmonth.Name & "='" & Replace(_Yearmonth.Value, "'", "''") & "',"
                End If
            End If

            If _Workday.IsDbNull Then
                sql_STR = sql_STR & _Workday.Name & "=NULL ,"
            Else
                If _Workday.isBonded Then
                    sql_STR = sql_STR & _Workday.Name & "=" & _Workday.Value & ","
                End If
            End If

            If _WorkdayIns.IsDbNull Then
                sql_STR = sql_STR & _WorkdayIns.Name & "=NULL ,"
            Else
                If _WorkdayIns.isBonded Then
                    sql_STR = sql_STR & _WorkdayIns.Name & "=" & _WorkdayIns.Value & ","
                End If
            End If

            If _Overhour.IsDbNull Then
                sql_STR = sql_STR & _Overhour.Name & "=NULL ,"
            Else
                If _Overhour.isBonded Then
                    ' The same invariant formatting as in Insert, for the same reason.
                    sql_STR = sql_STR & _Overhour.Name & "=" & _Overhour.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                End If
            End If

            If _Missionday.IsDbNull Then
                sql_STR = sql_STR & _Missionday.Name & "=NULL ,"
            Else
                If _Missionday.isBonded Then
                    sql_STR = sql_STR & _Missionday.Name & "=" & _Missionday.Value & ","
                End If
            End If

            If _Missionhour.IsDbNull Then
                sql_STR = sql_STR & _Missionhour.Name & "=NULL ,"
            Else
                If _Missionhour.isBonded Then
                    sql_STR = sql_STR & _Missionhour.Name & "=" & _Missionhour.Value & ","
                End If
            End If

            If _Absence.IsDbNull Then
                sql_STR = sql_STR & _Absence.Name & "=NULL ,"
            Else
                If _Absence.isBonded Then
                    sql_STR = sql_STR & _Absence.Name & "=" & _Absence.Value & ","
                End If
            End If

            If _Delaymin.IsDbNull Then
                sql_STR = sql_STR & _Delaymin.Name & "=NULL ,"
            Else
                If _Delaymin.isBonded Then
                    sql_STR = sql_STR & _Delaymin.Name & "=" & _Delaymin.Value & ","
                End If
            End If

            If _Shift.IsDbNull Then
                sql_STR = sql_STR & _Shift.Name & "=NULL ,"
            Else
                If _Shift.isBonded Then
                    sql_STR = sql_STR & _Shift.Name & "=" & _Shift.Value & ","
                End If
            End If

            If _Sentry.IsDbNull Then
                sql_STR = sql_STR & _Sentry.Name & "=NULL ,"
            Else
                If _Sentry.isBonded Then
                    sql_STR = sql_STR & _Sentry.Name & "=" & _Sentry.Value & ","
                End If
            End If

            If _SickVacation.IsDbNull Then
                sql_STR = sql_STR & _SickVacation.Name & "=NULL ,"
            Else
                If _SickVacation.isBonded Then
                    sql_STR = sql_STR & _SickVacation.Name & "=" & _SickVacation.Value & ","
                End If
            End If

            If _Friday.IsDbNull Then
                sql_STR = sql_STR & _Friday.Name & "=NULL ,"
            Else
                If _Friday.isBonded Then
                    sql_STR = sql_STR & _Friday.Name & "=" & _Friday.Value & ","
                End If
            End If

            If _Transport.IsDbNull Then
                sql_STR = sql_STR & _Transport.Name & "=NULL ,"
            Else
                If _Transport.isBonded Then
                    sql_STR = sql_STR & _Transport.Name & "=" & _Transport.Value & ","
                End If
            End If

            If _Reward.IsDbNull Then
                sql_STR = sql_STR & _Reward.Name & "=NULL ,"
            Else
                If _Reward.isBonded Then
                    sql_STR = sql_STR & _Reward.Name & "=" & _Reward.Value & ","
                End If
            End If

            If _A_Lunch.IsDbNull Then
                sql_STR = sql_STR & _A_Lunch.Name & "=NULL ,"
            Else
                If _A_Lunch.isBonded Then
                    sql_STR = sql_STR & _A_Lunch.Name & "=" & _A_Lunch.Value & ","
                End If
            End If

            If _A_Snack.IsDbNull Then
                sql_STR = sql_STR & _A_Snack.Name & "=NULL ,"
            Else
                If _A_Snack.isBonded Then
                    sql_STR = sql_STR & _A_Snack.Name & "=" & _A_Snack.Value & ","
                End If
            End If

            If _VacationSalaryfreeDaily.IsDbNull Then
                sql_STR = sql_STR & _VacationSalaryfreeDaily.Name & "=NULL ,"
            Else
                If _VacationSalaryfreeDaily.isBonded Then
                    ' After this last block, STR_List is appended, one trailing comma is removed,
                    ' and the statement runs through E_Data.ExecuteNonquery with Condition placed
                    ' after WHERE as given. So Condition must be a complete predicate, and
                    ' STR_List a list of column=value pairs.
                    sql_STR = sql_STR & _VacationSalaryfreeDaily.Name & "=" & _VacationSalaryfreeDaily.Value & ","
                End If
            End If

            '-----------------------------
            sql_STR = sql_STR & STR_List
            '-----------------------------
            If sql_STR.EndsWith(",") Then sql_STR = Mid(sql_STR, 1, Len(sql_STR) - 1)
            '-----------------------------
            E_Data.ExecuteNonquery(Nothing, sql_STR & " WHERE " & Condition & "")

        End Sub


        '=================================
        Public Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            ' Condition and Order are trimmed, so they must not be Nothing; pass "" to leave
            ' either clause out. Example: Select("EMP=12", "*", "ID") sends SELECT * FROM
            ' Salary_TimeCard WHERE  EMP=12 ORDER BY  ID.
            [Select] = E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName &
                                         IIf(Condition.Trim <> "", " WHERE  " & Condition, "") &
                                         IIf(Order.Trim <> "", " ORDER BY  " & Order, ""))
        End Function


    End Class
End Class
