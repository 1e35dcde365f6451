Imports System.IO
Imports System.Reflection

Public Class Form2Tests
    Implements IDisposable
    ''' <summary>
    ''' Form2 reads its player files from this folder beside the running executable, so the tests
    ''' write their fixtures here and remove them afterwards.
    ''' </summary>
    Private Shared ReadOnly dataPath As String = Path.Combine(Application.StartupPath, "Data")

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards. Every test here writes
    ''' the folder first, so the folder exists when this deletes it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dataPath, True)
    End Sub

    ' Replaces the Data folder that Form2 reads with the given files, each a name and its lines.
    Private Shared Sub writeData(ParamArray files As String()())
        ' Clearing the folder first keeps files from an earlier test out of what Form2 loads.
        If Directory.Exists(dataPath) Then Directory.Delete(dataPath, True)
        Directory.CreateDirectory(dataPath)
        For Each file As String() In files
            ' Element 0 of each array is the file name and the remaining elements become the
            ' file's lines.
            System.IO.File.WriteAllLines(Path.Combine(dataPath, file(0)), file.Skip(1).ToArray())
        Next
    End Sub

    ''' <summary>
    ''' Both players share games 1 to 4. Game 5 is only Tom's and game 6 only Ravi's, so their last
    ''' years differ: 2008 and 2009.
    ''' </summary>
    Private Shared Sub writeTwoPlayers()
        writeData({"1,Tom Ashdown.dat", "Test # 1|Eastport, 12-Jun 1998|45", "ODI # 2|Millbrook, 03-Sep 2001|12",
                   "T20I # 3|Kessing, 20-Feb 2006|31", "Tour # 4|Southmere, 01-Jan 2007|0", "Test # 5|Harrowgate, 07-Jan 2008|88"},
                  {"2,Ravi Kestrel.dat", "Test # 1|Eastport, 12-Jun 1998|3/45", "ODI # 2|Millbrook, 03-Sep 2001|2/38",
                   "T20I # 3|Kessing, 20-Feb 2006|1/22", "Tour # 4|Southmere, 01-Jan 2007|0/9", "ODI # 6|Tarnwick, 15-Mar 2009|0/51"})
    End Sub

    ''' <summary>
    ''' Looks up a child control by its Name and casts it to the type the test needs.
    ''' </summary>
    Private Shared Function control(Of T As Control)(f As Form2, name As String) As T
        Return CType(f.Controls(name), T)
    End Function

    <Fact>
    Public Sub StartLoadsEachWellFormedPlayerFile()
        ' Only the first file is well formed. The second name has no comma before the player's
        ' name, and the third file's line has no pipe separators.
        writeData({"1,Tom Ashdown.dat", "Test # 1|Eastport, 12-Jun 1998|45"},
                  {"NoComma.dat", "Test # 1|Eastport, 12-Jun 1998|45"},
                  {"3,Bad Line.dat", "no field separator"})
        Using f As New Form2()
            f.Show()
            Dim loaded As Player = Assert.Single(f.allPlayers.Cast(Of Player)())
            Assert.Equal("Tom Ashdown", loaded.name)
            ' The stored game joins the first two pipe fields with a space and drops the score.
            Assert.Equal("Test # 1 Eastport, 12-Jun 1998", Assert.Single(loaded.allGames))
        End Using
    End Sub

    <Fact>
    Public Sub TypingThreeLettersListsMatchingPlayersWithTheirEra()
        writeTwoPlayers()
        Using f As New Form2()
            f.Show()
            ' Three letters are expected to match regardless of case. The era runs from the year
            ' of the first game to the year of the last.
            control(Of TextBox)(f, "txtPlayerA").Text = "ASH"
            Assert.Equal("Tom Ashdown (1998 - 2008)", Assert.Single(control(Of ListBox)(f, "listPlayersA").Items.Cast(Of Object)()).ToString())
            ' Two letters are expected to list nothing, even though they match a player.
            control(Of TextBox)(f, "txtPlayerA").Text = "As"
            Assert.Empty(control(Of ListBox)(f, "listPlayersA").Items)
            control(Of TextBox)(f, "txtPlayerB").Text = "kes"
            Assert.Equal("Ravi Kestrel (1998 - 2009)", Assert.Single(control(Of ListBox)(f, "listPlayersB").Items.Cast(Of Object)()).ToString())
        End Using
    End Sub

    <Fact>
    Public Sub SubmitListsAndCountsTheCommonGames()
        writeTwoPlayers()
        Using f As New Form2()
            f.Show()
            control(Of TextBox)(f, "txtPlayerA").Text = "Tom"
            control(Of TextBox)(f, "txtPlayerB").Text = "Ravi"
            control(Of ListBox)(f, "listPlayersA").SelectedIndex = 0
            control(Of ListBox)(f, "listPlayersB").SelectedIndex = 0
            ' Games 1 to 4 are common. The tour game is listed but not counted, so each of the
            ' three kinds counts 1.
            control(Of Button)(f, "btnSubmit").PerformClick()
            Assert.Equal({"Test # 1 Eastport, 12-Jun 1998", "ODI # 2 Millbrook, 03-Sep 2001", "T20I # 3 Kessing, 20-Feb 2006",
                          "Tour # 4 Southmere, 01-Jan 2007"}, control(Of ListBox)(f, "listCommon").Items.Cast(Of String)())
            Assert.Equal("TESTs: 1" + vbNewLine + "ODIs: 1" + vbNewLine + "T20s: 1" + vbNewLine, control(Of Label)(f, "lblDetails").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DraggingTheSurfaceMovesTheWindow()
        writeData()
        Using f As New Form2()
            f.Show()
            f.Location = New Point(50, 50)
            ' The mouse handlers are protected members of Control, so reflection calls them
            ' directly on the form.
            Dim raise = Sub(name As String, x As Integer, y As Integer)
                            GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
                        End Sub
            ' A move with no press before it must leave the window where it is.
            raise("OnMouseMove", 30, 25)
            Assert.Equal(New Point(50, 50), f.Location)
            ' A press at (10, 10) and a move to (30, 25) give an offset of (20, 15), which takes
            ' the window from (50, 50) to (70, 65).
            raise("OnMouseDown", 10, 10)
            raise("OnMouseMove", 30, 25)
            raise("OnMouseUp", 30, 25)
            Assert.Equal(New Point(70, 65), f.Location)
        End Using
    End Sub
End Class
