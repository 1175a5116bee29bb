' Stands in for the maker's Kozai_UserMath.dll, which is licence-protected and cannot be had.
''' <summary>
''' TripleDES string round trip (Base64 text). The 24-byte key and the 8-byte IV are the first 24
''' and the last 8 bytes of the SHA-256 hash of the key string.
''' </summary>
Public Class Simple3Des
    Private Des As TripleDES = TripleDES.Create()

    Public Sub New(ByVal key As String)
        Dim hash() As Byte
        Using sha As SHA256 = SHA256.Create()
            hash = sha.ComputeHash(Encoding.UTF8.GetBytes(key))
        End Using
        Dim k(23) As Byte
        Dim iv(7) As Byte
        Array.Copy(hash, 0, k, 0, 24)
        Array.Copy(hash, 24, iv, 0, 8)
        Des.Key = k
        Des.IV = iv
    End Sub

    Public Function EncryptData(ByVal plain As String) As String
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(plain)
        Using enc As ICryptoTransform = Des.CreateEncryptor()
            Return Convert.ToBase64String(enc.TransformFinalBlock(bytes, 0, bytes.Length))
        End Using
    End Function

    Public Function DecryptData(ByVal encrypted As String) As String
        Dim bytes() As Byte = Convert.FromBase64String(encrypted)
        Using dec As ICryptoTransform = Des.CreateDecryptor()
            Return Encoding.UTF8.GetString(dec.TransformFinalBlock(bytes, 0, bytes.Length))
        End Using
    End Function

End Class
