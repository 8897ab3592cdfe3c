Option Explicit On

Public Class SalaryHeader

''' <summary>
''' Ã”Â»Ã‰Ã¨Ã–ÃƒÃ‡Ã¸Â¼Ã¤ Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€ Â¼ÃœÂ¹Ã¼  
''' </summary>
    Public Row As New clsRow

    ''' <summary>
    ''' Table: Salary_Header Â¼ÃœÂ¹Ã¼ Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€
    ''' </summary>
    Public Class clsRow

        Friend _TableName As String = "Salary_Header"

        ''' <summary>
        ''' [ID]
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€  
        ''' </summary>
        Friend _Id As New RALVELIN.DataType.Type.stcLong() With {.Name = "ID"}

        ''' <summary>
        ''' [YearMonth]
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€  
        ''' </summary>
        Friend _Yearmonth As New RALVELIN.DataType.Type.stcString() With {.Name = "YearMonth"}

        ''' <summary>
        ''' [Compute_Type]
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€  
        ''' </summary>
        Friend _ComputeType As New RALVELIN.DataType.Type.stcLong() With {.Name = "Compute_Type"}

        ''' <summary>
        ''' [Voucher_NO]
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€  
        ''' </summary>
        Friend _VoucherNo As New RALVELIN.DataType.Type.stcLong() With {.Name = "Voucher_NO"}

        ''' <summary>
        ''' [Status]
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€  
        ''' </summary>
        Friend _Status As New RALVELIN.DataType.Type.stcLong() With {.Name = "Status"}

        Public Sub New()
            Reset()
        End Sub
        ''' <summary>
        ''' Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€ÂµÃ‰ ÃƒÂ´Ã‡Ã ÃƒÂ³Â¸Â®Â¸Ã¦ ÃŠÂ±Ã–Â­Ã”Ã²Ã‡Ã•Ã„Â¡.
        ''' [ID, YearMonth, Compute_Type, Voucher_NO, Status]
        ''' </summary>
        Public Sub Reset()
            _Id.Reset()
            _Yearmonth.Reset()
            _ComputeType.Reset()
            _VoucherNo.Reset()
            _Status.Reset()
        End Sub


        ''' <summary>
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€[ID]
        ''' </summary>
        Public Property Id() As Long
            Get
                Id = _Id.Value
            End Get
            Set(ByVal Value As Long)
                _Id.Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€[YearMonth]
        ''' </summary>
        Public Property Yearmonth() As String
            Get
                Yearmonth = _Yearmonth.Value
            End Get
            Set(ByVal Value As String)
                _Yearmonth.Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€[Compute_Type]
        ''' </summary>
        Public Property ComputeType() As Long
            Get
                ComputeType = _ComputeType.Value
            End Get
            Set(ByVal Value As Long)
                _ComputeType.Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€[Voucher_NO]
        ''' </summary>
        Public Property VoucherNo() As Long
            Get
                VoucherNo = _VoucherNo.Value
            End Get
            Set(ByVal Value As Long)
                _VoucherNo.Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Ã“Ã—Â·Ã‡Ã†ÃšÂ´Ã½ Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€[Status]
        ''' </summary>
        Public Property Status() As Long
            Get
                Status = _Status.Value
            End Get
            Set(ByVal Value As Long)
                _Status.Value = Value
            End Set
        End Property


        Public Property IsDbNullId() As Boolean
            Get
                IsDbNullId = _Id.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _Id.IsDbNull = Value
            End Set
        End Property

        Public Property IsDbNullYearmonth() As Boolean
            Get
                IsDbNullYearmonth = _Yearmonth.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _Yearmonth.IsDbNull = Value
            End Set
        End Property

        Public Property IsDbNullComputeType() As Boolean
            Get
                IsDbNullComputeType = _ComputeType.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _ComputeType.IsDbNull = Value
            End Set
        End Property

        Public Property IsDbNullVoucherNo() As Boolean
            Get
                IsDbNullVoucherNo = _VoucherNo.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _VoucherNo.IsDbNull = Value
            End Set
        End Property

        Public Property IsDbNullStatus() As Boolean
            Get
                IsDbNullStatus = _Status.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _Status.IsDbNull = Value
            End Set
        End Property

        ''' <summary>
        ''' Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€ÃÃŸÂ¿Â¡Â´Ã« Ã‡Ã—Â¸Â° ÃÃŸÂ°Â¡ (RecordCount = RecordCount + 1)	
        ''' Insert [ID, YearMonth, Compute_Type, Voucher_NO, Status]
        ''' </summary>
        Public Function Insert() As Long
            Dim sCols As String = ""
            Dim sVals As String = ""
            Dim Id As Long
            Id = MAXID() + 1 'MAXID Â±Ã¢Â¾Ã· Ã‰Ã¨Ã“ÃƒÆ’ÃŒĞ¿ÂµÃÆ’â€°Æ’Å½ Ã–Â°Ã€ÂºÃ•ĞÂ»ÃÂ·Ã‰Ã€Â±ÂºÃ˜Â¿ÂµÃƒÆ’Ã• ÂµĞ¿Â؃ƒÆ’Ã•ĞºÂ¸Âµ ÂµÃ† 
            sCols = "INSERT INTO " & _TableName & "(ID,"
            sVals = ") VALUES(" & Id & ","

            If _Yearmonth.isBonded Then
                sCols = sCols & _Yearmonth.Name & ","
                sVals = sVals & "'" & Replace(_Yearmonth.Value, "'", "''") & "',"
            End If

            If _ComputeType.isBonded Then
                sCols = sCols & _ComputeType.Name & ","
                sVals = sVals & _ComputeType.Value & ","
            End If

            If _VoucherNo.isBonded Then
                sCols = sCols & _VoucherNo.Name & ","
                sVals = sVals & _VoucherNo.Value & ","
            End If

            If _Status.isBonded Then
                sCols = sCols & _Status.Name & ","
                sVals = sVals & _Status.Value & ","
            End If

            If sCols.EndsWith(",") Then sCols = Mid(sCols, 1, Len(sCols) - 1)
            If sVals.EndsWith(",") Then sVals = Mid(sVals, 1, Len(sVals) - 1)
            E_Data.ExecuteScalar(Nothing, sCols & sVals & ")/* ;SELECT SCOPE_IDENTITY()*/")

            Insert = Id
        End Function

        Public Function Insert(ByVal pYearmonth As String, ByVal pComputeType As Long, ByVal pVoucherNo As Long, ByVal pStatus As Long) As Long
            Call Reset()
            If pYearmonth <> "" Then Yearmonth = pYearmonth
            If pComputeType <> 0 Then ComputeType = pComputeType
            If pVoucherNo <> 0 Then VoucherNo = pVoucherNo
            If pStatus <> 0 Then Status = pStatus
            Return Insert()
        End Function

        ''' <summary>
        ''' ID, YearMonth, Compute_Type, Voucher_NO, Status Â³Â»Â¿Â¡ ÃÃŸÂ°Â¡Â´Ã« Ã…ĞľÆ’Ã•Ã”Â·Â°Âµ
        ''' Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€[ID]Â¿Â¡ Â¼Ã¶ÃÂ¤Â´Ã« ÃŠÂ±Ã–Â­Ã”Ã²Ã‡Ã•Ã„Â¡.
        ''' UPDATE [YearMonth='P',Compute_Type=1,...] WHERE ID=1
        ''' </summary>
        ''' <param name="pId">Ã•Â¾ÂºÂ¹ ÃˆĞ°ÂªÃ„Â¡</param>
        Public Sub Edit(ByVal pId As Long)
            Dim SQL As String
            SQL = "UPDATE " & _TableName & " SET "

            If _Yearmonth.IsDbNull Then
                SQL = SQL & _Yearmonth.Name & "=NULL,"
            Else
                If _Yearmonth.isBonded Then
                    SQL = SQL & _Yearmonth.Name & "='" & Replace(_Yearmonth.Value, "'", "''") & "',"
                End If
            End If

            If _ComputeType.IsDbNull Then
                SQL = SQL & _ComputeType.Name & "=NULL,"
            Else
                If _ComputeType.isBonded Then
                    SQL = SQL & _ComputeType.Name & "=" & _ComputeType.Value & ","
                End If
            End If

            If _VoucherNo.IsDbNull Then
                SQL = SQL & _VoucherNo.Name & "=NULL,"
            Else
                If _VoucherNo.isBonded Then
                    SQL = SQL & _VoucherNo.Name & "=" & _VoucherNo.Value & ","
                End If
            End If

            If _Status.IsDbNull Then
                SQL = SQL & _Status.Name & "=NULL,"
            Else
                If _Status.isBonded Then
                    SQL = SQL & _Status.Name & "=" & _Status.Value & ","
                End If
            End If

            If SQL.EndsWith(",") Then SQL = Mid(SQL, 1, Len(SQL) - 1)
            E_Data.ExecuteNonquery(Nothing, SQL & " WHERE ID =" & pId & "")

        End Sub

        Public Function Edit(ByVal pId As Long, ByVal pYearmonth As String, ByVal pComputeType As Long, ByVal pVoucherNo As Long, ByVal pStatus As Long) As Long
            Call Reset()
            If pYearmonth <> "" Then Yearmonth = pYearmonth
            If pComputeType <> 0 Then ComputeType = pComputeType
            If pVoucherNo <> 0 Then VoucherNo = pVoucherNo
            If pStatus <> 0 Then Status = pStatus
            Call Edit(pId)
        End Function


        ''' <summary>
        ''' Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€ÃÃŸÂ¿Â¡Â´Ã« Ã…ĞľÆ’Ã•Ã”Â·Â°Ã€Âº Â¸ÃŸÂ°Â¡Â´Ã« Ã…ĞľÆ’Ã•Ã”Â·Â°Âµ
        ''' Table: Salary_Header .Column: [ID, YearMonth, Compute_Type, Voucher_NO, Status]Â¿Â¡ 
        ''' Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€Â¸Â¦ ÃÃ˜Â´ÃÃ‡Ã’Â¼Ã¶ÃÂ¤Ã‡Ã‘Â´Ã¤ UPDATE [YearMonth='P',Compute_Type=1,...] WHERE 'Condition'
        ''' </summary>
        ''' <param name="Condition"> UPDATE Ã™Â¼Ã™Â© WHERE Ã™Â¼Ã™Â©Ã”ĞºÂµ </param>
        Public Sub Edit(ByVal Condition As String)
            Dim SQL As String

            SQL = " UPDATE " & _TableName & " SET "

            If _Id.IsDbNull Then
                SQL = SQL & _Id.Name & "=NULL,"
            Else
                If _Id.isBonded Then
                    SQL = SQL & _Id.Name & "=" & _Id.Value & ","
                End If
            End If

            If _Yearmonth.IsDbNull Then
                SQL = SQL & _Yearmonth.Name & "=NULL,"
            Else
                If _Yearmonth.isBonded Then
                    SQL = SQL & _Yearmonth.Name & "='" & Replace(_Yearmonth.Value, "'", "''") & "',"
                End If
            End If

            If _ComputeType.IsDbNull Then
                SQL = SQL & _ComputeType.Name & "=NULL,"
            Else
                If _ComputeType.isBonded Then
                    SQL = SQL & _ComputeType.Name & "=" & _ComputeType.Value & ","
                End If
            End If

            If _VoucherNo.IsDbNull Then
                SQL = SQL & _VoucherNo.Name & "=NULL,"
            Else
                If _VoucherNo.isBonded Then
                    SQL = SQL & _VoucherNo.Name & "=" & _VoucherNo.Value & ","
                End If
            End If

            If _Status.IsDbNull Then
                SQL = SQL & _Status.Name & "=NULL,"
            Else
                If _Status.isBonded Then
                    SQL = SQL & _Status.Name & "=" & _Status.Value & ","
                End If
            End If

            If SQL.EndsWith(",") Then SQL = Mid(SQL, 1, Len(SQL) - 1)
            E_Data.ExecuteNonquery(Nothing, SQL & " WHERE " & Condition & "")

        End Sub

        ''' <summary>
        ''' Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€ÃÃŸÂ¿Â¡Â´Ã« Ã…ĞºÂ´Â° Ã…ÃÆ’Ã‘Â·Â°Âµ  
        ''' DELETE FROM Table: Salary_Header WHERE 'Condition'
        ''' </summary>
        ''' <param name="Condition">DELETE Ã™Â¼Ã™Â¸Â− WHERE Ã™Â¼Ã™Â© Ã”ĞºÂµÂµ </param>
        Public Sub Delete(ByVal Condition As String)
            Dim SQL As String

            SQL = " DELETE " & _TableName & " WHERE " & Condition & ""
            E_Data.ExecuteNonquery(Nothing, SQL)

        End Sub


        ''' <summary>
        ''' Î Ã‰Ã“ÂºÂʃâ€Ã£É¨È¡Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€µÃ„ Ã”Â¼Ã•Ã-Â¿Â¡ ÂºÂ¤Â·ÃQuery
        ''' SQL ÃÂ¿Â¼Ã­ÃˆÂ» ÃŠÃ•Â·Â¡ÃÆ’Â¶øų  ÂºÂ¤Â·ÃÃ‡Â¼Ã¶ÃÂ¤Ã‡Ã‘Â´Ã¤ 
        ''' SELECT ID FROM Table: Salary_Header WHERE ID = Pid
        ''' </summary>
        ''' <returns>Ã”Â¼Ã•Ã-ÃƒĞ Ã–ÂµÂ±â€ </returns>
        Public Function GetId(ByVal Id As Long) As String
            Return CType(E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id), String)
        End Function

        ''' <summary>
        ''' Î Ã‰Ã“ÂºÂʃâ€Ã£É¨È¡Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€µÃ„ Ã”Â¼Ã•Ã-Â¿Â¡ ÂºÂ¤Â·ÃQuery
        ''' SQL ÃÂ¿Â¼Ã­ÃˆÂ» ÃŠÃ•Â·Â¡ÃÆ’Â¶øų  ÂºÂ¤Â·ÃÃ‡Â¼Ã¶ÃÂ¤Ã‡Ã‘Â´Ã¤ 
        ''' SELECT YearMonth FROM Table: Salary_Header WHERE ID = Pid
        ''' </summary>
        ''' <returns>Ã”Â¼Ã•Ã-ÃƒĞ Ã–ÂµÂ±â€ </returns>
        Public Function GetYearmonth(ByVal Id As Long) As String
            Return CType(E_Data.ExecuteScalar(Nothing, "SELECT " & _Yearmonth.Name & " FROM " & _TableName & " WHERE ID =" & Id), String)
        End Function

        ''' <summary>
        ''' Î Ã‰Ã“ÂºÂʃâ€Ã£É¨È¡Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€µÃ„ Ã”Â¼Ã•Ã-Â¿Â¡ ÂºÂ¤Â·ÃQuery
        ''' SQL ÃÂ¿Â¼Ã­ÃˆÂ» ÃŠÃ•Â·Â¡ÃÆ’Â¶øų  ÂºÂ¤Â·ÃÃ‡Â¼Ã¶ÃÂ¤Ã‡Ã‘Â´Ã¤ 
        ''' SELECT Compute_Type FROM Table: Salary_Header WHERE ID = Pid
        ''' </summary>
        ''' <returns>Ã”Â¼Ã•Ã-ÃƒĞ Ã–ÂµÂ±â€ </returns>
        Public Function GetComputeType(ByVal Id As Long) As String
            Return CType(E_Data.ExecuteScalar(Nothing, "SELECT " & _ComputeType.Name & " FROM " & _TableName & " WHERE ID =" & Id), String)
        End Function

        ''' <summary>
        ''' Î Ã‰Ã“ÂºÂʃâ€Ã£É¨È¡Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€µÃ„ Ã”Â¼Ã•Ã-Â¿Â¡ ÂºÂ¤Â·ÃQuery
        ''' SQL ÃÂ¿Â¼Ã­ÃˆÂ» ÃŠÃ•Â·Â¡ÃÆ’Â¶øų  ÂºÂ¤Â·ÃÃ‡Â¼Ã¶ÃÂ¤Ã‡Ã‘Â´Ã¤ 
        ''' SELECT Voucher_NO FROM Table: Salary_Header WHERE ID = Pid
        ''' </summary>
        ''' <returns>Ã”Â¼Ã•Ã-ÃƒĞ Ã–ÂµÂ±â€ </returns>
        Public Function GetVoucherNo(ByVal Id As Long) As String
            Return CType(E_Data.ExecuteScalar(Nothing, "SELECT " & _VoucherNo.Name & " FROM " & _TableName & " WHERE ID =" & Id), String)
        End Function

        ''' <summary>
        ''' Î Ã‰Ã“ÂºÂʃâ€Ã£É¨È¡Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€µÃ„ Ã”Â¼Ã•Ã-Â¿Â¡ ÂºÂ¤Â·ÃQuery
        ''' SQL ÃÂ¿Â¼Ã­ÃˆÂ» ÃŠÃ•Â·Â¡ÃÆ’Â¶øų  ÂºÂ¤Â·ÃÃ‡Â¼Ã¶ÃÂ¤Ã‡Ã‘Â´Ã¤ 
        ''' SELECT Status FROM Table: Salary_Header WHERE ID = Pid
        ''' </summary>
        ''' <returns>Ã”Â¼Ã•Ã-ÃƒĞ Ã–ÂµÂ±â€ </returns>
        Public Function GetStatus(ByVal Id As Long) As String
            Return CType(E_Data.ExecuteScalar(Nothing, "SELECT " & _Status.Name & " FROM " & _TableName & " WHERE ID =" & Id), String)
        End Function

        ''' <summary>
        ''' Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€ÂµÃ‰ Ã–Â¸ÃˆĞ¿Â¡ÃŠÂ°ÂµÃ‰ Â¿øŽ≈°øنƒÆ’â€°Æ’â€ºÆ’Â¸ Â°Â¹Â¾Ã•Ã‘ÂºÂ´Ã¤
        ''' SELECT * FROM Table: Salary_HeaderÆ’Â¸ÃˆĞ¿Â¡Å ÃE 
        ''' </summary>
        ''' <returns>Ã”Â¼Ã•Ã-ÃƒĞ Ã–ÂµÂ±â€ </returns>
        Public Function GetInfo(ByVal Id As Long) As DataRow
            Dim DT As DataTable
            DT = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
            If DT.Rows.Count > 0 Then Return DT.Rows(0)
            Return Nothing
        End Function

        ''' <summary>
        ''' Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€ÂµÃ‰ Ã–Â¸ÃˆĞ¿Â¡ÃŠÂ°ÂµÃ‰ Â¿øŽ…Æ’â€°ĞÂ¢Æ’â€°Æ’Å's 
        ''' SELECT * FROM Table: Salary_HeaderÆ’â€°Ã„»¸Í‰Æ’Å’Å¡Å½Å¾Ò¡šĞ¿Â¡Ã
        ''' </summary>
        ''' <returns>Ã”Â¼Ã•Ã-ÃƒĞ Ã–ÂµÂ±â€ </returns>
        Public Function GetInfo(ByVal Condition As String) As DataRow
            Dim DT As DataTable

            DT = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)
            If DT.Rows.Count > 0 Then Return DT.Rows(0)
            Return Nothing
        End Function

        ''' <summary>
        ''' &lt;&gt;Ù¼Ù©Ø›Â¡ ÂºÂ¤Â·ÃÃŒĞ¿ÃÃE Â´Â°Ã„Ã Ã•Ã†ÃŠÃ½Â¾ÃÃ–ÃÃ…Ã€Â¸Â¦ ÃÃ˜Â´ÃÃ‡Ã’Â¼Ã¶ ÃŒĞ¿ÂµÃ‰ Ã”Â¼Ã•Ã-Â³Â»Â¿Â¡ ÃŒĞ¿ÂµÂµÂ·ÃŒ ÂºÂ¤Â·ÃÃ‡Ã‘Â´Ã¤ 
        ''' SELECT Â¿øŽ≈ñ  Columns 
        ''' FROM Table: Salary_Header
        ''' <&Ù¼Ù© >WHERE &lt;Ù¼Ù©Ø›&gt;
        ''' <&Ù¼Ù© >ORDER BY &lt;Ù¼Ù©Ø›&gt;
        ''' </summary>
        ''' <returns>Ã”Â¼Ã•Ã-ÃƒĞ Ã–ÂµÂ±â€ </returns>
        Public Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim <> "", " WHERE  " & Condition, "") & IIf(Order.Trim <> "", " ORDER BY  " & Order, ""))
        End Function

        ''' <summary>
        ''' Table: Salary_HeaderÆ’Â¸ÃˆĞ¿Â¡Å ÃE Â¸Å¾fl’Ã ÃÂ§Â°Â¡ ÂºÂºÂºÆ’ÀºÀô„Â¢
        ''' SELECT isNull(max(Id),1) FROM Table: Salary_Header
        ''' </summary>
        Public Function MAXID() As Long
            Return E_Data.ExecuteScalar(Nothing, " Select ISNULL(MAX(ID),1)  FROM " & _TableName)
        End Function
    End Class

End Class
