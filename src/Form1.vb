''' <summary>
''' Runs a two-player tic-tac-toe game on a form. Nine buttons are the board cells, and the label
''' lblNaechster holds the mark of the player to move. A cell click writes that mark into an empty
''' button, colours X red and calls SiegTesten. SiegTesten then scores a win through SiegX or SiegO,
''' or it passes the turn with SpielerWechsel. Both win paths and a full board end in NeuesSpiel,
''' which clears the cells and toggles the player. Win counts are numeric text in lblGewinneX and
''' lblGewinneO and last across games until the reset button zeroes them.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Sets every cell to enabled, empty and blue. Because of this, an O placed later stays blue
    ''' while the click handlers turn only X red. The final SpielerWechsel makes each new game open
    ''' with the other mark than the label held; if the label reads X, the next game opens with O.
    ''' </summary>
    Public Sub NeuesSpiel()
        btn11.Enabled = True
        btn12.Enabled = True
        btn13.Enabled = True
        btn21.Enabled = True
        btn22.Enabled = True
        btn23.Enabled = True
        btn31.Enabled = True
        btn32.Enabled = True
        btn33.Enabled = True

        btn11.Text = ""
        btn12.Text = ""
        btn13.Text = ""
        btn21.Text = ""
        btn22.Text = ""
        btn23.Text = ""
        btn31.Text = ""
        btn32.Text = ""
        btn33.Text = ""

        btn11.ForeColor = Color.Blue
        btn12.ForeColor = Color.Blue
        btn13.ForeColor = Color.Blue
        btn21.ForeColor = Color.Blue
        btn22.ForeColor = Color.Blue
        btn23.ForeColor = Color.Blue
        btn31.ForeColor = Color.Blue
        btn32.ForeColor = Color.Blue
        btn33.ForeColor = Color.Blue

        SpielerWechsel()

    End Sub
    ''' <summary>
    ''' Flips the label between X and O and gives it that player's colour, red for X and blue for O.
    ''' Any other text matches neither branch and leaves the label unchanged, so alternation only
    ''' works once Form1_Load has written X.
    ''' </summary>
    Public Sub SpielerWechsel()
        If lblNaechster.Text = "X" Then
            lblNaechster.ForeColor = Color.Blue
            lblNaechster.Text = "O"

        ElseIf lblNaechster.Text = "O" Then
            lblNaechster.ForeColor = Color.Red
            lblNaechster.Text = "X"
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ManilaHeader1.Text = "TIC-TAC-TOE Manila 0.1 Beta"

        ' The opening board is the board that NeuesSpiel leaves: empty cells in blue.
        NeuesSpiel()

        ' Overrides the toggle that NeuesSpiel just made, so the very first game always opens with
        ' X in red.
        lblNaechster.ForeColor = Color.Red
        lblNaechster.Text = "X"

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    Private Sub btnNeuesSpiel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNeuesSpiel.Click
        ' Starting over mid-game also toggles the player, so the side about to move hands the
        ' first turn of the new game to the other side.
        NeuesSpiel()

    End Sub

    Private Sub btn11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn11.Click
        ' Only an empty cell takes the current player's mark. A click on a taken cell changes nothing.
        If btn11.Text <> "" Then Exit Sub
        If btn11.Text = "" Then btn11.Text = lblNaechster.Text
        ' Only X needs a colour change here; O cells keep the blue set by NeuesSpiel.
        If btn11.Text = "X" Then btn11.ForeColor = Color.Red

        ' SiegTesten decides what follows this move: score a win, switch player, or restart on a
        ' full board.
        SiegTesten()
    End Sub

    Private Sub btn12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn12.Click
        If btn12.Text <> "" Then Exit Sub
        If btn12.Text = "" Then btn12.Text = lblNaechster.Text
        If btn12.Text = "X" Then btn12.ForeColor = Color.Red


        SiegTesten()

    End Sub

    Private Sub btn13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn13.Click
        If btn13.Text <> "" Then Exit Sub
        If btn13.Text = "" Then btn13.Text = lblNaechster.Text
        If btn13.Text = "X" Then btn13.ForeColor = Color.Red


        SiegTesten()

    End Sub

    Private Sub btn21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn21.Click
        If btn21.Text <> "" Then Exit Sub
        If btn21.Text = "" Then btn21.Text = lblNaechster.Text
        If btn21.Text = "X" Then btn21.ForeColor = Color.Red


        SiegTesten()

    End Sub

    Private Sub btn22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn22.Click
        If btn22.Text <> "" Then Exit Sub
        If btn22.Text = "" Then btn22.Text = lblNaechster.Text
        If btn22.Text = "X" Then btn22.ForeColor = Color.Red


        SiegTesten()

    End Sub

    Private Sub btn23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn23.Click
        If btn23.Text <> "" Then Exit Sub
        If btn23.Text = "" Then btn23.Text = lblNaechster.Text
        If btn23.Text = "X" Then btn23.ForeColor = Color.Red


        SiegTesten()

    End Sub

    Private Sub btn31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn31.Click
        If btn31.Text <> "" Then Exit Sub
        If btn31.Text = "" Then btn31.Text = lblNaechster.Text
        If btn31.Text = "X" Then btn31.ForeColor = Color.Red


        SiegTesten()

    End Sub

    Private Sub btn32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn32.Click
        If btn32.Text <> "" Then Exit Sub
        If btn32.Text = "" Then btn32.Text = lblNaechster.Text
        If btn32.Text = "X" Then btn32.ForeColor = Color.Red


        SiegTesten()

    End Sub

    Private Sub btn33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn33.Click
        If btn33.Text <> "" Then Exit Sub
        If btn33.Text = "" Then btn33.Text = lblNaechster.Text
        If btn33.Text = "X" Then btn33.ForeColor = Color.Red


        SiegTesten()

    End Sub
    ''' <summary>
    ''' Checks the three rows, the two diagonals and the three columns for X first, then the same
    ''' eight lines for O. The first match wins. A win clears the board at once, so both players
    ''' never hold a line together. Without a win, the turn passes to the other player.
    ''' </summary>
    Public Sub SiegTesten()
        If (btn11.Text = "X") AndAlso (btn12.Text = "X") AndAlso (btn13.Text = "X") Then
            SiegX()
        ElseIf (btn21.Text = "X") AndAlso (btn22.Text = "X") AndAlso (btn23.Text = "X") Then
            SiegX()
        ElseIf (btn31.Text = "X") AndAlso (btn32.Text = "X") AndAlso (btn33.Text = "X") Then
            SiegX()
        ElseIf (btn11.Text = "X") AndAlso (btn22.Text = "X") AndAlso (btn33.Text = "X") Then
            SiegX()
        ElseIf (btn31.Text = "X") AndAlso (btn22.Text = "X") AndAlso (btn13.Text = "X") Then
            SiegX()
        ElseIf (btn11.Text = "X") AndAlso (btn21.Text = "X") AndAlso (btn31.Text = "X") Then
            SiegX()
        ElseIf (btn12.Text = "X") AndAlso (btn22.Text = "X") AndAlso (btn32.Text = "X") Then
            SiegX()
        ElseIf (btn13.Text = "X") AndAlso (btn23.Text = "X") AndAlso (btn33.Text = "X") Then
            SiegX()
            '//O
        ElseIf (btn11.Text = "O") AndAlso (btn12.Text = "O") AndAlso (btn13.Text = "O") Then
            SiegO()
        ElseIf (btn21.Text = "O") AndAlso (btn22.Text = "O") AndAlso (btn23.Text = "O") Then
            SiegO()
        ElseIf (btn31.Text = "O") AndAlso (btn32.Text = "O") AndAlso (btn33.Text = "O") Then
            SiegO()
        ElseIf (btn11.Text = "O") AndAlso (btn22.Text = "O") AndAlso (btn33.Text = "O") Then
            SiegO()
        ElseIf (btn31.Text = "O") AndAlso (btn22.Text = "O") AndAlso (btn13.Text = "O") Then
            SiegO()
        ElseIf (btn11.Text = "O") AndAlso (btn21.Text = "O") AndAlso (btn31.Text = "O") Then
            SiegO()
        ElseIf (btn12.Text = "O") AndAlso (btn22.Text = "O") AndAlso (btn32.Text = "O") Then
            SiegO()
        ElseIf (btn13.Text = "O") AndAlso (btn23.Text = "O") AndAlso (btn33.Text = "O") Then
            SiegO()
        Else
            SpielerWechsel()
        End If

        ' A full board without a win is a draw and restarts with no message and no score. If X
        ' made the ninth move, the Else branch switches the label to O and NeuesSpiel switches it
        ' back, so X opens the next game. After a win the board is already empty, so this check
        ' fails and no second restart happens.
        If (btn11.Text <> "") AndAlso (btn12.Text <> "") AndAlso (btn13.Text <> "") Then
            If (btn21.Text <> "") AndAlso (btn22.Text <> "") AndAlso (btn23.Text <> "") Then
                If (btn31.Text <> "") AndAlso (btn32.Text <> "") AndAlso (btn33.Text <> "") Then
                    NeuesSpiel()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' With a String and an Integer, Visual Basic's + converts the text to a number and adds, so
    ''' "3" becomes 4. Text that isn't numeric raises a cast error; the reset handler keeps the
    ''' label numeric by writing "0".
    ''' </summary>
    Public Sub GewinneAddierenX()
        lblGewinneX.Text = lblGewinneX.Text + 1

    End Sub
    Public Sub GewinneAddierenO()
        lblGewinneO.Text = lblGewinneO.Text + 1

    End Sub
    ''' <summary>
    ''' The winner is still the current player, and NeuesSpiel toggles once, so after an X win the
    ''' next game opens with O. The message box blocks, so the board is cleared only after it is
    ''' closed.
    ''' </summary>
    Public Sub SiegX()
        GewinneAddierenX()

        MsgBox("Spieler X hat gewonnen !")
        NeuesSpiel()
    End Sub
    ''' <summary>
    ''' Mirrors SiegX for O; after an O win the next game opens with X.
    ''' </summary>
    Public Sub SiegO()
        GewinneAddierenO()

        MsgBox("Spieler 0 hat gewonnen !")
        NeuesSpiel()


    End Sub

    ''' <summary>
    ''' Only the win counters are reset; the current board and the player to move stay as they are.
    ''' </summary>
    Private Sub btnResettStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResettStats.Click
        lblGewinneX.Text = "0"
        lblGewinneO.Text = "0"

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        MessageBox.Show("by Evrerex from pocketpc.ch", "Evrerex")
    End Sub
End Class
