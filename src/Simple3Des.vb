Imports System.Security.Cryptography
Imports System.Text

'Triple DES over strings, with key and IV derived from a key string. The same text and key
'always give the same cipher text, so an encrypted password can be looked up in SQL.
Public NotInheritable Class Simple3Des
    Private ReadOnly tripleDes As New TripleDESCryptoServiceProvider()

    Public Sub New(ByVal key As String)
        tripleDes.Key = Derive(key, tripleDes.KeySize \ 8)
        tripleDes.IV = Derive(key, tripleDes.BlockSize \ 8)
    End Sub

    'the first bytes of the key string's SHA1 hash, zero padded to the length asked for
    Private Shared Function Derive(ByVal key As String, ByVal length As Integer) As Byte()
        Dim hash() As Byte = New SHA1CryptoServiceProvider().ComputeHash(Encoding.Unicode.GetBytes(key))
        ReDim Preserve hash(length - 1)
        Return hash
    End Function

    'plain text in, Base64 cipher text out
    Public Function EncryptData(ByVal plaintext As String) As String
        Dim plain() As Byte = Encoding.Unicode.GetBytes(plaintext)
        Return Convert.ToBase64String(tripleDes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length))
    End Function

    'Base64 cipher text in, plain text out; another key throws CryptographicException
    Public Function DecryptData(ByVal encryptedtext As String) As String
        Dim cipher() As Byte = Convert.FromBase64String(encryptedtext)
        Return Encoding.Unicode.GetString(tripleDes.CreateDecryptor().TransformFinalBlock(cipher, 0, cipher.Length))
    End Function
End Class
