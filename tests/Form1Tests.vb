Public Class Form1Tests
    ' Captions of the message boxes that opened and were closed.
    Private ReadOnly captions As New List(Of String)

    ' Opens the game as the program does, with a timer on its thread that closes each message box
    ' as a user would.
    Private Function StartGame() As Form1
        Dim form As New Form1()
        Dim closer As New Timer() With {.Interval = 20}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                        If box IsNot form Then
                                            captions.Add(box.Text)
                                            box.Close()
                                        End If
                                    Next
                                End Sub
        AddHandler form.Disposed, Sub() closer.Dispose()
        closer.Start()
        form.Show()
        Return form
    End Function

    Private Shared Sub Click(ByVal form As Form1, ByVal ParamArray names As String())
        For Each name As String In names
            CType(form.Controls(name), Button).PerformClick()
        Next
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
    Public Sub InfoOpensMessageBox()
        Using form As Form1 = StartGame()
            form.Menu.MenuItems(1).PerformClick()
            Assert.Equal({"Evrerex"}, captions)
        End Using
    End Sub
End Class
