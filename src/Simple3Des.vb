Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Triple DES on text, with the key and IV made from the SHA1 hash of the given key text. Cipher
''' text is Base64.
''' </summary>
Public NotInheritable Class Simple3Des
    Private TripleDes As New TripleDESCryptoServiceProvider

    Public Sub New(ByVal key As String)
        ' KeySize \ 8 is the key length in bytes, 24 for the provider's default 192-bit key, which
        ' is longer than the 20-byte SHA1 hash.
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        ' The IV does not depend on the key text, so the same plaintext and key text always give
        ' the same Base64 string.
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub

    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
        Dim hash() As Byte = New SHA1CryptoServiceProvider().ComputeHash(Encoding.Unicode.GetBytes(key))
        ' ReDim Preserve keeps the leading bytes: a length of 8 cuts the 20-byte hash short, and a
        ' length of 24 adds zero bytes at the end.
        ReDim Preserve hash(length - 1)
        Return hash
    End Function

    Public Function EncryptData(ByVal plaintext As String) As String
        Dim plainBytes() As Byte = Encoding.Unicode.GetBytes(plaintext)
        Dim ms As New IO.MemoryStream
        Dim encStream As New CryptoStream(ms, TripleDes.CreateEncryptor(), CryptoStreamMode.Write)
        encStream.Write(plainBytes, 0, plainBytes.Length)
        ' FlushFinalBlock pads and writes the last block; without it ms would lack that block.
        encStream.FlushFinalBlock()
        Return Convert.ToBase64String(ms.ToArray)
    End Function

    '復号できない文字列はNothingを返す
    Public Function DecryptData(ByVal encryptedtext As String) As String
        Try
            ' Bad Base64, a wrong length or bad padding under this key throws, and the Catch turns
            ' that into Nothing.
            Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)
            Dim ms As New IO.MemoryStream
            Dim decStream As New CryptoStream(ms, TripleDes.CreateDecryptor(), CryptoStreamMode.Write)
            decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
            decStream.FlushFinalBlock()
            Return Encoding.Unicode.GetString(ms.ToArray)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
