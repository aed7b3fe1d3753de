Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text

' ReSharper disable once InconsistentNaming
Public Class Encrypt
    ' Values we'll use as the key and initialization vector.  You would normally
    ' be derive these from the user input when they are creating their password.
    ' But we'll keep them "hardcoded" for the sake of keeping things simple and 
    ' to illustrate the concept of what is happening... These values are here
    ' to get us started.  These values (which can be up to, but not more than
    ' 24-byte arrays for the key and 8-byte for the initialization vector), 
    ' should be kept private.
    Private key() As Byte = Encoding.ASCII.GetBytes("REPLACE_WITH_24_BYTE_KEY")
    Private iv() As Byte = Encoding.ASCII.GetBytes("8BYTE_IV")

    ' Encrypt a string.
    Public Function b(ByVal plainText As String) As Byte()

        ' Convert the plain string to a byte array.
        Dim UTF8 As New UTF8Encoding
        Dim inputInBytes() As Byte = UTF8.GetBytes(plainText)

        ' Create the necessary encryption objects; they are disposed on leaving.
        Using TripleDES As New TripleDESCryptoServiceProvider, Denc As ICryptoTransform = TripleDES.CreateEncryptor(key, iv)
            Dim mstream As New MemoryStream
            Using cstream As New CryptoStream(mstream, Denc, CryptoStreamMode.Write)

                ' Encrypt the byte array.
                cstream.Write(inputInBytes, 0, inputInBytes.Length)
                cstream.FlushFinalBlock()
                mstream.Position = 0

                ' Copy the encrypted bytes to a new byte array
                Dim encryptedBytes(CInt(mstream.Length - 1)) As Byte
                mstream.Read(encryptedBytes, 0, CInt(mstream.Length))
                cstream.Close()

                'Return the byte array
                Return encryptedBytes
            End Using
        End Using
    End Function

    ' Decrypt an array of bytes and return whethere it is a string.
    Public Function Decrypt(ByVal inputInBytes() As Byte) As String

        ' Check for the strings, if there are no bytes, just return the empty string.
        If inputInBytes.Length = 0 Then
            Return ""
        End If

        ' Create all of the required decryption objects.
        Dim UTF8 As New UTF8Encoding
        Using TripleDES As New TripleDESCryptoServiceProvider, Denc As ICryptoTransform = TripleDES.CreateDecryptor(key, iv)
            Dim mstream As New MemoryStream
            Using cstream As New CryptoStream(mstream, Denc, CryptoStreamMode.Write)

                ' Decrypt the bytes passed to the method.
                cstream.Write(inputInBytes, 0, inputInBytes.Length)
                cstream.FlushFinalBlock()
                mstream.Position = 0

                ' Copy the decrypted bytes to the decryptedBytes() array.
                Dim decryptedBytes(CInt(mstream.Length - 1)) As Byte
                mstream.Read(decryptedBytes, 0, CInt(mstream.Length))
                cstream.Close()

                ' Convert the decrypted bytes to a string and then return that
                ' string to the calling method, we need to create an object to
                ' work with UTF8 Encoding.
                UTF8 = New UTF8Encoding
                Return UTF8.GetString(decryptedBytes)
            End Using
        End Using

    End Function
End Class
