' Holds shared state, including the isLocal and isConnectTestSystem flags that WebRequestBase uses
' to pick its host, plus password helpers. PassWordCrypt encrypts with Rijndael under an
' MD5-derived key and emits Base64 of a random 16-byte IV followed by the ciphertext.
' PassWordEnCrypt reverses that layout, picks its key phrase from mySettings.INI_Version, and on
' failure falls back to PassWordEnCryptOld.
Imports System.IO
Imports System.Security.Cryptography

Module modBase
    Public mySettings As clsCISignSettings
    Public isLocal As Boolean = False
    Public isConnectTestSystem As Boolean = False
    Public PathForOpen As String = String.Empty

    Public Function PassWordEnCrypt(ByVal PassCrypted As String) As String

        ' In VB, Nothing compares equal to String.Empty, so Nothing also returns empty here
        ' without any decryption.
        If PassCrypted = String.Empty Then Return String.Empty

        Try

            Dim myRijndael As New System.Security.Cryptography.RijndaelManaged

            Dim ivSize As Integer = 16

            Dim myMd5 As New MD5CryptoServiceProvider
            Dim txtKey As Byte()
            ' INI_Version below 6 selects the legacy phrase; version 6 or higher, or no loaded
            ' settings, selects the current phrase. MD5 gives 16 bytes, so the key is 128-bit.
            If mySettings IsNot Nothing Then
                If mySettings.INI_Version < 6 Then
                    txtKey = myMd5.ComputeHash(System.Text.Encoding.UTF8.GetBytes("<LEGACY_KEY_PHRASE>"))
                Else
                    txtKey = myMd5.ComputeHash(System.Text.Encoding.UTF8.GetBytes("<KEY_PHRASE>"))
                End If
            Else
                txtKey = myMd5.ComputeHash(System.Text.Encoding.UTF8.GetBytes("<KEY_PHRASE>"))
            End If

            myMd5.Clear()

            Dim cipherText As Byte() = Convert.FromBase64String(PassCrypted)
            Dim myMemoryStream As New System.IO.MemoryStream(cipherText)

            Dim myIV(15) As Byte
            myMemoryStream.Read(myIV, 0, ivSize)
            myRijndael.IV = myIV

            myRijndael.Key = txtKey

            Dim myCryptoStream As New System.Security.Cryptography.CryptoStream(myMemoryStream, myRijndael.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Read)
            ' VB array bounds are upper indexes, so this buffer holds Length - 15 bytes, one more
            ' than the ciphertext after the IV. For a 48-byte input that is 33 bytes for 32 cipher
            ' bytes, which is enough because removing padding only shrinks the data.
            Dim plainTextArray(CInt(myMemoryStream.Length) - ivSize) As Byte
            Dim len As Integer = myCryptoStream.Read(plainTextArray, 0, plainTextArray.Length)

            ' Only len bytes are decoded, so the unused tail of the buffer adds no characters.
            Dim Password As String = System.Text.Encoding.UTF8.GetString(plainTextArray, 0, len)

            myCryptoStream.Close()
            myRijndael.Clear()

            Return Password

        Catch ex As Exception
            WriteToEventLog("PassWordEnCrypt - TRY to use Old..." + "   " + "Save CI-Sign Configuration in New Version!" + ex.ToString(), EventLogEntryType.Error)
            ' Any failure, such as bad Base64 or a padding error, is retried with the legacy key.
            ' That fallback returns empty on failure, so callers get an empty string, not an
            ' exception.
            Return PassWordEnCryptOld(PassCrypted)
        End Try

    End Function

    Public Function PassWordEnCryptOld(ByVal PassCrypted As String) As String

        If PassCrypted = String.Empty Then Return String.Empty

        Try

            Dim myRijndael As New System.Security.Cryptography.RijndaelManaged
            Dim ivSize As Integer = 16

            Dim myMd5 As New MD5CryptoServiceProvider
            Dim txtKey = myMd5.ComputeHash(System.Text.Encoding.UTF8.GetBytes("<LEGACY_KEY_PHRASE>"))
            myMd5.Clear()

            Dim cipherText As Byte() = Convert.FromBase64String(PassCrypted)
            Dim myMemoryStream As New System.IO.MemoryStream(cipherText)

            Dim myIV(15) As Byte
            myMemoryStream.Read(myIV, 0, ivSize)
            myRijndael.IV = myIV

            myRijndael.Key = txtKey

            Dim myCryptoStream As New System.Security.Cryptography.CryptoStream(myMemoryStream, myRijndael.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Read)
            Dim plainTextArray(CInt(myMemoryStream.Length) - ivSize) As Byte
            Dim len As Integer = myCryptoStream.Read(plainTextArray, 0, plainTextArray.Length)

            Dim Password As String = System.Text.Encoding.UTF8.GetString(plainTextArray, 0, len)

            myCryptoStream.Close()
            myRijndael.Clear()

            Return Password

        Catch ex As Exception
            WriteToEventLog("ERROR PassWordEnCryptOLD - Save CI-Sign Configuration in New Version!" + ex.ToString(), EventLogEntryType.Error)
            Return String.Empty
        End Try

    End Function

    ''' <summary>
    ''' Encrypts with the current phrase every time, so PassWordEnCrypt reads the output back only
    ''' when settings are absent or INI_Version is 6 or higher. A new IV per call makes equal inputs
    ''' give different outputs.
    ''' </summary>
    Public Function PassWordCrypt(ByVal PassEnCrypted As String) As String
        Dim PassKey As String = ""
        Dim myRijndael As New RijndaelManaged
        Dim myMd5 As New MD5CryptoServiceProvider
        Dim txtKey As Byte()
        txtKey = myMd5.ComputeHash(System.Text.Encoding.UTF8.GetBytes("<KEY_PHRASE>"))
        myMd5.Clear()

        myRijndael.Key = txtKey
        myRijndael.GenerateIV()
        Dim vi() As Byte = myRijndael.IV()

        Dim myMemoryStream As New MemoryStream
        myMemoryStream.Write(vi, 0, vi.Length)
        Dim myCryptoStream As New CryptoStream(myMemoryStream, myRijndael.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
        Dim bPassWorde() As Byte = System.Text.Encoding.UTF8.GetBytes(PassEnCrypted)
        myCryptoStream.Write(bPassWorde, 0, bPassWorde.Length)
        ' FlushFinalBlock writes the padded last block before ToArray; without it, the output
        ' would lack its final block.
        myCryptoStream.FlushFinalBlock()
        PassKey = Convert.ToBase64String(myMemoryStream.ToArray())

        myCryptoStream.Close()
        myRijndael.Clear()
        Return PassKey
    End Function
End Module
