Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' Turns strings into Base64 text of TripleDES ciphertext and back, using one fixed key and IV held
''' on each instance. The shared entry points each create a fresh instance and call its private
''' methods. enc_true and dec_true always transform, while enc and dec return the text unchanged
''' unless database.database_encryted equals "true". Encrypt and Decrypt both push bytes through a
''' CryptoStream into a MemoryStream and copy the buffered result out, with text carried as UTF-8.
''' </summary>
Public Class EncryptTextClass
    ' Replace with the application's own key and IV.
    Private key As Byte() = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, _
                 13, 14, 15, 16, 17, 18, 19, 20, 21, _
                 22, 23, 24}
    ''' <summary>
    ''' The 24-byte key selects three-key TripleDES and the 8-byte IV matches its block size; every
    ''' encryptor and decryptor is built from these two arrays.
    ''' </summary>
    Private iv As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
    Public Shared Function enc_true(ByVal plainText As String) As String
        Dim ClassObj As New EncryptTextClass
        ' Base64 lets the raw ciphertext bytes be stored or passed as ordinary text.
        Return Convert.ToBase64String(ClassObj.Encrypt(plainText))
    End Function
    Public Shared Function dec_true(ByVal plainText As String) As String
        Dim ClassObj As New EncryptTextClass
        ' Invalid Base64 input throws FormatException before any decryption happens.
        Return ClassObj.Decrypt(Convert.FromBase64String(plainText))
    End Function
    Public Shared Function enc(ByVal inputtext As String) As String
        Dim ClassObj As New EncryptTextClass
        Return ClassObj.EncryptedText(inputtext)
    End Function
    Public Shared Function dec(ByVal inputtext As String) As String
        Dim ClassObj As New EncryptTextClass
        Return ClassObj.DecryptedText(inputtext)
    End Function

    Private Function EncryptedText(ByVal plainText As String) As String
        Dim resltstr As String = plainText
        ' This is an exact, case-sensitive match, so a value of "True" leaves the text
        ' unencrypted.
        If database.database_encryted = "true" Then
            resltstr = Convert.ToBase64String(Encrypt(plainText))
        End If
        Return resltstr
    End Function
    Private Function Encrypt(ByVal plainText As String) As Byte()
        Dim Bytesbuff As Byte()
        Dim desObj As TripleDESCryptoServiceProvider
        Dim cryptoTransform As ICryptoTransform
        Dim memstram As MemoryStream
        Dim cryptostream As CryptoStream
        Dim u8encoder As New UTF8Encoding
        Bytesbuff = u8encoder.GetBytes(plainText)
        desObj = New TripleDESCryptoServiceProvider
        cryptoTransform = desObj.CreateEncryptor(Me.key, Me.iv)
        memstram = New MemoryStream
        cryptostream = New CryptoStream(memstram, cryptoTransform, CryptoStreamMode.Write)
        cryptostream.Write(Bytesbuff, 0, Bytesbuff.Length)
        ' FlushFinalBlock pads the last block (PKCS7 by default), rounding output up to a multiple
        ' of 8. For example, 5 UTF-8 bytes become 8 and 8 bytes become 16.
        cryptostream.FlushFinalBlock()
        ' Writing left the position at the end, so without this rewind Read would copy nothing.
        memstram.Position = 0
        ' VB array bounds give the upper index, hence Length - 1.
        Dim encrypted(CInt(memstram.Length - 1)) As Byte
        memstram.Read(encrypted, 0, CInt(memstram.Length))
        cryptostream.Close()
        Return encrypted
    End Function

    Private Function DecryptedText(ByVal plainText As String) As String
        Dim resltstr As String = plainText
        If database.database_encryted = "true" Then
            resltstr = Decrypt(Convert.FromBase64String(plainText))
        End If
        Return resltstr
    End Function
    Private Function Decrypt(ByVal inputInBytes As Byte()) As String
        Dim u8encoder As New UTF8Encoding
        Dim desObj As TripleDESCryptoServiceProvider
        Dim cryptoTransform As ICryptoTransform
        Dim memstram As MemoryStream
        Dim cryptostream As CryptoStream
        desObj = New TripleDESCryptoServiceProvider
        cryptoTransform = desObj.CreateDecryptor(Me.key, Me.iv)
        memstram = New MemoryStream
        cryptostream = New CryptoStream(memstram, cryptoTransform, CryptoStreamMode.Write)
        cryptostream.Write(inputInBytes, 0, inputInBytes.Length)
        ' Here FlushFinalBlock checks and removes padding, so a wrong key or altered bytes usually
        ' raise CryptographicException.
        cryptostream.FlushFinalBlock()
        memstram.Position = 0
        ' An empty plaintext decrypts to length 0, giving bound -1, an empty array and an empty
        ' result string.
        Dim decrypted(CInt(memstram.Length - 1)) As Byte
        memstram.Read(decrypted, 0, CInt(memstram.Length))
        cryptostream.Close()
        Dim u8decoder As New UTF8Encoding
        Return u8decoder.GetString(decrypted)
    End Function

    Private Sub ConvertByteArrayToString()
        Dim source() As Byte = {0, 100, 200, 255, 5}
        Dim encodedString As String = Convert.ToBase64String(source)
    End Sub

    Private Sub ConvertStringToByte()
        Dim stringSample As String = "This is an original string"
        Dim byteArrayFromString() As Byte = System.Text.Encoding.UTF8.GetBytes(stringSample)
    End Sub
End Class
