' Encrypts and decrypts short strings with Rijndael under a key derived from a fixed phrase.
' CreateAlgorithm hashes the phrase with MD5, so both directions use the same 128-bit key.
' CryptString puts a fresh random IV in front of the cipher text and Base64-encodes both together.
' EnCryptString splits that 16-byte IV off again before it decrypts.
Imports System.IO
Imports System.Security.Cryptography

Namespace SecurityCI
    ''' <summary>
    ''' Encrypts the values sent to the CI-Cloud-Portal (web code, customer id, password, mail)
    ''' and decrypts them again. The portal stand-in compiles this same file.
    ''' </summary>
    Public Class CryptEncryptCI
        Private Const sKeyPhrase As String = "<CI_CRYPT_KEY_PHRASE>"

        Private Shared Function CreateAlgorithm() As RijndaelManaged
            Dim myRijndael As New RijndaelManaged
            Using myMd5 As New MD5CryptoServiceProvider
                ' The 16-byte MD5 digest gives a 128-bit key. The default 128-bit block size makes
                ' the IV 16 bytes, which the decrypting side relies on.
                myRijndael.Key = myMd5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(sKeyPhrase))
            End Using
            Return myRijndael
        End Function

        ''' <summary>Encrypts a value for the wire: IV and cipher text, Base64. Empty stays empty.</summary>
        Public Shared Function CryptString(ByVal sPlain As String) As String
            If String.IsNullOrEmpty(sPlain) Then Return String.Empty
            Using myRijndael As RijndaelManaged = CreateAlgorithm()
                myRijndael.GenerateIV()
                Using myMemoryStream As New MemoryStream
                    ' The IV is written unencrypted ahead of the cipher text so the decrypting
                    ' side can read it back. Because each call draws a new IV, the same input
                    ' encrypts differently every time.
                    myMemoryStream.Write(myRijndael.IV, 0, myRijndael.IV.Length)
                    Using myCryptoStream As New CryptoStream(myMemoryStream, myRijndael.CreateEncryptor(), CryptoStreamMode.Write)
                        Dim bPlain() As Byte = System.Text.Encoding.UTF8.GetBytes(sPlain)
                        myCryptoStream.Write(bPlain, 0, bPlain.Length)
                        ' Writes the padded last block before the buffer is read. Example: 5 plain
                        ' bytes give 16 IV bytes plus one 16-byte block, 32 bytes in all, or 44
                        ' Base64 characters.
                        myCryptoStream.FlushFinalBlock()
                        Return Convert.ToBase64String(myMemoryStream.ToArray())
                    End Using
                End Using
            End Using
        End Function

        ''' <summary>The inverse of CryptString. Empty stays empty.</summary>
        Public Shared Function EnCryptString(ByVal sCrypted As String) As String
            If String.IsNullOrEmpty(sCrypted) Then Return String.Empty
            ' Malformed Base64 throws here, and input shorter than 16 bytes fails in Array.Copy. A
            ' wrong key or damaged data can make TransformFinalBlock throw on bad padding.
            Dim cipherText() As Byte = Convert.FromBase64String(sCrypted)
            Using myRijndael As RijndaelManaged = CreateAlgorithm()
                Dim myIV(15) As Byte
                Array.Copy(cipherText, myIV, myIV.Length)
                myRijndael.IV = myIV
                Using myDecryptor As ICryptoTransform = myRijndael.CreateDecryptor()
                    Dim bPlain() As Byte = myDecryptor.TransformFinalBlock(cipherText, myIV.Length, cipherText.Length - myIV.Length)
                    Return System.Text.Encoding.UTF8.GetString(bPlain)
                End Using
            End Using
        End Function
    End Class
End Namespace
