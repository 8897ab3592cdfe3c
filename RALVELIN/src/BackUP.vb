Namespace Data
    ''' <summary>Backs up the database through the connection; the backup settings are read from the Setting table.</summary>
    Public Class BackUP
        Private ReadOnly Con As SqlConnection
        Private ReadOnly IS_Server As Boolean

        Public Sub New(ByVal Con As SqlConnection, ByVal IS_Server As Boolean)
            Me.Con = Con : Me.IS_Server = IS_Server
        End Sub

        ''' <summary>
        ''' Field is put into the SQL as given, so it must be a column name of Setting. A NULL value
        ''' and a missing row both come back as Nothing.
        ''' </summary>
        Private Function Setting(ByVal Field As String) As Object
            Using Cmd As New SqlCommand("SELECT " & Field & " FROM Setting", Con)
                Dim Value As Object = Cmd.ExecuteScalar
                If IsDBNull(Value) Then Return Nothing
                Return Value
            End Using
        End Function

        ''' <summary>The backup folder, ending with a separator.</summary>
        Public ReadOnly Property Back_UP_Dir As String
            Get
                ' Joining with "" turns a missing setting into an empty string. A non-empty folder
                ' gets a trailing separator, so Backups becomes Backups\.
                Dim Dir As String = Setting("Back_Dir") & ""
                If Dir <> "" AndAlso Not Dir.EndsWith("\") AndAlso Not Dir.EndsWith(Path.DirectorySeparatorChar) Then Dir &= Path.DirectorySeparatorChar
                Return Dir
            End Get
        End Property

        Public ReadOnly Property Back_UP_Enc As Boolean
            Get
                ' If() turns a missing or NULL setting into False before CBool.
                Return CBool(If(Setting("Back_Enc"), False))
            End Get
        End Property

        Public ReadOnly Property Back_UP_Sub As Boolean
            Get
                Return CBool(If(Setting("Back_Sub"), False))
            End Get
        End Property

        Public ReadOnly Property Back_Client As Boolean
            Get
                Return CBool(If(Setting("Back_Client"), False))
            End Get
        End Property

        ''' <summary>Writes a full backup of the database to FileName (".BAK" added when it has no extension).</summary>
        Public Sub Back_Data(ByVal Meform As Form, ByVal dbName As String, ByVal FileName As String, ByVal is_Msgbox As Boolean)
            Try
                ' Salary becomes Salary.BAK, while Salary.old keeps its name.
                If Path.GetExtension(FileName) = "" Then FileName &= ".BAK"
                ' The folder is created only when the server is this machine, since BACKUP writes
                ' the file on the server's side.
                If IS_Server Then Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(FileName)))
                ' Doubling ] keeps the name a single bracketed identifier, and the path travels as
                ' a parameter. WITH INIT overwrites the backup sets already in the file.
                Using Cmd As New SqlCommand("BACKUP DATABASE [" & dbName.Replace("]", "]]") & "] TO DISK = @File WITH INIT", Con)
                    ' A timeout of 0 means no time limit, since a large backup can run long.
                    Cmd.CommandTimeout = 0
                    Cmd.Parameters.AddWithValue("@File", FileName)
                    Cmd.ExecuteNonQuery()
                End Using
                If is_Msgbox Then MsgBox("پشتيبانگيري با موفقيت به اتمام رسيد" & vbCrLf & FileName, MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight, "پايان پشتيبانگيري")
            Catch ex As Exception
                ' Errors are caught here and reported only when is_Msgbox is set.
                If is_Msgbox Then MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight, "خطا")
            End Try
        End Sub
    End Class
End Namespace
