''' <summary>
''' Checks that use counts survive the letter-code round trip under either key. When the two stored
''' copies disagree, the count reads as 9999999 and stays there.
''' </summary>
Public Class UseCountTests
    Inherits ProgramTest

    <Fact>
    Public Sub LetterCodeRoundTripsWithEitherKey()
        Assert.Equal("AAAAAAAAF", Num2LetterCode(5, "000000000"))
        For Each Count As Integer In New Integer() {0, 5, 123456789}
            Assert.Equal(Count, LetterCode2Num(Num2LetterCode(Count, UC1key), UC1key))
            Assert.Equal(Count, LetterCode2Num(Num2LetterCode(Count, UC2key), UC2key))
        Next
        Assert.NotEqual(Num2LetterCode(5, UC1key), Num2LetterCode(5, UC2key))
    End Sub

    <Fact>
    Public Sub DisagreeingCountsGive9999999()
        ' Only UC1 changes, so the copies disagree; incrementing keeps 9999999 and rewrites UC2 to
        ' match.
        Store("UC1", Num2LetterCode(7, UC1key))
        Assert.Equal(9999999, GetUseCount("MetaTagger"))
        Assert.Equal(9999999, UseCountIncrement("MetaTagger"))
        Assert.Equal(Num2LetterCode(9999999, UC2key), Stored("UC2"))
        Assert.Equal(9999999, GetUseCount("MetaTagger"))
    End Sub
End Class
