''' <summary>
''' Checks Encrypt's shared encrypted field, NumberEN's digit conversion and truncation, and
''' randomroz's text for each code.
''' </summary>
Public Class PublicDimTests
    <Fact>
    Public Sub EncryptFillsEncryptedWithTheAesSecret()
        ' Encrypt must run first, because the assertion reads the encrypted field it fills.
        Encrypt()
        Assert.Equal("l0N+cFobiD8YQ3e7J+/gJw==", encrypted)
    End Sub

    <Fact>
    Public Sub NumberENGivesLatinDigitsCutToEleven()
        ' The digits become 0912345678900, which is then cut to its first eleven characters.
        Assert.Equal("09123456789", NumberEN("۰٩1۲٣4۵٦7۸٩00"))
        Assert.Equal("", NumberEN(""))
    End Sub

    <Fact>
    Public Sub RandomrozGivesTheWaitTextOfEachCode()
        For Each range In {("1", 2, 5), ("2", 3, 7), ("3", 9, 13)}
            ' Each code is drawn fifty times, and each day count, the second word, must fall
            ' within that code's bounds.
            For i As Integer = 1 To 50
                Dim text As String = randomroz(range.Item1)
                Assert.Matches("^حدودا \d+ روز$", text)
                Assert.InRange(CInt(text.Split(" "c)(1)), range.Item2, range.Item3)
            Next
        Next
        Assert.Equal("حدودا 1 ماه", randomroz("4"))
        Assert.Equal("بیش از 1 ماه", randomroz("5"))
        Assert.Equal("نامشخص", randomroz("0"))
    End Sub
End Class
