' Stand-in for the NCiphers library (no registry serves it): only the members that
' AES_Decrypt calls, doing the work with the framework's AES.
Namespace NCiphers.Ciphers

    Public Enum CipherBlockMode
        CTR
    End Enum

    Public Class AES

        Public Property Mode As CipherBlockMode

        ''' <summary>
        ''' Decrypts data in CTR mode: XORs the data with the encryption of the IV taken as a
        ''' 128-bit big-endian counter, one more for each 16-byte block.
        ''' </summary>
        Public Function DecryptBytes(data As Byte(), key As Byte(), iv As Byte()) As Byte()
            Using cipher As Global.System.Security.Cryptography.Aes = Global.System.Security.Cryptography.Aes.Create()
                cipher.Key = key
                cipher.Padding = PaddingMode.None
                cipher.Mode = CipherMode.ECB
                Dim counter As Byte() = CType(iv.Clone(), Byte())
                Dim keyStream(15) As Byte
                Dim result(data.Length - 1) As Byte
                Using encryptor As ICryptoTransform = cipher.CreateEncryptor()
                    For block As Integer = 0 To data.Length - 1 Step 16
                        encryptor.TransformBlock(counter, 0, 16, keyStream, 0)
                        For i As Integer = block To Math.Min(block + 15, data.Length - 1)
                            result(i) = data(i) Xor keyStream(i - block)
                        Next
                        ' Adds one to the counter, carrying from the last byte towards the first.
                        For i As Integer = 15 To 0 Step -1
                            counter(i) = CByte((counter(i) + 1) And &HFF)
                            If counter(i) <> 0 Then Exit For
                        Next
                    Next
                End Using
                Return result
            End Using
        End Function
    End Class
End Namespace
