Module Module1
    ''' <summary>
    ''' Encrypts and decrypts .pbf books: Rijndael with a key derived from the pass phrase and
    ''' the init vector's 16 characters as the IV; the cipher text is Base64.
    ''' </summary>
    Public Class RijndaelEnhanced
        Private ReadOnly mKey As Byte()
        Private ReadOnly mIV As Byte()

        Public Sub New(ByVal passPhrase As String, ByVal initVector As String)
            Using sha As SHA256 = SHA256.Create()
                mKey = sha.ComputeHash(Encoding.UTF8.GetBytes(passPhrase))
            End Using
            mIV = Encoding.ASCII.GetBytes(initVector)
        End Sub

        Public Function Encrypt(ByVal plainText As String) As String
            Dim data As Byte() = Encoding.UTF8.GetBytes(plainText)
            Using alg As New RijndaelManaged()
                Using enc As ICryptoTransform = alg.CreateEncryptor(mKey, mIV)
                    Return Convert.ToBase64String(enc.TransformFinalBlock(data, 0, data.Length))
                End Using
            End Using
        End Function

        Public Function Decrypt(ByVal cipherText As String) As String
            Dim data As Byte() = Convert.FromBase64String(cipherText)
            Using alg As New RijndaelManaged()
                Using dec As ICryptoTransform = alg.CreateDecryptor(mKey, mIV)
                    Return Encoding.UTF8.GetString(dec.TransformFinalBlock(data, 0, data.Length))
                End Using
            End Using
        End Function
    End Class
End Module
