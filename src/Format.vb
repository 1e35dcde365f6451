''' <summary>
''' Pairs an id with a display name and shows only the name when converted to text.
''' </summary>
Public Class Format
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
