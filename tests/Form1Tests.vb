''' <summary>
''' Tests Form1 by clicking its cells by control name and reading the Text and ForeColor of its
''' controls. StartGame must come first: it shows the form and starts a timer that closes every
''' other open form, recording each caption in the shared captions list. Click and PlayLine feed
''' moves, AssertBoardCleared checks an empty board, and each test's Using block disposes the form,
''' which also disposes the timer.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Lists the cells row by row, and PlayLine relies on this order to pick the other player's
    ''' cells.
    ''' </summary>
    Private Shared ReadOnly Cells As String() = {"btn11", "btn12", "btn13", "btn21", "btn22", "btn23", "btn31", "btn32", "btn33"}
    ''' <summary>
    ''' Holds the three rows, three columns and two diagonals, which are every winning line of the
    ''' board.
    ''' </summary>
    Private Shared ReadOnly Lines As String()() = {
        New String() {"btn11", "btn12", "btn13"}, New String() {"btn21", "btn22", "btn23"}, New String() {"btn31", "btn32", "btn33"},
        New String() {"btn11", "btn21", "btn31"}, New String() {"btn12", "btn22", "btn32"}, New String() {"btn13", "btn23", "btn33"},
        New String() {"btn11", "btn22", "btn33"}, New String() {"btn31", "btn22", "btn13"}}

    ' Captions of the message boxes that opened and were closed.
    Private ReadOnly captions As New List(Of String)

    ' Opens the game as the program does, with a timer on its thread that closes each message box
    ' as a user would.
    Private Function StartGame() As Form1
        Dim form As New Form1()
        ' A message box shown during a click blocks that click until it closes, and its modal loop
        ' still runs this timer's Tick every 20 ms, so the box is closed without a user.
        Dim closer As New Timer() With {.Interval = 20}
        AddHandler closer.Tick, Sub()
                                    ' The open forms are copied to an array first, because closing
                                    ' a box removes it from Application.OpenForms during the loop.
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                        If box IsNot form Then
                                            captions.Add(box.Text)
                                            box.Close()
                                        End If
                                    Next
                                End Sub
        ' Stops the timer once the form is gone, so it cannot fire into a later test.
        AddHandler form.Disposed, Sub() closer.Dispose()
        closer.Start()
        ' The form is shown so that its buttons are visible and can be selected, which
        ' PerformClick needs before it raises Click.
        form.Show()
        Return form
    End Function

    Private Shared Sub Click(ByVal form As Form1, ByVal ParamArray names As String())
        For Each name As String In names
            ' Looks up the control by its Name among the form's direct children.
            CType(form.Controls(name), Button).PerformClick()
        Next
    End Sub

    ' The player to move takes the line; the other takes the first free cells beside it.
    Private Shared Sub PlayLine(ByVal form As Form1, ByVal line As String())
        ' Except keeps the order of Cells, so for Lines(0) the other player gets btn21 and then
        ' btn22.
        Dim others As String() = Cells.Except(line).ToArray()
        ' For Lines(0) the clicks are btn11, btn21, btn12, btn22, btn13, so the mover completes
        ' the row on the fifth click while the other player holds only two cells.
        Click(form, line(0), others(0), line(1), others(1), line(2))
    End Sub

    Private Shared Sub AssertBoardCleared(ByVal form As Form1)
        ' An empty Text is taken to mean that the cell has been cleared.
        Assert.All(Cells, Sub(cell) Assert.Equal("", form.Controls(cell).Text))
    End Sub

    <Fact>
    Public Sub StartShowsHeaderXToMoveAndEmptyTallies()
        Using form As Form1 = StartGame()
            Assert.Equal("TIC-TAC-TOE Manila 0.1 Beta", form.Controls("ManilaHeader1").Text)
            Assert.Equal("X", form.Controls("lblNaechster").Text)
            Assert.Equal(Color.Red, form.Controls("lblNaechster").ForeColor)
            Assert.Equal("0", form.Controls("lblGewinneX").Text)
            Assert.Equal("0", form.Controls("lblGewinneO").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClickMarksAnEmptyCellAndATakenCellChangesNothing()
        Using form As Form1 = StartGame()
            Click(form, "btn11")
            Assert.Equal("X", form.Controls("btn11").Text)
            Assert.Equal(Color.Red, form.Controls("btn11").ForeColor)
            Assert.Equal("O", form.Controls("lblNaechster").Text)
            Assert.Equal(Color.Blue, form.Controls("lblNaechster").ForeColor)

            Click(form, "btn12")
            Assert.Equal("O", form.Controls("btn12").Text)
            Assert.Equal(Color.Blue, form.Controls("btn12").ForeColor)

            ' A taken cell is clicked again, and both its mark and the player to move stay as they
            ' were.
            Click(form, "btn12")
            Assert.Equal("O", form.Controls("btn12").Text)
            Assert.Equal("X", form.Controls("lblNaechster").Text)
        End Using
    End Sub

    <Fact>
    Public Sub WinRaisesTheTallyClearsTheBoardAndTheLoserMovesNext()
        Using form As Form1 = StartGame()
            PlayLine(form, Lines(0))
            Assert.Equal("1", form.Controls("lblGewinneX").Text)
            Assert.Equal("0", form.Controls("lblGewinneO").Text)
            AssertBoardCleared(form)
            Assert.Equal("O", form.Controls("lblNaechster").Text)

            PlayLine(form, Lines(0))
            Assert.Equal("1", form.Controls("lblGewinneX").Text)
            Assert.Equal("1", form.Controls("lblGewinneO").Text)
            AssertBoardCleared(form)
            Assert.Equal("X", form.Controls("lblNaechster").Text)
            ' The two wins show exactly two message boxes.
            Assert.Equal(2, captions.Count)
        End Using
    End Sub

    <Fact>
    Public Sub EachOfTheEightLinesWinsForXAndForO()
        Using form As Form1 = StartGame()
            For i As Integer = 0 To Lines.Length - 1
                ' X takes the line, then O, who lost and so moves first.
                PlayLine(form, Lines(i))
                Assert.Equal(CStr(i + 1), form.Controls("lblGewinneX").Text)
                ' O wins, so X moves first again, and every pass of the loop begins with X.
                PlayLine(form, Lines(i))
                Assert.Equal(CStr(i + 1), form.Controls("lblGewinneO").Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FullBoardWithNoLineStartsANewRoundWithTheLastMover()
        Using form As Form1 = StartGame()
            ' Moves alternate X then O, so X ends on btn11, btn13, btn21, btn32 and btn33 and O on
            ' btn12, btn22, btn23 and btn31, and neither holds a line. X makes the last move and
            ' is also to move next.
            Click(form, "btn11", "btn12", "btn13", "btn22", "btn21", "btn23", "btn32", "btn31", "btn33")
            AssertBoardCleared(form)
            Assert.Equal("X", form.Controls("lblNaechster").Text)
            Assert.Equal("0", form.Controls("lblGewinneX").Text)
            Assert.Equal("0", form.Controls("lblGewinneO").Text)
            Assert.Empty(captions)
        End Using
    End Sub

    <Fact>
    Public Sub NeuesSpielClearsEnablesAndBluesTheCellsAndFlipsThePlayer()
        Using form As Form1 = StartGame()
            PlayLine(form, Lines(0))
            Click(form, "btn11", "btn12")
            ' A cell is disabled to check that the new game enables it again.
            form.Controls("btn22").Enabled = False

            Click(form, "btnNeuesSpiel")
            AssertBoardCleared(form)
            Assert.All(Cells, Sub(cell) Assert.True(form.Controls(cell).Enabled))
            Assert.All(Cells, Sub(cell) Assert.Equal(Color.Blue, form.Controls(cell).ForeColor))
            Assert.Equal("X", form.Controls("lblNaechster").Text)
            Assert.Equal("1", form.Controls("lblGewinneX").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ResettClearsTheTalliesAndKeepsTheBoardAndThePlayer()
        Using form As Form1 = StartGame()
            ' X wins the first row, so O moves next and wins the second row, which leaves X to
            ' move. X then takes btn11, so O is to move when the tallies are reset.
            PlayLine(form, Lines(0))
            PlayLine(form, Lines(1))
            Click(form, "btn11")

            Click(form, "btnResettStats")
            Assert.Equal("0", form.Controls("lblGewinneX").Text)
            Assert.Equal("0", form.Controls("lblGewinneO").Text)
            Assert.Equal("X", form.Controls("btn11").Text)
            Assert.Equal("O", form.Controls("lblNaechster").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        Using form As Form1 = StartGame()
            ' The first menu item is clicked, and the form is expected to be disposed at once.
            form.Menu.MenuItems(0).PerformClick()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub InfoOpensAMessageBoxCaptionedEvrerex()
        Using form As Form1 = StartGame()
            form.Menu.MenuItems(1).PerformClick()
            ' The only box the timer closed is the one that the info item opened.
            Assert.Equal({"Evrerex"}, captions)
        End Using
    End Sub
End Class
