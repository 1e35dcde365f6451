''' <summary>
''' Collects a run of innings for one batsman. add appends a score together with its innings number
''' and increments count, toString lists the name, the count and the scores separated by tabs, and
''' isEmpty treats a run of one innings or fewer as empty.
''' </summary>
Public Class streak
    Public innings As ArrayList = New ArrayList()
    Public innNum As ArrayList = New ArrayList()
    Public count As Integer = 0
    Public batsman As Player = New Player()
    Public Sub New(ByVal b As Player)
        batsman = b
    End Sub
    Public Sub add(ByVal score As Integer, num As Integer)
        innings.Add(score)
        innNum.Add(num)
        count += 1
    End Sub
    Public Overrides Function toString() As String
        Dim r As String = batsman.name + vbTab + count.ToString() + vbTab + " ("
        For Each i As Integer In innings
            r += i.ToString() + ", "
        Next
        r += ")"
        Return r
    End Function
    Public Function isEmpty() As Boolean
        Return count <= 1
    End Function
End Class
