Namespace Data
    ''' <summary>
    ''' FoxPro tables: .dbf files (dBASE III / FoxPro layout) read and written directly, for the statements
    ''' the program sends: DELETE FROM t, INSERT INTO t (f, ...) VALUES (...) and SELECT * FROM t.
    ''' A connection is a folder. Text is kept one byte per character (the caller converts it to the DOS code page).
    ''' </summary>
    Public Class FoxPro
        ''' <summary>
        ''' The connection index handed out by GetFoxProConnection is the position in this list.
        ''' Entries are only ever appended, so an index stays valid, and the same folder added twice
        ''' gets two indexes.
        ''' </summary>
        Private ReadOnly Folders As New List(Of String)

        Private Class Field
            ''' <summary>
            ''' Offset counts from 1 because byte 0 of every record is the deletion flag: "*" means
            ''' deleted and a space means live. Dec is the number of digits after the decimal point.
            ''' </summary>
            Public Name As String, Type As Char, Offset, Length, Dec As Integer
        End Class

        ''' <summary>Header and field list of an open .dbf file.</summary>
        Private Class Dbf
            Public Count, Header_Len, Record_Len As Integer
            Public Fields As New List(Of Field)

            Public Sub New(ByVal Fs As Stream)
                Dim H(31) As Byte
                Fs.Read(H, 0, 32)
                ' The header stores the record count as a 32-bit value at byte 4, the header
                ' length as a 16-bit value at byte 8 and the record length as a 16-bit value at
                ' byte 10, all little-endian.
                Count = BitConverter.ToInt32(H, 4) : Header_Len = BitConverter.ToUInt16(H, 8) : Record_Len = BitConverter.ToUInt16(H, 10)
                ' The upper bound Header_Len - 33 gives an array of Header_Len - 32 bytes, which
                ' is everything after the 32-byte fixed header.
                Dim D(Header_Len - 33) As Byte, Offset As Integer = 1
                Fs.Read(D, 0, D.Length)
                ' Each field descriptor takes 32 bytes. The loop ends at the 0x0D terminator, or
                ' when fewer than 32 bytes are left.
                For P As Integer = 0 To D.Length - 32 Step 32
                    If D(P) = &HD Then Exit For
                    ' The name is the first 11 bytes, cut at the first NUL. The type is at byte
                    ' 11, the length at byte 16 and the decimals at byte 17, so a field can be at
                    ' most 255 bytes long.
                    Fields.Add(New Field With {.Name = Text.Encoding.ASCII.GetString(D, P, 11).Split(ChrW(0))(0).Trim, .Type = Char.ToUpper(ChrW(D(P + 11))),
                                               .Offset = Offset, .Length = D(P + 16), .Dec = D(P + 17)})
                    ' Fields are packed in descriptor order. For example, lengths 10 and 5 give
                    ' offsets 1 and 11.
                    Offset += D(P + 16)
                Next
            End Sub

            ''' <summary>Writes the record count and today's date into the header.</summary>
            Public Sub Save_Header(ByVal Fs As Stream)
                ' Byte 0 is left unchanged. Bytes 1 to 3 hold the year minus 1900, the month and
                ' the day, and the count follows straight after at byte 4, where the constructor
                ' reads it.
                Fs.Position = 1
                Fs.Write({CByte(Now.Year - 1900), CByte(Now.Month), CByte(Now.Day)}, 0, 3)
                Fs.Write(BitConverter.GetBytes(Count), 0, 4)
            End Sub
        End Class

        Public Function GetFoxProConnection(ByVal Path As String) As Integer
            ' A path to an existing file stands for the folder that holds it.
            If File.Exists(Path) Then Path = IO.Path.GetDirectoryName(Path)
            Folders.Add(Path)
            Return Folders.Count - 1
        End Function

        ''' <summary>The table's file in the connection's folder (".dbf" added, name case ignored).</summary>
        Private Function Table_File(ByVal Name As String, ByVal connIndex As Integer) As String
            ' ".dbf" is added only when there is no extension, so a name like "t.txt" is searched
            ' as it stands.
            If Path.GetExtension(Name) = "" Then Name &= ".dbf"
            ' The folder is listed and names are compared ignoring case, so the lookup does not
            ' depend on the file system's case rules.
            Dim Found As String = Array.Find(Directory.GetFiles(Folders(connIndex)), Function(F) String.Equals(Path.GetFileName(F), Name, StringComparison.OrdinalIgnoreCase))
            If Found Is Nothing Then Throw New FileNotFoundException("File '" & Name & "' does not exist.")
            Return Found
        End Function

        Public Sub ExecuteNonQueryToFoxPro(ByVal Sql As String, ByVal connIndex As Integer)
            ' Only a bare DELETE with no WHERE matches here. Any other text falls through to the
            ' INSERT pattern.
            Dim M As Match = Regex.Match(Sql, "^\s*DELETE\s+FROM\s+(\S+)\s*$", RegexOptions.IgnoreCase)
            If M.Success Then
                Using Fs As New FileStream(Table_File(M.Groups(1).Value, connIndex), FileMode.Open, FileAccess.ReadWrite)
                    Dim T As New Dbf(Fs)
                    ' Records are only flagged with "*". Count and the file size stay the same,
                    ' and LoadFromFoxPro skips the flagged records.
                    For I As Integer = 0 To T.Count - 1
                        ' CLng keeps the offset product from overflowing Integer on large files.
                        Fs.Position = T.Header_Len + CLng(I) * T.Record_Len
                        Fs.WriteByte(AscW("*"c))
                    Next
                    T.Save_Header(Fs)
                End Using
                Return
            End If
            ' The groups are the table, the field list (which cannot contain ")") and everything
            ' up to the last ")". Singleline lets the values span several lines.
            M = Regex.Match(Sql, "^\s*INSERT\s+INTO\s+(\S+)\s*\(([^)]*)\)\s*VALUES\s*\((.*)\)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not M.Success Then Throw New NotSupportedException("Command not supported by FoxPro files: " & Sql)
            ' Values: 'text' or "text" joined by + with CHR(n), or numbers.
            Dim Values As New List(Of Object), Value As Object = Nothing
            ' Text between tokens, such as spaces, is skipped. A comma inside quotes belongs to
            ' the quoted token, so it does not separate values.
            For Each Token As Match In Regex.Matches(M.Groups(3).Value, "'[^']*'|""[^""]*""|CHR\s*\(\s*(\d+)\s*\)|-?\d+(\.\d+)?(E[-+]?\d+)?|[,+]", RegexOptions.IgnoreCase)
                Select Case Token.Value(0)
                    Case ","c : Values.Add(Value) : Value = Nothing
                    Case "+"c
                    ' Appending to Nothing starts a new string. For example, 'AB' + CHR(67) builds
                    ' "ABC".
                    Case "'"c, """"c : Value &= Token.Value.Substring(1, Token.Length - 2)
                    Case "C"c, "c"c : Value &= ChrW(CInt(Token.Groups(1).Value))
                    ' A number replaces whatever was gathered so far for this value. For example,
                    ' "-1.5E2" gives -150.
                    Case Else : Value = Decimal.Parse(Token.Value, NumberStyles.Float, CultureInfo.InvariantCulture)
                End Select
            Next
            ' The last value has no comma after it, so it is added here.
            Values.Add(Value)
            Dim Names() As String = M.Groups(2).Value.Split(","c)
            ' Names and values are paired by position.
            If Names.Length <> Values.Count Then Throw New ArgumentException("Field and value counts differ: " & Sql)
            Using Fs As New FileStream(Table_File(M.Groups(1).Value, connIndex), FileMode.Open, FileAccess.ReadWrite)
                Dim T As New Dbf(Fs)
                Dim Record(T.Record_Len - 1) As Byte
                ' Starting with spaces leaves unnamed fields blank and the deletion flag unset.
                For I As Integer = 0 To Record.Length - 1 : Record(I) = 32 : Next
                For I As Integer = 0 To Names.Length - 1
                    Dim Name As String = Names(I).Trim
                    Dim F As Field = T.Fields.Find(Function(x) String.Equals(x.Name, Name, StringComparison.OrdinalIgnoreCase))
                    If F Is Nothing Then Throw New ArgumentException("Variable '" & Name & "' is not found.")
                    Dim S As String
                    ' Only C fields with text and N or F fields with numbers are accepted. Any
                    ' other pairing, including every D or L field, throws.
                    If F.Type = "C"c AndAlso TypeOf Values(I) Is String Then
                        S = Values(I)
                    ElseIf (F.Type = "N"c OrElse F.Type = "F"c) AndAlso TypeOf Values(I) Is Decimal Then
                        ' Decimal.Round rounds half to even. With Dec 2, 3.14159 becomes "3.14"
                        ' and 2.345 becomes "2.34".
                        S = Decimal.Round(CDec(Values(I)), F.Dec).ToString("F" & F.Dec, CultureInfo.InvariantCulture)
                        If S.Length > F.Length Then Throw New OverflowException("Numeric overflow. Data was lost (" & Name & ").")
                        ' For example, "3.14" in a 6-wide field becomes "  3.14".
                        S = S.PadLeft(F.Length)
                    Else
                        Throw New InvalidCastException("Data type mismatch (" & Name & ").")
                    End If
                    ' Text longer than the field is cut off. Shorter text stays left-aligned on
                    ' the space padding.
                    For J As Integer = 0 To Math.Min(S.Length, F.Length) - 1
                        ' Character codes above 255 are stored as "?". All other codes are stored
                        ' as the byte of the same value.
                        Record(F.Offset + J) = If(AscW(S(J)) < 256, CByte(AscW(S(J))), CByte(63))
                    Next
                Next
                ' The new record overwrites the old 0x1A end-of-file byte, and a new 0x1A is
                ' written after it.
                Fs.Position = T.Header_Len + CLng(T.Count) * T.Record_Len
                Fs.Write(Record, 0, Record.Length)
                Fs.WriteByte(&H1A)
                ' Count is raised before Save_Header so that the stored count includes the new
                ' record.
                T.Count += 1
                T.Save_Header(Fs)
            End Using
        End Sub

        ''' <summary>SELECT * FROM table: the records that are not deleted.</summary>
        Public Function LoadFromFoxPro(ByVal Sql As String, ByVal connIndex As Integer) As DataTable
            Dim M As Match = Regex.Match(Sql, "^\s*SELECT\s+\*\s+FROM\s+(\S+)\s*$", RegexOptions.IgnoreCase)
            If Not M.Success Then Throw New NotSupportedException("Command not supported by FoxPro files: " & Sql)
            ' The DataTable is named after the table without its extension.
            Dim Dt As New DataTable(Path.GetFileNameWithoutExtension(M.Groups(1).Value))
            Using Fs As New FileStream(Table_File(M.Groups(1).Value, connIndex), FileMode.Open, FileAccess.Read)
                Dim T As New Dbf(Fs)
                For Each F As Field In T.Fields
                    Dt.Columns.Add(F.Name, If(F.Type = "N"c OrElse F.Type = "F"c, GetType(Decimal), If(F.Type = "D"c, GetType(Date), If(F.Type = "L"c, GetType(Boolean), GetType(String)))))
                Next
                Dim Record(T.Record_Len - 1) As Byte
                Fs.Position = T.Header_Len
                ' At most Count records are read, in order. A short file ends the loop early.
                For I As Integer = 1 To T.Count
                    If Fs.Read(Record, 0, Record.Length) < Record.Length Then Exit For
                    If Record(0) = AscW("*"c) Then Continue For
                    Dim Row As DataRow = Dt.NewRow
                    For Each F As Field In T.Fields
                        Dim Chars(F.Length - 1) As Char
                        For J As Integer = 0 To F.Length - 1 : Chars(J) = ChrW(Record(F.Offset + J)) : Next
                        ' Each byte becomes the character with the same code. Only trailing spaces
                        ' and NULs are trimmed, so leading spaces in text are kept.
                        Dim S As String = New String(Chars).TrimEnd(" "c, ChrW(0))
                        Select Case F.Type
                            ' A value containing "*" is left as DBNull. A blank value becomes 0.
                            Case "N"c, "F"c : If Not S.Contains("*") Then Row(F.Name) = If(S.Trim = "", 0D, Decimal.Parse(S, NumberStyles.Float, CultureInfo.InvariantCulture))
                            ' Dates are stored as 8 digits in yyyyMMdd form. A blank date is left
                            ' as DBNull.
                            Case "D"c : If S.Trim <> "" Then Row(F.Name) = Date.ParseExact(S, "yyyyMMdd", CultureInfo.InvariantCulture)
                            ' T, t, Y and y give True, while F, f, N and n give False. Anything
                            ' else, such as "?", is left as DBNull.
                            Case "L"c : If "TtYyFfNn".Contains(S.Trim) AndAlso S.Trim <> "" Then Row(F.Name) = "TtYy".Contains(S.Trim)
                            Case Else : Row(F.Name) = S
                        End Select
                    Next
                    Dt.Rows.Add(Row)
                Next
            End Using
            Return Dt
        End Function
    End Class
End Namespace
