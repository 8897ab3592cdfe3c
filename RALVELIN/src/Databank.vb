Namespace Data
    ''' <summary>
    ''' The program's one connection to SQL Server. The server's address is the "SqlServer" setting
    ''' of the program's .config file. Execute* throw on error; the other members show the error box.
    ''' </summary>
    Public Class Databank
        ''' <summary>
        ''' Con stays Nothing until Database_Open succeeds. Every Execute*, Open_Data, Find* and
        ''' delete call builds its command on it, so they all need Database_Open first.
        ''' </summary>
        Public Con As SqlConnection
        Private ReadOnly Name_DB, User_DB, Pass_DB As String
        Private ReadOnly TimeOut As Integer
        Private ReadOnly E_Error As [Error].RALVELIN_Error
        ''' <summary>
        ''' Tran holds the open transaction, if any. Command attaches it to each new command, so all
        ''' work between Begin_Transaction and Commit_Transaction or RollBack_Transaction joins it.
        ''' </summary>
        Private Tran As SqlTransaction

        Public Sub New(ByVal dbName As String, ByVal User As String, ByVal Password As String, ByVal E_Public As [Public].Poblic _
                       , ByVal E_Error As [Error].RALVELIN_Error, ByVal TimeOut As Integer, ByVal Flag As Boolean)
            ' The constructor only stores credentials and settings; no connection is made here.
            Name_DB = dbName : User_DB = User : Pass_DB = Password
            Me.E_Error = E_Error : Me.TimeOut = TimeOut
        End Sub

        Public ReadOnly Property db_Name As String
            Get
                Return Name_DB
            End Get
        End Property

        ''' <summary>True when the configured server is this machine.</summary>
        Public ReadOnly Property IS_Server As Boolean
            Get
                ' Example: tcp:.\SQLEXPRESS,1433 loses tcp:, is cut at the comma to .\SQLEXPRESS,
                ' then at the backslash to ".".
                Dim Host As String = Split(Split(Replace(ConfigurationManager.AppSettings("SqlServer") & "", "tcp:", ""), ",")(0), "\")(0).Trim.ToLower
                ' The host is compared in lower case with the local names and this machine's name.
                Return Array.IndexOf({"127.0.0.1", "localhost", ".", "(local)", Environment.MachineName.ToLower}, Host) >= 0
            End Get
        End Property

        Private Function Con_Str(ByVal Catalog As String) As String
            ' Con_Str uses a SQL Server login from the constructor. Catalog master serves the
            ' server check and database creation; the database name serves Con.
            Return "Data Source=" & ConfigurationManager.AppSettings("SqlServer") & ";Initial Catalog=" & Catalog &
                   ";User ID=" & User_DB & ";Password=" & Pass_DB & ";Connect Timeout=30"
        End Function

        ''' <summary>True when the server answers.</summary>
        Public Function Dir_Server(ByVal Noe As Integer) As Boolean
            Try
                ' A throwaway connection is opened and closed only to prove the server answers; a
                ' failure shows the error box and gives False.
                Using C As New SqlConnection(Con_Str("master"))
                    C.Open()
                End Using
                Return True
            Catch ex As Exception
                E_Error.Error_Box(ex, Nothing, True, "", Nothing)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Opens Con on the database. With isCreate, a missing database is created and the base
        ''' schema script Database.sql beside the program is run on it (batches split by GO lines).
        ''' </summary>
        Public Function Database_Open(ByVal Name As String, ByVal FileName As String, ByVal Dir As String, ByVal isCreate As Boolean, ByVal x As Object) As Boolean
            Dim isNew As Boolean
            Try
                If isCreate Then
                    ' DB_ID returns NULL when no database has that name, which is the only case
                    ' that creates one.
                    Using C As New SqlConnection(Con_Str("master")), Cmd As New SqlCommand("SELECT DB_ID(@Name)", C)
                        C.Open()
                        Cmd.Parameters.AddWithValue("@Name", Name)
                        If IsDBNull(Cmd.ExecuteScalar) Then
                            Cmd.CommandText = "CREATE DATABASE [" & Name.Replace("]", "]]") & "]"
                            Cmd.ExecuteNonQuery()
                            isNew = True
                        End If
                    End Using
                End If
                Con = New SqlConnection(Con_Str(Name))
                Con.Open()
                Dim Script As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database.sql")
                ' The script runs only on a database created in this same call.
                If isNew AndAlso File.Exists(Script) Then
                    ' Multiline makes ^ and $ match each line, so only lines holding GO alone
                    ' split the batches; "A" GO "B" gives two batches. A failing batch ends the
                    ' loop, and the function then returns False with the database created and Con
                    ' open.
                    For Each Batch As String In Regex.Split(File.ReadAllText(Script), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                        If Batch.Trim <> "" Then ExecuteNonquery(Nothing, Batch)
                    Next
                End If
                Return True
            Catch ex As Exception
                E_Error.Error_Box(ex, Nothing, True, "", Nothing)
                Return False
            End Try
        End Function

        ''' <summary>A command on Con inside the open transaction, if any.</summary>
        Private Function Command(ByVal Sql As String) As SqlCommand
            ' With Tran Nothing the command runs outside any transaction.
            Return New SqlCommand(Sql, Con, Tran) With {.CommandTimeout = TimeOut}
        End Function

        Private Shared Function No_Null(ByVal Value As Object) As Object
            If IsDBNull(Value) Then Return Nothing
            Return Value
        End Function

        ''' <summary>First column of the first row; Nothing for no row or NULL.</summary>
        Public Function ExecuteScalar(ByVal xTran As Object, ByVal Sql As String) As Object
            Using Cmd = Command(Sql)
                ' ExecuteScalar gives Nothing with no row, and No_Null turns a NULL into Nothing
                ' as well.
                Return No_Null(Cmd.ExecuteScalar)
            End Using
        End Function

        Public Function ExecuteNonquery(ByVal xTran As Object, ByVal Sql As String) As Boolean
            Using Cmd = Command(Sql)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        End Function

        Public Function ExecuteDataTable(ByVal Sql As String) As DataTable
            Dim Dt As New DataTable
            ' Con is already open, so Fill runs on it, and inside Tran when one is open.
            Using Da As New SqlDataAdapter(Command(Sql))
                Da.Fill(Dt)
            End Using
            Return Dt
        End Function

        Public Sub Begin_Transaction(ByVal Name As String)
            ' Only one transaction is kept; SqlClient refuses a second parallel one on the same
            ' connection.
            Tran = Con.BeginTransaction()
        End Sub

        Public Sub Commit_Transaction(ByVal Name As String)
            ' Commit_Transaction and RollBack_Transaction need a prior Begin_Transaction, since
            ' Tran is used directly.
            Tran.Commit()
            Tran = Nothing
        End Sub

        Public Sub RollBack_Transaction()
            Tran.Rollback()
            Tran = Nothing
        End Sub

        ''' <summary>Fills (or adds) table Name_Table of the DataSet through the given adapter.</summary>
        Public Function Fill_Adapter(ByVal Meform As Form, ByVal Adapter As SqlDataAdapter, ByVal db_DataSet As DataSet, ByVal Sql As String, ByVal Name_Table As String) As Boolean
            Try
                ' SelectCommand is replaced on each call, so it always carries the current Tran
                ' and timeout.
                Adapter.SelectCommand = Command(Sql)
                ' Fill creates Name_Table in the DataSet when it is absent, or adds rows to it
                ' when it already exists.
                Adapter.Fill(db_DataSet, Name_Table)
                Return True
            Catch ex As Exception
                E_Error.Error_Box(ex, Meform, True, Sql, Nothing)
                Return False
            End Try
        End Function

        Public Function Open_Data(ByVal Meform As Form, ByVal db_DataSet As DataSet, ByVal Sql As String, ByRef Adapter As SqlDataAdapter, ByVal Name_Table As String) As Boolean
            ' A new adapter goes back to the caller through ByRef, so later calls reuse it.
            If Adapter Is Nothing Then Adapter = New SqlDataAdapter
            Return Fill_Adapter(Meform, Adapter, db_DataSet, Sql, Name_Table)
        End Function

        Public Function Open_Data(ByVal Meform As Form, ByVal db_DataTable As DataTable, ByVal Sql As String, ByVal Flag As Boolean) As Boolean
            Try
                Using Da As New SqlDataAdapter(Command(Sql))
                    Da.Fill(db_DataTable)
                End Using
                Return True
            Catch ex As Exception
                E_Error.Error_Box(ex, Meform, True, Sql, Nothing)
                Return False
            End Try
        End Function

        ''' <summary>Runs a batch; on error xError gets the message and the box shows when isMsgError.</summary>
        Public Function Sql_Command(ByVal Meform As Form, ByVal Sql As String, ByVal isMsgError As Boolean, ByRef xError As String, ByVal x As Object) As Boolean
            Try
                ExecuteNonquery(Nothing, Sql)
                ' xError is cleared on success so that a leftover message is not mistaken for a
                ' new failure.
                xError = ""
                Return True
            Catch ex As Exception
                xError = ex.Message
                E_Error.Error_Box(ex, Meform, isMsgError, Sql, Nothing)
                Return False
            End Try
        End Function

        Public Function Find_Data(ByVal Meform As Form, ByVal Sql As String) As Object
            Try
                Return ExecuteScalar(Nothing, Sql)
            Catch ex As Exception
                E_Error.Error_Box(ex, Meform, True, Sql, Nothing)
                Return Nothing
            End Try
        End Function

        ''' <summary>Returns field 1 of the first row; fields 2 to 6 go to fld1..fld5 (left as they are with no row).</summary>
        Public Function Find_Dual_Data(ByVal Meform As Form, ByVal Sql As String, ByRef fld1 As Object, ByRef fld2 As Object _
                                       , ByRef fld3 As Object, ByRef fld4 As Object, ByRef fld5 As Object, ByVal x As Object) As Object
            Try
                Using Cmd = Command(Sql), R = Cmd.ExecuteReader
                    ' Returning inside Using still closes the reader and disposes the command.
                    If Not R.Read Then Return Nothing
                    ' Only the columns the query returns are copied; a 3-column query sets fld1
                    ' and fld2 and leaves fld3 to fld5 as they were.
                    If R.FieldCount > 1 Then fld1 = No_Null(R(1))
                    If R.FieldCount > 2 Then fld2 = No_Null(R(2))
                    If R.FieldCount > 3 Then fld3 = No_Null(R(3))
                    If R.FieldCount > 4 Then fld4 = No_Null(R(4))
                    If R.FieldCount > 5 Then fld5 = No_Null(R(5))
                    Return No_Null(R(0))
                End Using
            Catch ex As Exception
                E_Error.Error_Box(ex, Meform, True, Sql, Nothing)
                Return Nothing
            End Try
        End Function

        ''' <summary>The next free code of the field: MAX + 1, at least isMin.</summary>
        Public Function Max_Data(ByVal Meform As Form, ByVal Sql_Table As String, ByVal Sql_Filde As String, ByVal isMin As Integer) As Long
            ' With MAX = 41 and isMin = 1 the result is 42. An empty table or a failed query gives
            ' Nothing, which Val turns into 0, so the result is 1 or isMin, whichever is larger.
            Return Math.Max(CLng(Val(Find_Data(Meform, "SELECT MAX(" & Sql_Filde & ") FROM " & Sql_Table))) + 1, isMin)
        End Function

        ''' <summary>Asks (when is_MsgBox) and deletes the rows where NameField = Val_Data (AND AndSql).</summary>
        Public Function MsgBox_Delete(ByVal Meform As Form, ByVal NameTable As String, ByVal NameField As String, ByVal Val_Data As String _
                                      , ByVal AndSql As String, ByVal Matn As String, ByVal is_MsgBox As Boolean, ByVal Flag As Boolean) As Boolean
            If Matn = "" Then Matn = "آيا اطلاعات انتخاب شده حذف شود؟"
            ' The default button is No, and any answer but Yes returns False with nothing deleted.
            If is_MsgBox AndAlso E_Error.MDL_MsgBox(Matn, [Error].RALVELIN_Error.Noe_Msgbox.MsgBox_Yes_No, "حذف اطلاعات", [Error].RALVELIN_Error.Noe_Button.Button_No) <> MsgBoxResult.Yes Then Return False
            ' Only Val_Data goes as a parameter; the table, field and AndSql are put in as text.
            ' Example: NameField ID with AndSql EMP=12 gives WHERE ID = @Val_Data AND EMP=12.
            Dim Sql As String = "DELETE FROM " & NameTable & " WHERE " & NameField & " = @Val_Data" & IIf(AndSql = "", "", " AND " & AndSql)
            Try
                Using Cmd = Command(Sql)
                    Cmd.Parameters.AddWithValue("@Val_Data", Val_Data)
                    Cmd.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As Exception
                E_Error.Error_Box(ex, Meform, True, Sql, Nothing)
                Return False
            End Try
        End Function
    End Class
End Namespace
