' Loads players from the files in the Data folder when the form opens, and lets the user search
' two lists and compare two of the players found. Each file name gives a player's id and name, and
' each line in the file gives one game. Typing in either text box filters the players into the
' list beside it. Submit then lists the games both selected players share and counts them by
' format. Dragging with the mouse anywhere on the form moves the window.
Imports System.IO
Public Class Form2
    ''' <summary>
    ''' Filled by loadAllPlayers and searched by both filters; items are cast to Player as they are
    ''' read back.
    ''' </summary>
    Public allPlayers As New ArrayList()
    Private m_Dragging As Boolean
    Private m_DragStart As Point

    Private Sub Form2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        ' Capturing the mouse keeps move events coming even when the pointer leaves the form
        ' during a fast drag.
        Capture = True
        m_DragStart = e.Location
        m_Dragging = True
    End Sub

    Private Sub Form2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        If m_Dragging Then
            ' The form moves by the pointer's offset from where it was pressed. For example,
            ' pressing at (10,5) and moving to (15,7) shifts the form by (5,2), which puts the
            ' press point back under the pointer.
            Location += New Size( _
                e.Location.X - _
                m_DragStart.X, _
                e.Location.Y - _
                m_DragStart.Y)
        End If
    End Sub

    Private Sub Form2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        If m_Dragging Then
            Capture = False
            m_Dragging = False
        End If
    End Sub

    Private Sub Form2_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles MyBase.DragEnter
        ' Only file drops get the Copy effect; any other data keeps the default effect.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadAllPlayers()
    End Sub

    ''' <summary>
    ''' Nothing clears allPlayers first, so each extra call adds every player again.
    ''' </summary>
    Public Sub loadAllPlayers()
        Dim path As String = Application.StartupPath & "\Data\"
        ' A missing Data folder leaves the lists empty.
        If Not Directory.Exists(path) Then Return
        Dim filesArray As String() = Directory.GetFiles(path)
        Dim eachFile As String
        For Each eachFile In filesArray
            ' A file whose name has no "," or "." makes Substring throw, and so does a line with
            ' no "|". The whole file is then skipped, because the player is only added after all
            ' its lines are read.
            Try
                Dim gameArray As String()
                Dim playerId As String
                Dim playerName As String
                ' Id is the text between the last "\" and the last ","; name is the text after
                ' that last ",", up to the last ".". For example,
                ' "...\Data\Id,Name.dat" gives "Id" and "Name".
                playerId = eachFile.Substring(eachFile.LastIndexOf("\") + 1)
                playerId = playerId.Substring(0, playerId.LastIndexOf(","))
                playerName = eachFile.Substring(eachFile.LastIndexOf(",") + 1)
                playerName = playerName.Substring(0, playerName.LastIndexOf("."))
                Dim tempPlayer As New Player(playerId, playerName)
                'Read each player's games from the player's file in the Data folder
                Using playerReader As New System.IO.StreamReader(eachFile)
                    Do While playerReader.Peek <> -1
                        Dim lineRead As String = playerReader.ReadLine
                        gameArray = lineRead.Split(New Char() {"|"c})
                        ' A game is kept as its first two fields joined by a space; any later
                        ' fields are dropped.
                        tempPlayer.allGames.Add(gameArray(0) + " " + gameArray(1))
                    Loop
                End Using
                allPlayers.Add(tempPlayer)
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        listCommon.Items.Clear()
        Try
            Dim odiCtr As Integer = 0
            Dim testCtr As Integer = 0
            Dim t20Ctr As Integer = 0
            ' With nothing selected, the cast gives Nothing, and reading allGames throws into the
            ' Catch below.
            Dim tempPlayerA As Player = CType(listPlayersA.SelectedItem, Player)
            Dim tempPlayerB As Player = CType(listPlayersB.SelectedItem, Player)
            For gameCtr As Integer = 0 To tempPlayerA.allGames.Count - 1
                ' Games match only when their text is exactly equal. A game listed twice for
                ' player A is shown and counted twice.
                If tempPlayerB.allGames.Contains(tempPlayerA.allGames(gameCtr)) Then
                    Dim game As String = CStr(tempPlayerA.allGames(gameCtr))
                    listCommon.Items.Add(game)
                    ' The checks run in order and ignore case, so a game whose text holds both
                    ' "ODI" and "TEST" counts only as an ODI. A game with none of the three is
                    ' listed but not counted.
                    If game.ToUpper.Contains("ODI") Then
                        odiCtr = odiCtr + 1
                    ElseIf game.ToUpper.Contains("TEST") Then
                        testCtr = testCtr + 1
                    ElseIf game.ToUpper.Contains("T20") Then
                        t20Ctr = t20Ctr + 1
                    End If
                End If
            Next
            lblDetails.Text = "TESTs: " + testCtr.ToString + vbNewLine + _
            "ODIs: " + odiCtr.ToString + vbNewLine + _
            "T20s: " + t20Ctr.ToString + vbNewLine
        Catch ex As Exception
            MsgBox("Select 1 player from each list")
        End Try
    End Sub

    Private Sub txtPlayerA_TextChanged(sender As Object, e As EventArgs) Handles txtPlayerA.TextChanged
        Dim name As String = txtPlayerA.Text
        listPlayersA.Items.Clear()
        ' Fewer than three characters leaves the list empty. Matching is a case-insensitive
        ' substring test, so "ric" finds "Patrick".
        If name.Length >= 3 Then
            For Each eachPlayer As Player In allPlayers
                If eachPlayer.name.ToLower.Contains(name.ToLower) Then
                    listPlayersA.Items.Add(eachPlayer)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Does the same search as for player A, filling the second list.
    ''' </summary>
    Private Sub txtPlayerB_TextChanged(sender As Object, e As EventArgs) Handles txtPlayerB.TextChanged
        Dim name As String = txtPlayerB.Text
        listPlayersB.Items.Clear()
        If name.Length >= 3 Then
            For Each eachPlayer As Player In allPlayers
                If eachPlayer.name.ToLower.Contains(name.ToLower) Then
                    listPlayersB.Items.Add(eachPlayer)
                End If
            Next
        End If
    End Sub
End Class
