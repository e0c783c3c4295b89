' Hashes a string's UTF-8 bytes with MD5 and returns the 16-byte digest as 32 lowercase hex
' characters.
Imports System.Text
Imports System.Security.Cryptography

Module MD5

    Public Function MD5Encrypt(ByVal str As String) As String

        Dim rawByte As Byte()
        Dim encByte As Byte()
        Dim motor As MD5CryptoServiceProvider
        Dim returnByte As String = ""

        motor = New MD5CryptoServiceProvider()
        rawByte = Encoding.UTF8.GetBytes(str)
        encByte = motor.ComputeHash(rawByte)
        motor.Clear()

        For i As Integer = 0 To encByte.Length - 1
            ' Format "x" drops leading zeros, so PadLeft keeps two digits per byte; for example,
            ' 10 becomes "a" and then "0a".
            returnByte += encByte(i).ToString("x").PadLeft(2, "0"c)
        Next

        Return returnByte

    End Function

End Module
