''' <summary>
''' A streak stays empty after one innings and becomes non-empty at the second. Its text is the
''' name, a tab, the innings count, a tab, and the scores in parentheses, each score followed by a
''' comma and a space. Match and Player compare equal by id alone and ignore the name. Each returns
''' False for Nothing and for the other type, even when the id and name match.
''' </summary>
Public Class ModelTests
    <Fact>
    Public Sub StreakCountsInningsAndListsTheScores()
        Dim s As New streak(New Player("7", "Sam Pellow"))
        Assert.True(s.isEmpty())
        s.add(45, 1)
        Assert.True(s.isEmpty())
        s.add(12, 2)
        Assert.False(s.isEmpty())
        Assert.Equal("Sam Pellow" + vbTab + "2" + vbTab + " (45, 12, )", s.toString())
    End Sub

    <Fact>
    Public Sub MatchAndPlayerAreEqualByIdAlone()
        Assert.True(New Match("1", "Final").Equals(New Match("1", "Decider")))
        Assert.False(New Match("1", "Final").Equals(New Match("2", "Final")))
        Assert.False(New Match("1", "Final").Equals(Nothing))
        Assert.False(New Match("1", "Final").Equals(New Player("1", "Final")))
        Assert.True(New Player("1", "Tom Ashdown").Equals(New Player("1", "T Ashdown")))
        Assert.False(New Player("1", "Tom Ashdown").Equals(New Player("2", "Tom Ashdown")))
        Assert.False(New Player("1", "Tom Ashdown").Equals(Nothing))
        Assert.False(New Player("1", "Tom Ashdown").Equals(New Match("1", "Tom Ashdown")))
    End Sub
End Class
