''' <summary>
''' Pairs a team's id with its display name, and converting it to text shows only the name.
''' </summary>
Public Class Team
    Public name As String = ""
    Public id As String = ""
    Sub New(ByVal i As String, ByVal n As String)
        name = n
        id = i
    End Sub
    Public Overrides Function toString() As String
        Return name
    End Function
End Class
