''' <summary>
''' Holds a match's id and display name, and shows the name when converted to text; two matches are
''' equal when their ids are equal, and a null or non-Match argument compares unequal.
''' </summary>
Public Class Match
    Public name As String = ""
    Public id As String = ""
    Sub New(ByVal i As String, ByVal n As String)
        name = n
        id = i
    End Sub
    Public Overrides Function toString() As String
        Return name
    End Function
    Public Overrides Function Equals(obj As Object) As Boolean

        Try
            Dim s As Match = obj
            If (s.id.Equals(id)) Then
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try

        Return False
    End Function
End Class
