''' <summary>
''' Blank or empty headers become numbered placeholders "0*" and "1*" in the order they are added.
''' Values added before any addRow land in row 0. A lookup for an unknown header gives an empty
''' result, a missing cell gives "", and a row past the end gives Nothing. The Runs sum reads "12*"
''' as 12 and "3/45" as 3 and skips "DNB", giving 45 + 12 + 3 = 60. The average of 20 divides that
''' sum by 3. The count of "0" in Ducks matches "0*", "0" and "0/12". The show result is the last
''' value, and every calculation on an unknown header returns False.
''' </summary>
Public Class ReportTests
    <Fact>
    Public Sub HeadersRowsAndLookups()
        Dim r As New report()
        r.addHeader("Runs")
        r.addHeader(" ")
        r.addHeader("")
        Assert.Equal({"Runs", "0*", "1*"}, r.headers.Cast(Of String)())
        r.addValue("45")
        r.addValue("x")
        r.addRow()
        r.addValue("12*")
        Assert.Equal({"x", Nothing}, r.getAllValuesByHeader("0*").Cast(Of String)())
        Assert.Empty(r.getAllValuesByHeader("Wickets"))
        Assert.Equal("12*", r.getValueByHeaderAndRow("Runs", 1))
        Assert.Equal("", r.getValueByHeaderAndRow("0*", 1))
        Assert.Equal("", r.getValueByHeaderAndRow("Wickets", 0))
        Assert.Null(r.getValueByHeaderAndRow("Runs", 2))
    End Sub

    <Fact>
    Public Sub ColumnResults()
        Dim r As New report()
        r.addHeader("Runs")
        r.addHeader("Ducks")
        For Each row As String() In {({"45", "0*"}), ({"12*", "0"}), ({"DNB", "1"}), ({"3/45", "0/12"})}
            r.addRow()
            r.addValue(row(0))
            r.addValue(row(1))
        Next
        Assert.True(r.CalculateColumnToSum("Runs"))
        Assert.Equal(60.0, CDbl(r.calcValues(0)))
        Assert.True(r.CalculateColumnToAvg("Runs"))
        Assert.Equal(20.0, CDbl(r.calcValues(0)))
        Assert.True(r.CalculateColumnToCount("Ducks", "0"))
        Assert.Equal(3, r.calcValues(1))
        Assert.True(r.CalculateColumnToShow("Runs"))
        Assert.Equal("3/45", r.calcValues(0))
        Assert.False(r.CalculateColumnToSum("Wickets"))
        Assert.False(r.CalculateColumnToAvg("Wickets"))
        Assert.False(r.CalculateColumnToCount("Wickets", "0"))
        Assert.False(r.CalculateColumnToShow("Wickets"))
    End Sub
End Class
