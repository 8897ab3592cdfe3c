''' <summary>
''' Holds the fixed keys used with a shared zCrypto object for DES string encryption and decryption,
''' which other modules call (MdlsBackUP decrypts the stored backup password with Encript_Back). It
''' also sets up the startup lock check and records an accepted serial in the database.
''' </summary>
Module MdlsLock

    Private LockCode, HardCode As String
    Public Encript_DB_Pass As String = "@*($&*(%^)@#%"
    Public Encript_Pass As String = "()*)&56236127E!"
    Public Encript_User As String = "&*())HB@#LSA54"
    Public Encript_Level As String = "LVL$#@!Y"
    Public Encript_Back As String = "^&GHNJ@#$%@$%"

    Public ID_SYS As Long = 1
    Public ID_SYS_TMP As Long = 110

    ''' <summary>
    ''' The shared zCrypto object is reset to DES, HEX and this key on every call, since earlier
    ''' calls may have changed it. A Nothing input is treated as an empty string. If encryption
    ''' fails, the exception message is returned in place of cipher text.
    ''' </summary>
    Public Function Mdl_EncryptStr(ByVal InputStr As String, ByVal KeyWord As String) As String
        zCrypto.Encoding = zCrypto.EncodingType.HEX
        zCrypto.EncryptionAlgorithm = zCrypto.Algorithm.DES
        zCrypto.Key = KeyWord
        If InputStr = Nothing Then InputStr = ""
        If zCrypto.EncryptString(InputStr) Then
            Return zCrypto.Content

        Else
            Return zCrypto.CryptoException.Message
        End If
    End Function

    ''' <summary>
    ''' Decrypting uses the same settings that Mdl_EncryptStr uses. If decryption fails, the
    ''' exception message is returned in place of plain text.
    ''' </summary>
    Public Function Mdl_DecryptStr(ByVal InputStr As String, ByVal KeyWord As String) As String
        zCrypto.Encoding = zCrypto.EncodingType.HEX
        zCrypto.EncryptionAlgorithm = zCrypto.Algorithm.DES
        zCrypto.Key = KeyWord
        zCrypto.Content = InputStr
        If zCrypto.DecryptString Then
            Return zCrypto.Content
        Else
            Return zCrypto.CryptoException.Message
        End If
    End Function

    Public Function Mdl_LockLoad(ByVal Meform As Form) As Boolean
        ID_SYS = 1
        Randomize()
        ' The text of ID_SYS is joined to the random value and converted to Long. For example,
        ' with ID_SYS 1 and a random part of 12345.678, the result is "112345.678", which rounds
        ' to 112346.
        ID_SYS_TMP = ID_SYS & (Rnd() * 100000)
        IS_Debug_MSG("Mdl_LockLoad" & ID_SYS_TMP)
        ' The lock dialog is reached only when ID_SYS is zero.
        If ID_SYS Then Return True
        If frm_ST_Lock.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Function
        Return True

    End Function

    Public Sub Mdl_LockOK(ByVal meform As Form, ByVal StrSerialId As String)
        ' Stores the serial with its quotes doubled; newid() gives each row a new GUID in idsys.
        Mdl_DB_Sql_Command(meform, "Insert Into sysobj (sysob,idsys) values('" & Replace(StrSerialId, "'", "''") & "',newid())", True, "")
    End Sub
End Module
