Imports System.Text
Imports System.Numerics

''' <summary>
''' Self-checks for Module1, each returning 0 on success or its own nonzero code naming the first
''' failed check. They pin down UTF-8 encoding, the RIPEMD-160 digest over three concatenated
''' pieces, unsigned big-endian hash reading, base-62 digit extraction and the symbol alphabet.
''' Test6 ties these together by checking the first password symbol against an expected remainder.
''' </summary>
Module Module2

    Public Function Test1() As Integer

        Dim ret() As Byte = getBytesFromString("Hello, World!")
        If ret.Length <> 13 Then
            Return 10
        End If
        Dim test() As Byte = {72, 101, 108, 108, 111, 44, 32, 87, 111, 114, 108, 100, 33}
        For i As Integer = 0 To ret.Length - 1
            If ret(i) <> test(i) Then
                Return 11
            End If
        Next

        ' Each Cyrillic letter takes two UTF-8 bytes: six letters put the comma at 12 and the
        ' space at 13, the next letter starts at 14, and the total is 9*2+3 = 21.
        ret = getBytesFromString("Привет, Мир!")
        If ret.Length <> 21 Then
            Return 12
        End If
        If ret(0) <> 208 Then
            Return 13
        End If
        If ret(1) <> 159 Then
            Return 14
        End If
        If ret(12) <> 44 Then
            Return 15
        End If
        If ret(13) <> 32 Then
            Return 16
        End If
        If ret(14) <> 208 Then
            Return 17
        End If
        If ret(15) <> 156 Then
            Return 18
        End If
        If ret(20) <> 33 Then
            Return 19
        End If

        Return 0
    End Function

    Public Function Test2() As Integer

        ' One sentence split over three inputs, so the expected digest is that of the whole
        ' sentence, proving the pieces are hashed as one stream.
        Dim bt As Byte() = getBytesFromString("The quick brow")
        Dim bt1 As Byte() = getBytesFromString("n fox jumps ov")
        Dim bt2 As Byte() = getBytesFromString("er the lazy dog")

        Dim test() As Byte = {55, 243, 50, 246, 141, 183, 123, 217, 215, 237, 212, 150, 149, 113, 173, 103, 28, 249, 221, 59}
        Dim bt3 As Byte() = getHashFrom3BytesArrays(bt, bt1, bt2)

        If bt3.Length <> 20 Then
            Return 20
        End If

        For i As Integer = 0 To bt3.Length - 1
            If bt3(i) <> test(i) Then
                Return 21
            End If
        Next

        Return 0

    End Function

    Public Function Test3() As Integer

        Dim ret As BigInteger = 2
        ret = BigInteger.Pow(ret, 160)
        ' Twenty bytes of 255 must read as 2^160 - 1, so the difference is exactly 1; a signed
        ' reading would give -1.
        ret = ret - getBigIntFromHash(New Byte() {255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255})
        If ret.IsOne Then
            Return 0
        End If

        Return 30

    End Function

    Public Function Test4() As Integer

        Dim test As BigInteger = New BigInteger(1234567890123456L)
        ' 1234567890123456 = 19912385324571*62 + 54, checked as both remainder and updated
        ' argument.
        Dim ret As BigInteger = divideAndGetRemainder(test)

        If ret <> 54 Then
            Return 40
        End If

        If test.Equals(19912385324571L) Then
            Return 0
        End If

        Return 41
    End Function

    Public Function Test5() As Integer

        Dim test As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz"
        Dim ret As New StringBuilder(62)
        ' Indices 0 to 61 must reproduce the full ordered alphabet in the test string.
        For i As Integer = 0 To 61
            ret.Append(getSymbolByIndex(i))
        Next

        If test.Equals(ret.ToString()) Then
            Return 0
        End If

        Return 50
    End Function

    Public Function Test6() As Integer

        ' The leading 0 keeps HexNumber parsing from treating the top bit as a sign, which the
        ' Sign check confirms.
        Dim number As BigInteger = BigInteger.Parse("0132072df690933835eb8b6ad0b77e7b6f14acad7", Globalization.NumberStyles.HexNumber)

        If number.Sign = -1 Then
            Return 60
        End If

        number = BigInteger.Remainder(number, 62)
        ' Empty strings add no bytes to the hash.
        Dim password As String = getPassWordFrom3Strings("The quick brown fox jumps over the lazy cog", "", "")

        ' The first password symbol comes from the first remainder, so it must match the constant
        ' modulo 62 at position 0.
        If password.IndexOf(getSymbolByIndex(number)) <> 0 Then
            Return 61
        End If

        Return 0
    End Function

End Module
