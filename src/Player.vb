' Represents a player by id and name, and labels the player with a range read from the player's
' data file, named Data\<id>,<name>.dat under the application's startup folder. Converting a
' player to text appends to the name a range taken from the first and last lines of that file, so
' the file is read again on every conversion. Equality is by id alone.
Imports System.IO
Public Class Player
    Public name As String = ""
    Public id As String = ""
    Public allGames As ArrayList = New ArrayList()

    Sub New()

    End Sub

    Sub New(ByVal i As String, ByVal n As String)
        name = n
        id = i
    End Sub
    Public Overrides Function toString() As String
        Return name + getEraAsString()
    End Function

    ''' <summary>
    ''' Gives the data file's base name, with id and name joined by a comma, so id "7" and name
    ''' "Bob" give "7,Bob".
    ''' </summary>
    Function getFileName() As String
        Return id + "," + name
    End Function
    Public Overrides Function Equals(obj As Object) As Boolean

        Try
            Dim s As Player = obj
            If (s.id.Equals(id)) Then
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try

        Return False
    End Function
    ''' <summary>
    ''' The parsing sits inside the Try, so an empty file or a line with too few fields leaves the
    ''' result as "". A line "a|b c 2001" yields its third space-separated token "2001", so first
    ''' and last lines give " (2001 - 2004)".
    ''' </summary>
    Function getEraAsString()
        Dim appPath As String = Application.StartupPath + "\Data\"
        'Read the file provided
        Dim myFile As StreamReader
        Dim rawTextList As ArrayList = New ArrayList()
        Dim era As String = ""
        myFile = New StreamReader(appPath + getFileName() + ".dat")
        'Add each line to the ArrayList
        While myFile.Peek <> -1
            rawTextList.Add(myFile.ReadLine())
        End While
        myFile.Close()
        Dim firstLine As String()
        Dim lastLine As String()
        Try
            firstLine = (rawTextList(0).ToString().Split("|"))
            lastLine = (rawTextList(rawTextList.Count() - 1).ToString().Split("|"))
            era = " (" + firstLine(1).Split(" ")(2).Trim() + " - " + lastLine(1).Split(" ")(2).Trim() + ")"
        Catch ex As Exception
        End Try

        Return era
    End Function
End Class
