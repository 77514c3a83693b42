Imports Xunit

Public Class SystemCodeTests

    <Fact>
    Public Sub HashPutsLettersFirstThenDigitsAsLetters()
        ' Letters keep their order and any other character becomes X; each digit 0-9 follows as A-J.
        Assert.Equal("ZXCJA", Module1.HashAllInto6UpperCaseLetters("z9-c0"))
        Assert.Equal("ABCDEF", Module1.HashAllInto6UpperCaseLetters("abcdefgh1"))
    End Sub

    <Fact>
    Public Sub SystemCodeIsFiveLetters()
        Assert.Matches("^[A-Z]{5}$", Module1.GetSystemCode())
    End Sub
End Class
