Imports System.IO
Imports System.Security.Cryptography
Imports System.Text


Module basKeyGen

    ' 24-byte master key
    Public GB_Master_Key() As Byte = New Byte(23) {}


    ' Use this code to encrypt a string. 
    Public Function EnCryptNow(ByVal Mytext As String, ByVal MyKey As Byte()) As String

        ' Any failure, such as a key of invalid length, is shown in a message box and becomes an
        ' empty string; a real result is never empty, because even empty text encrypts to one
        ' padded 16-byte block, or 24 Base64 characters.
        Try

            Dim crypto As ICrypto = New Rijndael(MyKey)

            Dim strEncrypt As String = crypto.Encrypt(Mytext)

            Return strEncrypt
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Encryption Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try

    End Function

    Public Function DeCryptNow(ByVal Mytext As String, ByVal MyKey As Byte()) As String

        ' Unlike EnCryptNow this fails silently: bad Base64, a wrong key or bad padding all return
        ' an empty string.
        Try

            Dim crypto As ICrypto = New Rijndael(MyKey)

            Dim strDecrypt As String = crypto.Decrypt(Mytext)

            Return strDecrypt
        Catch ex As Exception
            Return ""
        End Try

    End Function

    Public Interface ICrypto

        Function BlockSize() As Integer
        Function KeySize() As Integer
        Function Encrypt(ByVal data As String) As String
        Function Decrypt(ByVal data As String) As String
    End Interface

End Module

''' <summary>
''' Uses RijndaelManaged defaults (128-bit blocks, CBC, PKCS7 padding) with the caller's key and a
''' fixed 16-byte IV, so equal key and text always give equal ciphertext.
''' </summary>
Public Class Rijndael
    Implements ICrypto
    Private _iv() As Byte = New Byte() {&H53, &H47, &H1A, &H3A, &H36, &H23, &H16, &HB, &H53, &H47, &H1A, &H3A, &H36, &H23, &H16, &HC}
    Private _key() As Byte

    Public Function BlockSize() As Integer Implements ICrypto.BlockSize
        Dim rj As New RijndaelManaged
        Return rj.BlockSize
    End Function

    ''' <summary>
    ''' Reports a fresh instance's default of 256 bits, not the size of _key; the size in use comes
    ''' from the key array given to CreateEncryptor or CreateDecryptor.
    ''' </summary>
    Public Function KeySize() As Integer Implements ICrypto.KeySize
        Dim rj As New RijndaelManaged
        Return rj.KeySize
    End Function


    Public Function Decrypt(ByVal data As String) As String Implements ICrypto.Decrypt
        Try


            Dim cryptogram() As Byte = Convert.FromBase64String(data)
            Dim ms As New MemoryStream(cryptogram, 0, cryptogram.Length)
            Dim rj As New RijndaelManaged

            ' StreamReader decodes the plaintext as UTF-8 by default, matching the UTF8Encoding
            ' used in Encrypt.
            Dim cs As New CryptoStream(ms, rj.CreateDecryptor(_key, _iv), CryptoStreamMode.Read)
            Dim sr As New StreamReader(cs)

            Return sr.ReadToEnd

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    Public Function Encrypt(ByVal data As String) As String Implements ICrypto.Encrypt

        Try

            Dim utf As New UTF8Encoding
            Dim plain() As Byte = utf.GetBytes(data)
            Dim ms As New MemoryStream
            Dim rj As New RijndaelManaged

            Dim cs As New CryptoStream(ms, rj.CreateEncryptor(_key, _iv), CryptoStreamMode.Write)
            cs.Write(plain, 0, plain.Length)
            ' Pads and writes the last block; without it a 5-byte input would leave nothing in ms
            ' instead of 16 bytes.
            cs.FlushFinalBlock()

            ' GetBuffer returns the whole backing array, which can be longer than the data, so
            ' only ms.Length bytes are encoded.
            Return Convert.ToBase64String(ms.GetBuffer, 0, CInt(ms.Length))

        Catch ex As Exception
            Throw ex

        End Try

    End Function

    Public Sub New(ByVal Key() As Byte)
        _key = Key
    End Sub

End Class
