Imports Xunit
Imports ハノイの塔

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>002_part (ハノイの塔): the game played through main's menus and clicks.</summary>
Public Class HanoiTests
    ''' <summary>
    ''' X centres of the left, middle and right pegs, indexed 0 to 2 as the second index of DiskOn;
    ''' every click is made at y 100.
    ''' </summary>
    Private Shared ReadOnly PegX() As Integer = {105, 250, 395}

    ''' <summary>A new main window, as the program opens it, with an empty score book in a temp file.</summary>
    Private Shared Function Open() As main
        With ハノイの塔.My.MyProject.Forms
            ' value is a module, so its path, score arrays and Hold survive between tests and are
            ' reset below, along with fresh default forms.
            .main = Nothing : .Score = Nothing : .StartUp = Nothing : .UserNameInput = Nothing : .AboutBox1 = Nothing
        End With
        ' A new temp file per test keeps the tests from writing the program's own score file.
        value.Path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".baka")
        ' 8 disk counts, 3 to 10, by 3 ranks.
        ReDim value.UserName(7, 2)
        ReDim value.TopScore(7, 2)
        value.Hold = False
        Dim f = ハノイの塔.My.MyProject.Forms.main
        f.Show()
        Return f
    End Function

    ''' <summary>StartUp answered with the n-th choice of the disk count, then OK.</summary>
    Private Shared Function Pick(ByVal index As Integer) As Action(Of Form)
        Return Sub(d)
                   ' Choice index n means n + 3 disks: index 1 gives DiskLimit 3 and four disks,
                   ' and index 7 gives ten.
                   CType(d, StartUp).ComboBox1.SelectedIndex = index
                   CType(d, StartUp).OK_Button.PerformClick()
               End Sub
    End Function

    Private Shared Sub Move(ByVal f As main, ByVal src As Integer, ByVal dst As Integer)
        ' A move is two clicks: one lifts the top disk of src and one drops it on dst.
        ClickAt(f, PegX(src), 100)
        ClickAt(f, PegX(dst), 100)
    End Sub

    <Fact>
    Public Sub NewGameStacksTheChosenDisksOnTheMiddlePegAndRefusesOkWithoutAChoice()
        Dim f = Open()
        ' The answers, in order: Yes to the confirmation, a bare OK, then the choice of four
        ' disks.
        Answer(Reply(DialogResult.Yes), Sub(d) CType(d, StartUp).OK_Button.PerformClick(), Pick(1))
        f.スタートSToolStripMenuItem.PerformClick()

        ' The bare OK left StartUp open, so the choice of "4" reached the same dialog.
        Assert.Equal({"MessageBoxForm:ハノイの塔", "StartUp:ハノイの塔", "StartUp:ハノイの塔"}, Asked)
        Assert.Equal(3, value.DiskLimit)
        For i = 0 To 3
            ' Disk i sits in slot i of the middle peg, and both other pegs read 4, one past
            ' DiskLimit, in every slot.
            Assert.Equal(i, value.DiskOn(i, 1))
            Assert.Equal(4, value.DiskOn(i, 0))
            Assert.Equal(4, value.DiskOn(i, 2))
        Next
        Assert.False(value.GameExit)
        Assert.Equal("移動回数：0", f.MovingNumber.Text)

        ' A disk held when a new game of 10 starts: nothing is held after it.
        ClickAt(f, PegX(1), 100)
        Answer(Reply(DialogResult.Yes), Pick(7))
        f.スタートSToolStripMenuItem.PerformClick()
        ' With nothing held after the new game, the click on the empty left peg lifts nothing.
        ' HoldIndex reads 10 with ten disks.
        Fire(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 120, 100, 0))
        ClickAt(f, PegX(0), 100)
        Assert.False(value.Hold)
        Assert.Equal(10, value.HoldIndex)
        Assert.Equal("移動回数：0", f.MovingNumber.Text)
    End Sub

    <Fact>
    Public Sub MoveCountsADropOnAnotherPegOnlyAndRefusesALargerDiskOnASmallerOne()
        Dim f = Open()
        ' The Reply(OK) is used up by the refusal message of the second move.
        Answer(Reply(DialogResult.Yes), Pick(1), Reply(DialogResult.OK))
        f.スタートSToolStripMenuItem.PerformClick()

        Move(f, 1, 0)
        Assert.Equal("移動回数：1", f.MovingNumber.Text)
        ' Disk 0, the smallest, lands in slot 3, the bottom of an empty peg when there are four
        ' slots.
        Assert.Equal(0, value.DiskOn(3, 0))

        Move(f, 1, 0)    ' disk 1 on disk 0: refused, still held
        Assert.Equal("MessageBoxForm:ハノイの塔", Asked.Last())
        Assert.Equal(1, value.MN)
        Assert.True(value.Hold)
        Assert.Equal(1, value.HoldIndex)

        ClickAt(f, PegX(1), 100)    ' back on its own peg: not counted
        Assert.False(value.Hold)
        Assert.Equal(1, value.MN)
        Assert.Equal(1, value.DiskOn(1, 1))
        ' Three dialogs in all: the refusal was the only one after the start.
        Assert.Equal(3, Asked.Count)
    End Sub

    <Fact>
    Public Sub ClearRanksTheCountAsksTheNameWritesTheFileAndStartsAgain()
        Dim f = Open()
        ' Index 0 is the 3-disk table. Here fewer moves rank higher, so 7 must go above 9 and 12.
        value.TopScore(0, 0) = 9 : value.UserName(0, 0) = "Ann"
        value.TopScore(0, 1) = 12 : value.UserName(0, 1) = "Bob"
        Answer(Reply(DialogResult.Yes), Pick(0),
               Sub(d)
                   CType(d, UserNameInput).TextBox1.Text = "Cy"
                   CType(d, UserNameInput).OK_Button.PerformClick()
               End Sub,
               Reply(DialogResult.Yes), Pick(0))
        f.スタートSToolStripMenuItem.PerformClick()
        ' These are the 2^3 - 1 = 7 moves that carry three disks from the middle peg to the left
        ' one; the last of them ends the game.
        Dim moves = {{1, 0}, {1, 2}, {0, 2}, {1, 0}, {2, 1}, {2, 0}, {1, 0}}
        For k = 0 To 6
            Move(f, moves(k, 0), moves(k, 1))
        Next

        Assert.Equal({"MessageBoxForm:ハノイの塔", "StartUp:ハノイの塔", "UserNameInput:Congratulations!!", "MessageBoxForm:Clear!!", "StartUp:ハノイの塔"}, Asked)
        Assert.True(IO.File.Exists(value.Path))
        ' The arrays are emptied and read back so that the ranks come from the file, not from
        ' memory.
        ReDim value.UserName(7, 2)
        ReDim value.TopScore(7, 2)
        ReadScore()
        Assert.Equal({"Cy", "Ann", "Bob"}, {value.UserName(0, 0), value.UserName(0, 1), value.UserName(0, 2)})
        Assert.Equal({7, 9, 12}, {value.TopScore(0, 0), value.TopScore(0, 1), value.TopScore(0, 2)})
        ' "もう一度？" answered Yes: a new game of 3 disks on the middle peg.
        Assert.Equal(0, value.MN)
        Assert.False(value.GameExit)
        Assert.Equal(0, value.DiskOn(0, 1))
    End Sub

    <Fact>
    Public Sub ScoreDialogShowsEachRankPerDiskCountAndResetEmptiesThemAll()
        Dim f = Open()
        value.TopScore(1, 0) = 15 : value.UserName(1, 0) = "Dee"
        Dim tabs As New List(Of String), before, after As String()
        Answer(Sub(d)
                   Dim s = CType(d, Score)
                   tabs.AddRange(s.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                   ' SLabel1 to SLabel3 hold one label per disk count; index 1 is the 4-disk tab,
                   ' where Dee's 15 was put.
                   before = {SLabel1(1).Text, SLabel2(1).Text, SLabel3(1).Text}
                   ' Button1 opens a confirmation. The queued Yes answers it on a later poll while
                   ' this answer is still running.
                   s.Button1.PerformClick()
                   after = {SLabel1(1).Text, SLabel2(1).Text, SLabel3(1).Text}
                   s.OK_Button.PerformClick()
               End Sub, Reply(DialogResult.Yes))
        f.成績CToolStripMenuItem.PerformClick()

        Assert.Equal({"3Disk", "4Disk", "5Disk", "6Disk", "7Disk", "8Disk", "9Disk", "10Disk"}, tabs)
        Assert.Equal({"1st   Dee  15回", "2nd  Null", "3th  Null"}, before)
        Assert.Equal({"1st  Null", "2nd  Null", "3th  Null"}, after)
        Assert.Equal({"Score:Score", "MessageBoxForm:ハノイの塔"}, Asked)
        ' Reset rewrites the whole file: for each of the 24 entries, an empty name line and a 0.
        Assert.Equal(Enumerable.Repeat({"", "0"}, 24).SelectMany(Function(x) x), IO.File.ReadAllLines(value.Path))
    End Sub

    <Fact>
    Public Sub AboutBoxOpensFromTheMenuAndClosesWithOk()
        Dim f = Open()
        Dim shown As String = Nothing
        Answer(Sub(d)
                   shown = CType(d, AboutBox1).LabelProductName.Text
                   CType(d, AboutBox1).OKButton.PerformClick()
               End Sub)
        f.バージョン情報OToolStripMenuItem.PerformClick()

        ' My.Application.Info reads the entry assembly: the program when run, the runner here.
        Assert.NotEmpty(shown)
        Assert.Equal({"AboutBox1:" & shown & " のバージョン情報"}, Asked)
    End Sub
End Class
