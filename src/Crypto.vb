' Encrypts and decrypts whole byte arrays with TripleDES. Encrypt and Decrypt differ only in the
' direction flag they pass to one shared transform, and ReadFileToByteArray supplies a file's
' bytes to them.
Namespace Pinkie
''' <summary>
''' TripleDES encryption with keys of 16 characters and IVs of 8, taken as UTF-8 bytes.
''' </summary>
Public Class Crypto

    Public Function Encrypt(ByVal data As Byte(), ByVal key As String, ByVal iv As String) As Byte()
        Return transform(data, key, iv, True)
    End Function

    Public Function Decrypt(ByVal data As Byte(), ByVal key As String, ByVal iv As String) As Byte()
        Return transform(data, key, iv, False)
    End Function

    Private Function transform(ByVal data As Byte(), ByVal key As String, ByVal iv As String, ByVal encrypting As Boolean) As Byte()
        Using tdes As New TripleDESCryptoServiceProvider
            ' Key and IV are the UTF-8 bytes of the strings. The key must give 16 or 24 bytes and
            ' the IV 8, or these setters throw; a 16-character ASCII key gives 16 bytes.
            tdes.Key = Encoding.UTF8.GetBytes(key)
            tdes.IV = Encoding.UTF8.GetBytes(iv)
            Dim cryptor As ICryptoTransform = If(encrypting, tdes.CreateEncryptor, tdes.CreateDecryptor)
            ' The whole array goes through in one call. The provider's default padding is added
            ' when encrypting and checked when decrypting.
            Return cryptor.TransformFinalBlock(data, 0, data.Length)
        End Using
    End Function

    Public Function ReadFileToByteArray(ByVal path As String) As Byte()
        Return File.ReadAllBytes(path)
    End Function
End Class
End Namespace
