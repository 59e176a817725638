''' <summary>
''' Triple DES in CBC mode for the entries of crPW.txt. The key and the IV are both cut from a
''' SHA-256 hash of the PIN, and the encrypted bytes are written as Base64 text.
''' </summary>
Public NotInheritable Class Simple3Des
    Private TripleDes As New System.Security.Cryptography.TripleDESCryptoServiceProvider

    Sub New(ByVal key As String)
        Dim hash() As Byte = New System.Security.Cryptography.SHA256Managed().ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
        TripleDes.Mode = System.Security.Cryptography.CipherMode.CBC
        TripleDes.Key = hash.Take(TripleDes.KeySize \ 8).ToArray()
        TripleDes.IV = hash.Take(TripleDes.BlockSize \ 8).ToArray()
    End Sub

    Public Function EncryptData(ByVal plaintext As String) As String
        Dim plaintextBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(plaintext)
        Return Convert.ToBase64String(TripleDes.CreateEncryptor().TransformFinalBlock(plaintextBytes, 0, plaintextBytes.Length))
    End Function

    Public Function DecryptData(ByVal encryptedtext As String) As String
        Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)
        Return System.Text.Encoding.Unicode.GetString(TripleDes.CreateDecryptor().TransformFinalBlock(encryptedBytes, 0, encryptedBytes.Length))
    End Function
End Class
