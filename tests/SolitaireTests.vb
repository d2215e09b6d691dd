Imports Xunit
Imports ソリティア

''' <summary>001_part (ソリティア): the game played through GameModule and Main, as the program joins them.</summary>
Public Class SolitaireTests

    ''' <summary>A new Main window, as the program opens it, with an empty score book in a temp file.</summary>
    Private Shared Function Open() As Main
        With ソリティア.My.MyProject.Forms
            ' GameModule's fields are shared and survive between tests, so the path, score book
            ' and Score are reset by hand; setvalue does not touch Score.
            .Main = Nothing : .NameInput = Nothing : .ScoreBook = Nothing : .AboutBox1 = Nothing
        End With
        ' With a temp file per test, no score file exists unless GameEnd writes one, which the
        ' no-rank test checks.
        GameModule.Path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".baka")
        ReDim GameModule.UserName(2)
        ReDim GameModule.TopScore(2)
        GameModule.Score = 0
        Dim f = ソリティア.My.MyProject.Forms.Main
        f.Show()
        Return f
    End Function

    ''' <summary>A click on the middle of hole (column c, row r).</summary>
    Private Shared Sub Hole(ByVal f As Main, ByVal c As Integer, ByVal r As Integer)
        ' The click is 15 pixels into both sides of the hole's box: (3, 1) clicks (150, 100),
        ' which HoleAt turns back into column 3, row 1.
        ClickAt(f, c * 35 + 45, r * 35 + 65)
    End Sub

    Private Shared Function Marbles() As Integer
        ' Cast enumerates all 49 cells of the 7 by 7 array.
        Return BallOn.Cast(Of Boolean).Count(Function(b) b)
    End Function

    ''' <summary>A board whose only jump left is (3, 2) over (3, 3) to (3, 4), with a far marble at (0, 2).</summary>
    Private Shared Sub OneJumpLeft(ByVal moves As Integer)
        ' After (3, 2) jumps to (3, 4), only (0, 2) and (3, 4) remain, far apart, so CanJump finds
        ' nothing and GameEnd follows. The count after the jump is moves + 1.
        Array.Clear(BallOn, 0, BallOn.Length)
        BallOn(3, 2) = True : BallOn(3, 3) = True : BallOn(0, 2) = True
        GameModule.Score = moves
    End Sub

    <Fact>
    Public Sub NewBoardHas32MarblesWithTheCentreEmptyAndStartBringsItBack()
        Dim f = Open()
        ' 33 holes less the empty centre.
        Assert.Equal(32, Marbles())
        Assert.False(BallOn(3, 3))
        Assert.Equal("移動回数：0", f.Moving.Text)

        ' One counted jump, then a marble lifted and left held, so Start has a changed board, a
        ' count and HoldOn to undo.
        Hole(f, 3, 1) : Hole(f, 3, 3)
        Hole(f, 1, 2)    ' lifted and left held
        f.スタートSToolStripMenuItem.PerformClick()
        Assert.Equal(32, Marbles())
        Assert.False(BallOn(3, 3) Or HoldOn)
        Assert.Equal("移動回数：0", f.Moving.Text)
    End Sub

    <Fact>
    Public Sub JumpOverAMarbleIntoAnEmptyHoleMovesAndCounts()
        Dim f = Open()
        Hole(f, 3, 1)
        Assert.True(HoldOn)
        Assert.False(BallOn(3, 1))
        Hole(f, 3, 3)
        Assert.Equal({False, False, True}, {BallOn(3, 1), BallOn(3, 2), BallOn(3, 3)})
        Assert.False(HoldOn)
        Assert.Equal("移動回数：1", f.Moving.Text)
    End Sub

    <Fact>
    Public Sub AnyOtherDropPutsTheMarbleBackUncountedAndAClickOffTheHolesDoesNothing()
        Dim f = Open()
        Hole(f, 3, 1) : Hole(f, 3, 3)    ' (3, 1) and (3, 2) now empty
        ' For (3, 0) to (3, 2) the middle is (3, (0 + 2) \ 2) = (3, 1), emptied by the first jump,
        ' so that drop fails like the others and the origin is refilled.
        For Each drop In {({2, 2, 3, 1}), ({1, 3, 3, 3}), ({3, 0, 3, 2}), ({3, 3, 3, 2})}
            ' not in a line; onto a marble; over the empty (3, 1); one hole away
            Hole(f, drop(0), drop(1))
            Hole(f, drop(2), drop(3))
            Assert.True(BallOn(drop(0), drop(1)))
            Assert.False(HoldOn)
        Next
        Assert.Equal(31, Marbles())
        Assert.Equal(1, GameModule.Score)

        ' (10, 60) gives column Floor(-20 / 35) = -1, which IsHole rejects, so nothing is lifted.
        ClickAt(f, 10, 60)
        Assert.False(HoldOn)
        Assert.Equal(31, Marbles())
    End Sub

    <Fact>
    Public Sub GameOverAfterTheLastJumpRanksTheCountAsksTheNameAndWritesTheBook()
        Dim f = Open()
        TopScore(0) = 5 : UserName(0) = "Ann"
        TopScore(1) = 3 : UserName(1) = "Bob"
        ' Score becomes 4 after the jump. 5 is above it and 3 below, so it takes second place and
        ' Bob moves to third.
        OneJumpLeft(3)
        Answer(Reply(DialogResult.OK),
               Sub(d)
                   CType(d, NameInput).TextBox1.Text = ""
                   CType(d, NameInput).OK_Button.PerformClick()
               End Sub,
               Sub(d)
                   CType(d, NameInput).TextBox1.Text = "Cy"
                   CType(d, NameInput).OK_Button.PerformClick()
               End Sub)
        ' The jump (3, 2) to (3, 4) is the last one, so the GameOver message and the name dialog
        ' open inside this click.
        Hole(f, 3, 2) : Hole(f, 3, 4)

        ' The empty name was refused, so the second answer reached the same dialog.
        Assert.Equal({"MessageBoxForm:GameOver", "NameInput:Congratulations!!", "NameInput:Congratulations!!"}, Asked)
        Assert.True(Gameover)
        Assert.Equal("移動回数：4", f.Moving.Text)
        ' ClickCheck has no Gameover test of its own, yet this click after the end is expected to
        ' lift nothing.
        Hole(f, 3, 4)
        Assert.False(HoldOn)
        Assert.True(BallOn(3, 4))

        ReDim GameModule.UserName(2)
        ReDim GameModule.TopScore(2)
        ' This reads back the file ScoreWrite wrote, a name line and a count line per rank.
        ScoreRead(GameModule.Path)
        Assert.Equal({"Ann", "Cy", "Bob"}, UserName)
        Assert.Equal({5, 4, 3}, TopScore)
    End Sub

    <Fact>
    Public Sub GameOverThatDoesNotRankAsksNoName()
        Dim f = Open()
        TopScore(0) = 9 : TopScore(1) = 8 : TopScore(2) = 7
        ' Score 2 after the jump is below 9, 8 and 7, so GameEnd passes all three slots, asks no
        ' name and never calls ScoreWrite.
        OneJumpLeft(1)
        Answer(Reply(DialogResult.OK))
        Hole(f, 3, 2) : Hole(f, 3, 4)
        Assert.Equal({"MessageBoxForm:GameOver"}, Asked)
        Assert.True(Gameover)
        Assert.False(IO.File.Exists(GameModule.Path))
    End Sub

    <Fact>
    Public Sub ScoreBookShowsTheRanksAndNullWhereEmpty()
        Dim f = Open()
        TopScore(0) = 12 : UserName(0) = "Ann"
        Dim shown As New List(Of String)
        Dim look As Action(Of Form) = Sub(d)
                                          Dim b = CType(d, ScoreBook)
                                          shown.AddRange({b.Label1.Text, b.Label2.Text, b.Label3.Text})
                                          b.OK_Button.PerformClick()
                                      End Sub
        Answer(look)
        f.成績ToolStripMenuItem.PerformClick()
        ' The dialog opens again after the arrays change and Bob's line is expected, so the labels
        ' must be rebuilt on each opening.
        TopScore(1) = 7 : UserName(1) = "Bob"
        Answer(look)
        f.成績ToolStripMenuItem.PerformClick()

        Assert.Equal({"1st   Ann  12回", "2nd  Null", "3rd  Null", "1st   Ann  12回", "2nd   Bob  7回", "3rd  Null"}, shown)
    End Sub

    <Fact>
    Public Sub AboutBoxOpensFromTheMenuAndClosesWithOk()
        Dim f = Open()
        Answer(Sub(d) CType(d, AboutBox1).OKButton.PerformClick())
        f.バージョン情報AToolStripMenuItem.PerformClick()
        Assert.Equal(1, Asked.Count)
        Assert.StartsWith("AboutBox1:", Asked(0))
    End Sub
End Class
