Imports System.Text
Imports System.Numerics
Imports System.Security.Cryptography

''' <summary>
''' Turns three strings into a deterministic password. The strings are UTF-8 encoded, hashed
''' together with RIPEMD-160, and the digest is read as a non-negative BigInteger. That number is
''' then repeatedly divided by passwordType.size, and each remainder is mapped to a digit or letter.
''' The shared passwordType instance supplies the radix and the digit count, so changing it changes
''' every later result.
''' </summary>
Module Module1

    ''' <summary>
    ''' Module-wide mutable settings read by divideAndGetRemainder and getPassWordFrom3Strings.
    ''' </summary>
    Public passwordType As New PasswordOptions()

    ''' <summary>
    ''' Maps 0-9 to the digits, 10-35 to A-Z and 36-61 to a-z; for example 40 gives "a" plus 4,
    ''' which is "e". Any other index returns Nothing.
    ''' </summary>
    Public Function getSymbolByIndex(ByVal bigIndex As BigInteger) As String

        ' Narrowing conversion; callers pass remainders smaller than size, so the value fits.
        Dim index As Integer = bigIndex

        If index < 10 Then
            Return index.ToString("0")
        ElseIf index < 36 Then
            Return ChrW(Asc("A") + index - 10)
        ElseIf index < 62 Then
            Return ChrW(Asc("a") + index - 36)
        End If

        Return Nothing


    End Function

    Public Function getBytesFromString(ByVal sourceString As String) As Byte()

        ' Four bytes per UTF-16 char is enough room for any UTF-8 output, including surrogate
        ' pairs.
        Dim result As Byte() = New Byte(sourceString.Length * 4 - 1) {}
        Dim resultlength As Integer = Encoding.UTF8.GetBytes(sourceString, 0, sourceString.Length, result, 0)

        ' Trims the buffer to the bytes actually written; an empty string yields an empty array.
        Dim resultNoZeroChars(resultlength - 1) As Byte
        Array.Copy(result, 0, resultNoZeroChars, 0, resultlength)

        Return resultNoZeroChars

    End Function

    Public Function getHashFrom3BytesArrays(ByVal bt As Byte(), ByVal bt1 As Byte(), ByVal bt2 As Byte()) As Byte()

        Dim ripemd As RIPEMD160 = New RIPEMD160Managed()


        ripemd.ComputeHash(bt)
        ' The returned Hash comes from this transform sequence, so it is the digest of bt, bt1 and
        ' bt2 concatenated.
        ripemd.TransformBlock(bt, 0, bt.Length, Nothing, 0)
        ripemd.TransformBlock(bt1, 0, bt1.Length, Nothing, 0)
        ripemd.TransformFinalBlock(bt2, 0, bt2.Length)

        Return ripemd.Hash

    End Function

    Public Function getBigIntFromHash(ByVal hash As Byte()) As BigInteger

        Dim bi As BigInteger

        Dim comp As Int64 = 1
        comp <<= 63

        If (hash(0) >= comp) Then
            ' The zero byte is placed first, then the whole array is reversed, so the original
            ' first byte becomes most significant and the zero becomes the top byte. BigInteger
            ' reads little-endian two's complement, so twenty bytes of 255 give 2^160 - 1 rather
            ' than -1.
            Dim newHash As Byte() = New Byte(hash.Length) {}
            Array.Copy(hash, 0, newHash, 1, hash.Length)


            Array.Reverse(newHash)
            bi = New BigInteger(newHash)

        Else

            bi = New BigInteger(hash)

        End If

        Return bi

    End Function

    ''' <summary>
    ''' ByRef: returns the remainder and replaces the argument with the quotient, so repeated calls
    ''' give base-size digits, least significant first. With 1234567890123456 it returns 54 and
    ''' leaves 19912385324571.
    ''' </summary>
    Public Function divideAndGetRemainder(ByRef bigValue As BigInteger) As BigInteger

        Dim ret As BigInteger

        ret = BigInteger.Remainder(bigValue, passwordType.size)
        bigValue = BigInteger.Divide(bigValue, passwordType.size)

        Return ret

    End Function

    Public Function getPassWordFrom3Strings(ByVal str As String, ByVal str1 As String, ByVal str2 As String) As String

        Dim passWord As String

        Dim hash As Byte() = getHashFrom3BytesArrays(getBytesFromString(str), getBytesFromString(str1), getBytesFromString(str2))

        Dim bigValue As BigInteger = getBigIntFromHash(hash)

        Dim pass As New StringBuilder()

        ' Twenty base-62 digits cover about 7e35, far below 2^160, so the top of the hash is
        ' unused.
        For i = 0 To passwordType.length - 1
            pass.Append(getSymbolByIndex(divideAndGetRemainder(bigValue)))
        Next

        passWord = pass.ToString()
        ' While size stays 62, only letters and digits are produced, so the "+" is appended.
        If passWord.IndexOfAny(New Char() {"+", "^", "$", "!", "#"}) < 0 Then

            Return passWord + "+"

        End If

        Return passWord

    End Function


    Public Class PasswordOptions

        ''' <summary>
        ''' Number of digits emitted.
        ''' </summary>
        Public length As Integer = 20
        ''' <summary>
        ''' Radix and alphabet size; getSymbolByIndex maps only indices below 62.
        ''' </summary>
        Public size As BigInteger = 62

    End Class

End Module
