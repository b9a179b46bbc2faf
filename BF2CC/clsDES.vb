Imports Microsoft.Win32
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Wraps a DES provider with a SHA-1-derived key so strings become Base64 ciphertext and back; each
''' failure is rethrown as an ApplicationException with a short message.
''' </summary>
Public Class clsDES
    Inherits ApplicationException
    Private mKey As String
    ''' <summary>
    ''' Fixed 8-byte IV used by both the encryptor and the decryptor; text encrypted with one vector
    ''' decrypts only with the same vector.
    ''' </summary>
    Private Vector As Byte() = {&H12, &H44, &H16, &HEE, &H88, &H15, &HDD, &H41}
    ''' <summary>
    ''' DES key bytes, filled by the Key setter from the first 8 bytes of a SHA-1 hash.
    ''' </summary>
    Private TheKey(7) As Byte
    Private objDES As New DESCryptoServiceProvider
    Dim arrFiles As String()

    Public Sub New()
        MyBase.new()
    End Sub

    Property Key() As String
        Get
            Key = mKey
        End Get
        Set(ByVal Value As String)
            Dim myKey(7) As Byte, c As Integer
            Dim myEncoding As New ASCIIEncoding()
            c = 0
            Try
                mKey = Value
                ' The buffer holds at least 8 bytes and is zero-padded, so the key "abc" hashes as
                ' 61 62 63 followed by five zero bytes.
                ReDim myKey(Math.Max(7, Value.Length - 1))
                myEncoding.GetBytes(Value, c, Value.Length, myKey, c)
            Catch e As Exception
                Throw New ApplicationException("Key Conversion Error.")
            End Try
            Try
                Dim mySHA1 As New System.Security.Cryptography.SHA1CryptoServiceProvider()
                Dim myHash As Byte()
                ' Only the first 8 of the 20 hash bytes are kept.
                myHash = mySHA1.ComputeHash(myKey)
                For c = 0 To 7
                    TheKey(c) = myHash(c)
                Next
            Catch e As Exception
                Throw New ApplicationException("Hashing Key Error.")
            End Try
        End Set
    End Property

    Public Function StringEncrypt(ByVal strSource As String) As String
        Dim EnOut As New MemoryStream
        Try
            Dim mBytev() As Byte = System.Text.Encoding.UTF8.GetBytes(strSource)
            ' Uses the provider's default CBC mode with PKCS7 padding, so 5 input bytes give 8
            ' cipher bytes (12 Base64 characters) and 8 input bytes give 16 (24 characters).
            Dim encStream As New CryptoStream(EnOut, objDES.CreateEncryptor(TheKey, Vector), CryptoStreamMode.Write)
            encStream.Write(mBytev, 0, mBytev.Length)
            encStream.FlushFinalBlock()
            Return Convert.ToBase64String(EnOut.ToArray)
        Catch ex As Exception
            Throw New ApplicationException("String encryption Error.")
        End Try

    End Function

    Public Function StringDecrypt(ByVal strSource As String) As String
        Dim DeOut As New MemoryStream
        Dim Enc As Encoding = System.Text.Encoding.UTF8
        Try
            Dim mBytev() As Byte = Convert.FromBase64String(strSource)
            ' Mirrors StringEncrypt with the same key and vector; bad Base64 or padding that fails
            ' to validate ends in the generic decryption error.
            Dim decStream As New CryptoStream(DeOut, objDES.CreateDecryptor(TheKey, Vector), CryptoStreamMode.Write)
            decStream.Write(mBytev, 0, mBytev.Length)
            decStream.FlushFinalBlock()
            Return Enc.GetString(DeOut.ToArray)
        Catch ex As Exception
            Throw New ApplicationException("String decryption Error.")
        End Try
    End Function

    Private Function GetFileContents(ByVal FullPath As String) As String
        Dim strContents As String
        Dim objReader As StreamReader
        Try
            objReader = New StreamReader(FullPath)
            Try
                strContents = objReader.ReadToEnd()
            Finally
                ' Finally closes the file even when reading fails.
                objReader.Close()
            End Try
            Return strContents
        Catch Ex As Exception
            Throw New ApplicationException("Read Input File Error.")
        End Try
    End Function

    Private Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String) As Boolean
        Dim bAns As Boolean = False
        Dim objReader As StreamWriter
        Try
            ' This constructor replaces any existing file at FullPath.
            objReader = New StreamWriter(FullPath)
            Try
                objReader.Write(strData)
            Finally
                objReader.Close()
            End Try
            bAns = True
        Catch Ex As Exception
            Throw New ApplicationException("Write Ouput File Error.")
        End Try
        ' Failures throw, so callers get True or an exception.
        Return bAns
    End Function
End Class
