Imports System.Security.Cryptography
''' <summary>
''' TripleDES string encryption: the key and IV are SHA1 hashes of the key string (and of ""),
''' cut or zero-padded to size; the cipher text is Base64.
''' </summary>
Public NotInheritable Class Simple3Des
    Private TripleDes As New TripleDESCryptoServiceProvider
    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
        Dim hash() As Byte = New SHA1CryptoServiceProvider().ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
        ReDim Preserve hash(length - 1)
        Return hash
    End Function
    Sub New(ByVal key As String)
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub
    Private Function Transform(ByVal data() As Byte, ByVal t As ICryptoTransform) As Byte()
        Dim ms As New System.IO.MemoryStream
        Dim cs As New CryptoStream(ms, t, CryptoStreamMode.Write)
        cs.Write(data, 0, data.Length)
        cs.FlushFinalBlock()
        Return ms.ToArray
    End Function
    Public Function EncryptData(ByVal plaintext As String) As String
        Return Convert.ToBase64String(Transform(System.Text.Encoding.Unicode.GetBytes(plaintext), TripleDes.CreateEncryptor()))
    End Function
    Public Function DecryptData(ByVal encryptedtext As String) As String
        Return System.Text.Encoding.Unicode.GetString(Transform(Convert.FromBase64String(encryptedtext), TripleDes.CreateDecryptor()))
    End Function
End Class
