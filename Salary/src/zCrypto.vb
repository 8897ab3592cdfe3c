Imports System.Security.Cryptography

''' <summary>
''' رمزنگاری DES متن ها با خروجی هگز (کلید: هشت بایت اول MD5 کلید، همان برای IV)
''' </summary>
Public Class zCrypto
    Public Enum EncodingType
        HEX
    End Enum
    Public Enum Algorithm
        DES
    End Enum

    Public Shared Encoding As EncodingType = EncodingType.HEX
    Public Shared EncryptionAlgorithm As Algorithm = Algorithm.DES
    ''' <summary>
    ''' Mdl_Des hashes the Key again on every call, so a new value takes effect at the next encrypt
    ''' or decrypt.
    ''' </summary>
    Public Shared Key As String = ""
    ''' <summary>
    ''' One shared value serves as both output and input: EncryptString leaves the hex text here,
    ''' and DecryptString reads hex from here and replaces it with the plain text.
    ''' </summary>
    Public Shared Content As String = ""
    ''' <summary>
    ''' Holds the last failure only; a successful call does not clear it.
    ''' </summary>
    Public Shared CryptoException As Exception

    Private Shared Function Mdl_Des() As DESCryptoServiceProvider
        Dim xKey(7) As Byte
        ' Only the first 8 of the hash's 16 bytes are kept, which is the DES key length.
        Array.Copy(MD5.Create.ComputeHash(System.Text.Encoding.UTF8.GetBytes(Key)), xKey, 8)
        Return New DESCryptoServiceProvider With {.Key = xKey, .IV = xKey, .Mode = CipherMode.CBC, .Padding = PaddingMode.PKCS7}
    End Function

    Public Shared Function EncryptString(ByVal InputStr As String) As Boolean
        Try
            Dim xByte() As Byte = System.Text.Encoding.UTF8.GetBytes(InputStr)
            ' PKCS7 always adds padding, e.g. 5 input bytes become 8 and 8 become 16.
            xByte = Mdl_Des.CreateEncryptor.TransformFinalBlock(xByte, 0, xByte.Length)
            ' Every byte becomes two uppercase hex digits once the dashes are removed, e.g. 8
            ' bytes give 16 characters.
            Content = BitConverter.ToString(xByte).Replace("-", "")
            Return True
        Catch ex As Exception
            CryptoException = ex
            Return False
        End Try
    End Function

    Public Shared Function DecryptString() As Boolean
        Try
            ' Integer division sizes the array, e.g. 32 characters give 16 bytes; for an odd
            ' length the last character is dropped.
            Dim xByte(Content.Length \ 2 - 1) As Byte
            For I = 0 To xByte.Length - 1
                ' A non-hex pair throws here, and the catch returns False with the exception
                ' stored.
                xByte(I) = Convert.ToByte(Content.Substring(I * 2, 2), 16)
            Next
            ' A wrong key or cut text usually fails the padding check here and ends in the same
            ' False result.
            xByte = Mdl_Des.CreateDecryptor.TransformFinalBlock(xByte, 0, xByte.Length)
            Content = System.Text.Encoding.UTF8.GetString(xByte)
            Return True
        Catch ex As Exception
            CryptoException = ex
            Return False
        End Try
    End Function
End Class
