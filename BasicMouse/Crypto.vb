#Region " Imports "
Imports System.Security.Cryptography
#End Region

''' <summary>
''' Encrypts the values that the program keeps in its files (install.xml, the PWORD setting of
''' BasicMouseCFG.xml) and turns them into hex text and back. AES with a key derived from the
''' key text; an encrypted value is its random IV followed by the cipher text.
''' </summary>
Public Class Crypto

#Region " Declarations "
    ' Fixed salt and round count: the same key text must always give the same AES key, or
    ' values written earlier could no longer be read.
    Private Shared ReadOnly KeySalt As Byte() = {&H42, &H61, &H73, &H69, &H63, &H4D, &H6F, &H75, &H73, &H65}
    Private Const KeyRounds As Integer = 1000
    Private Const IVLength As Integer = 16
#End Region

#Region " Encrypt / Decrypt "
    ''' <summary>
    ''' Encrypts data with the key text. Empty data gives an empty result, so an empty value
    ''' is written and read back as empty.
    ''' </summary>
    Public Shared Function Encrypt(ByVal key As String, ByVal data As Byte()) As Byte()
        If data Is Nothing OrElse data.Length = 0 Then Return New Byte() {}
        Using MyAes As Aes = CreateAes(key)
            MyAes.GenerateIV()
            Using MyEncryptor As ICryptoTransform = MyAes.CreateEncryptor()
                Dim Body As Byte() = MyEncryptor.TransformFinalBlock(data, 0, data.Length)
                Dim Result(IVLength + Body.Length - 1) As Byte
                Array.Copy(MyAes.IV, 0, Result, 0, IVLength)
                Array.Copy(Body, 0, Result, IVLength, Body.Length)
                Return Result
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reverses Encrypt with the same key text. Data that was not written by Encrypt with that
    ''' key throws a CryptographicException.
    ''' </summary>
    Public Shared Function Decrypt(ByVal key As String, ByVal data As Byte()) As Byte()
        If data Is Nothing OrElse data.Length = 0 Then Return New Byte() {}
        Using MyAes As Aes = CreateAes(key)
            Dim MyIV(IVLength - 1) As Byte
            Array.Copy(data, 0, MyIV, 0, IVLength)
            MyAes.IV = MyIV
            Using MyDecryptor As ICryptoTransform = MyAes.CreateDecryptor()
                Return MyDecryptor.TransformFinalBlock(data, IVLength, data.Length - IVLength)
            End Using
        End Using
    End Function

    Private Shared Function CreateAes(ByVal key As String) As Aes
        Dim MyAes As Aes = Aes.Create()
        Using MyDerive As New Rfc2898DeriveBytes(key, KeySalt, KeyRounds)
            MyAes.Key = MyDerive.GetBytes(32)
        End Using
        Return MyAes
    End Function
#End Region

#Region " Hex strings "
    ''' <summary>
    ''' Two hex digits per byte, upper case, no separators.
    ''' </summary>
    Public Shared Function ConvertToHexString(ByVal bytes As Byte()) As String
        Return BitConverter.ToString(bytes).Replace("-", "")
    End Function

    ''' <summary>
    ''' Reads the text written by ConvertToHexString back into bytes; empty text gives no bytes.
    ''' </summary>
    Public Shared Function ConvertFromHexString(ByVal hex As String) As Byte()
        If String.IsNullOrEmpty(hex) Then Return New Byte() {}
        Dim Result(hex.Length \ 2 - 1) As Byte
        For i As Integer = 0 To Result.Length - 1
            Result(i) = Convert.ToByte(hex.Substring(i * 2, 2), 16)
        Next
        Return Result
    End Function
#End Region

End Class
