Imports System.Reflection
Imports Xunit
Imports WindowsApplication1

''' <summary>
''' 003_WindowsApplication1 ("Bobms of A"): the game played through Main's keys, buttons, menus
''' and timers. Main's fields are private, so they are read and arranged by reflection.
''' </summary>
Public Class BombsTests

    ''' <summary>
    ''' For an array field the value returned is Main's own array, so writing its elements changes
    ''' the live board, which Shoot and several tests rely on.
    ''' </summary>
    Private Shared Function Peek(ByVal f As Main, ByVal name As String) As Object
        Return GetType(Main).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>
    ''' A misspelled name makes GetField return Nothing, so both Peek and Poke then fail with
    ''' NullReferenceException rather than naming the field.
    ''' </summary>
    Private Shared Sub Poke(ByVal f As Main, ByVal name As String, ByVal value As Object)
        GetType(Main).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, value)
    End Sub

    ''' <summary>Main as the program opens it, at the opening picture.</summary>
    Private Shared Function Open() As Main
        With WindowsApplication1.My.MyProject.Forms
            ' Setting the default instances to Nothing makes the next read of Forms.Main build a
            ' new form, so no state from an earlier test carries over. The dialogs are reset for
            ' the same reason.
            .Main = Nothing : .OptionW = Nothing : .AboutBox1 = Nothing
        End With
        Dim f = WindowsApplication1.My.MyProject.Forms.Main
        f.Show()
        Return f
    End Function

    ''' <summary>Main past the opening picture, ready to play.</summary>
    Private Shared Function Play() As Main
        Dim f = Open()
        ' Enter leaves the opening picture; play keys before it are ignored.
        Press(f, Keys.Enter)
        Return f
    End Function

    ''' <summary>A key pressed and released; an arrow is held for one step of Timer1.</summary>
    Private Shared Sub Press(ByVal f As Main, ByVal k As Keys)
        Fire(f, "OnKeyDown", New KeyEventArgs(k))
        HoldForOneStep(f)
        Fire(f, "OnKeyUp", New KeyEventArgs(k))
    End Sub

    Private Shared Sub HoldForOneStep(ByVal f As Main)
        Dim ticked = False
        ' Main's own Tick handler was attached first, through Handles, so by the time ticked turns
        ' True the step has already run.
        Dim h As EventHandler = Sub() ticked = True
        AddHandler f.Timer1.Tick, h
        ' When the key started no Timer1, as on the opening picture, nothing is awaited. Removing
        ' the handler afterwards keeps handlers from piling up across presses.
        If f.Timer1.Enabled Then Assert.True(Pump(Function() ticked))
        RemoveHandler f.Timer1.Tick, h
    End Sub

    ''' <summary>Arranges the number in hand and the top bomb of column 0, then fires and lets the timers finish.</summary>
    Private Shared Sub Shoot(ByVal f As Main, ByVal hand As Integer, ByVal bomb As Integer, Optional ByVal y As Integer = 80)
        ' The arrangement is for column 0, so Shoot fits only while the launcher is at column 0,
        ' as after Play; the joystick test arranges column 1 itself.
        Poke(f, "MeN", hand)
        CType(Peek(f, "BoN"), Integer(,))(0, 0) = bomb
        CType(Peek(f, "BY"), Integer(,))(0, 0) = y
        Fire(f, "OnKeyDown", New KeyEventArgs(Keys.Space))
        WaitForTheShot(f)
    End Sub

    ''' <summary>Lets the missile and the bomb it pushes finish moving.</summary>
    Private Shared Sub WaitForTheShot(ByVal f As Main)
        ' Both must be off: Shot covers the missile and Block covers the push of a bomb.
        Assert.True(Pump(Function() Not CBool(Peek(f, "Shot")) AndAlso Not f.Block.Enabled))
    End Sub

    Private Shared Sub SetOptions(ByVal f As Main, ByVal fill As Action(Of OptionW))
        ' Asked.Single holds only if fill closes the dialog itself. A dialog left open would be
        ' cancelled by the poll and logged a second time as UNANSWERED.
        Answer(Sub(d) fill(CType(d, OptionW)))
        f.オプションOToolStripMenuItem.PerformClick()
        Assert.StartsWith("OptionW:", Asked.Single())
    End Sub

    <Fact>
    Public Sub OpeningIgnoresPlayKeysUntilEnterThenShowsTwoLives()
        Dim f = Open()
        Assert.True(f.GameOver.Visible)
        ' Painting Last1 with the background first means the red asserted after Enter can only
        ' come from the start of play.
        f.Last1.BackColor = f.BackColor
        Press(f, Keys.Right)
        Press(f, Keys.Space)
        ' X still at 0 and both timers off show that Right and Space did nothing before Enter.
        Assert.Equal(0, Peek(f, "X"))
        Assert.False(f.Timer1.Enabled Or f.MMotion.Enabled)

        Press(f, Keys.Enter)
        Assert.False(f.GameOver.Visible)
        Assert.Equal({Color.Red, Color.Red}, {f.Last1.BackColor, f.Last2.BackColor})
    End Sub

    <Fact>
    Public Sub ArrowsMoveTheLauncherOneColumnAtATimeBetween0And80()
        Dim f = Play()
        Press(f, Keys.Right)
        ' One Press moves one 20-pixel column. Five Rights from 0 would reach 100, so 80 shows the
        ' clamp at column 4; on the left the clamp is at 0.
        Assert.Equal(20, f.MyIcon.Left)
        For k = 1 To 4
            Press(f, Keys.Right)
        Next
        Assert.Equal(80, f.MyIcon.Left)
        Press(f, Keys.Left)
        Assert.Equal(60, f.MyIcon.Left)
        For k = 1 To 4
            Press(f, Keys.Left)
        Next
        Assert.Equal(0, f.MyIcon.Left)
        Assert.Equal(0, Peek(f, "MiX"))
    End Sub

    <Fact>
    Public Sub ShotAddingUpToTenClearsTheBombAndScoresByItsHeight()
        Dim f = Play()
        Dim total = 0
        ' Each pair is a height and its points. Hand 7 plus bomb 3 makes 10, and the points double
        ' per row upward, from 1 at y 80 to 8 at y 20, so the total is 15.
        For Each c In {({80, 1}), ({60, 2}), ({40, 4}), ({20, 8})}
            Shoot(f, 7, 3, c(0))
            total += c(1)
            Assert.Equal(0, CType(Peek(f, "BoN"), Integer(,))(0, 0))
            Assert.Equal(total, Peek(f, "Score"))
        Next
        Assert.False(CType(Peek(f, "Bo"), PictureBox(,))(0, 0).Visible)
        Assert.Equal("Score：15", f.ScoreT.Text)
    End Sub

    <Fact>
    Public Sub ShotWithAnotherSumLeavesItsLastDigitAndLiftsTheBombOneRow()
        Dim f = Play()
        ' 7 + 5 = 12 keeps 2 and 3 + 4 = 7 keeps 7. Either way the bomb rises from y 80 by one
        ' 20-pixel row to 60.
        For Each c In {({7, 5, 2}), ({3, 4, 7})}
            Shoot(f, c(0), c(1))
            Assert.Equal(c(2), CType(Peek(f, "BoN"), Integer(,))(0, 0))
            Assert.Equal(60, CType(Peek(f, "BY"), Integer(,))(0, 0))
            Assert.Equal(60, CType(Peek(f, "Bo"), PictureBox(,))(0, 0).Top)
        Next
        Assert.Equal(0, Peek(f, "Score"))
    End Sub

    <Fact>
    Public Sub ShotDownAnEmptyColumnPassesThroughAndKeepsTheNumberInHand()
        Dim f = Play()
        ' With slot 1 cleared here and slot 0 cleared by Shoot, column 0 is empty.
        CType(Peek(f, "BoN"), Integer(,))(0, 1) = 0
        Dim next1 = Peek(f, "Next1")
        Shoot(f, 4, 0)
        Assert.Equal(4, Peek(f, "MeN"))
        Assert.Equal(next1, Peek(f, "Next1"))
        Assert.False(f.Misile.Visible)
    End Sub

    <Fact>
    Public Sub NextAndHoldPassTheNumbersOnAndHoldNeedsItsOption()
        Dim f = Play()
        Dim n1 = Peek(f, "Next1"), n2 = Peek(f, "Next2")
        Shoot(f, 5, 5)
        ' A clearing shot shifts the queue: Next1 goes into the hand and Next2 into Next1.
        Assert.Equal({n1, n2}, {Peek(f, "MeN"), Peek(f, "Next1")})

        Dim held = Peek(f, "MeN"), after = Peek(f, "Next1")
        Press(f, Keys.H)
        Assert.Equal({held, after}, {Peek(f, "HoldValue"), Peek(f, "MeN")})
        Press(f, Keys.H)    ' once a shot
        Assert.Equal(held, Peek(f, "HoldValue"))

        ' An empty-column shot keeps the 6 in hand and allows H again. With a value held, H brings
        ' it back and leaves HoldValue at 0.
        CType(Peek(f, "BoN"), Integer(,))(0, 1) = 0
        Shoot(f, 6, 0)
        Press(f, Keys.H)
        Assert.Equal({held, 0}, {Peek(f, "MeN"), Peek(f, "HoldValue")})

        SetOptions(f, Sub(o)
                          o.CheckBox3.Checked = False
                          o.OK_Button.PerformClick()
                      End Sub)
        ' BoN(0, 1) is still 0, so this shot also passes through. The hand stays 6 unless H acts,
        ' and with the hold option off it does not.
        Shoot(f, 6, 0)
        Press(f, Keys.H)
        Assert.Equal(0, Peek(f, "HoldValue"))
        Assert.Equal(6, Peek(f, "MeN"))
    End Sub

    <Fact>
    Public Sub BombLiftedToTheTopCostsALifeAndLosingTheLastShowsGameOver()
        Dim f = Play()
        ' 5 + 1 = 6 lifts the bomb from y 20 to the top. That costs one of the two lives: Life
        ' drops to 1 and Last1 takes the background colour.
        Shoot(f, 1, 5, 20)
        Assert.Equal(1, Peek(f, "Life"))
        Assert.Equal({f.BackColor, Color.Red}, {f.Last1.BackColor, f.Last2.BackColor})
        Assert.False(CType(Peek(f, "Bo"), PictureBox(,))(0, 0).Visible)
        Assert.False(f.GameOver.Visible)

        ' Life 0 is the last life, and losing it gives -1, the game-over state.
        Poke(f, "Life", 0)
        CType(Peek(f, "BY"), Integer(,))(0, 1) = 20
        CType(Peek(f, "BoN"), Integer(,))(0, 1) = 5
        Shoot(f, 1, 0)    ' the top slot is empty, so the bottom bomb is hit
        Assert.Equal(-1, Peek(f, "Life"))
        Assert.True(f.GameOver.Visible)
        Assert.True(CBool(Peek(f, "GameOverC")))
    End Sub

    <Fact>
    Public Sub GameOverClickedRetriesOnYesAndGoesBackToTheOpeningOnNo()
        Dim f = Play()
        Poke(f, "Stage", 3) : Poke(f, "Score", 40) : Poke(f, "Life", -1)
        ' LastLife is called directly to put Main into the game-over state that a click on the
        ' picture answers.
        f.LastLife()
        Answer(Reply(DialogResult.Yes))
        Fire(f.GameOver, "OnClick", EventArgs.Empty)
        Assert.Equal({"MessageBoxForm:GameOver"}, Asked)
        Assert.Equal({1, 0, 2}, {Peek(f, "Stage"), Peek(f, "Score"), Peek(f, "Life")})
        Assert.False(f.GameOver.Visible)
        Assert.Equal("Stage：1", f.StageT.Text)

        Poke(f, "Life", -1)
        f.LastLife()
        Answer(Reply(DialogResult.No))
        Fire(f.GameOver, "OnClick", EventArgs.Empty)
        Assert.True(f.GameOver.Visible)
        ' No leaves the picture up as the opening again, shown by OC on and GameOverC off.
        Assert.True(CBool(Peek(f, "OC")))
        Assert.False(CBool(Peek(f, "GameOverC")))
    End Sub

    <Fact>
    Public Sub ClearingAllTenBombsRaisesTheStageAddsTwelveAndFillsTheBoard()
        Dim f = Play()
        Dim bombs = CType(Peek(f, "BoN"), Integer(,))
        ' The array cleared here is Main's own, so Shoot's single bomb is the only one left and
        ' clearing it empties the board.
        Array.Clear(bombs, 0, bombs.Length)
        Shoot(f, 6, 4)
        Assert.Equal(2, Peek(f, "Stage"))
        ' 1 point for the bomb at y 80, plus 12 for the stage.
        Assert.Equal(1 + 12, Peek(f, "Score"))
        Assert.Equal("Stage：2", f.StageT.Text)
        ' These checks read the array taken before the shot, so they hold only if the new board is
        ' written into that same array.
        Assert.DoesNotContain(0, bombs.Cast(Of Integer))
        Assert.All(CType(Peek(f, "Bo"), PictureBox(,)).Cast(Of PictureBox), Sub(b) Assert.True(b.Visible))
    End Sub

    <Fact>
    Public Sub OptionsOkAppliesToMainCancelChangesNothingAndDefaltResetsOnlyTheDialog()
        Dim f = Play()
        SetOptions(f, Sub(o)
                          o.BC.BackColor = Color.Red : o.BBC.BackColor = Color.Green : o.NC.BackColor = Color.Orange
                          o.HC.BackColor = Color.Pink : o.SoC.BackColor = Color.Black : o.StC.BackColor = Color.White
                          o.CheckBox1.Checked = True : o.CheckBox2.Checked = False : o.CheckBox3.Checked = False
                          o.TrackBar1.Value = 100 : o.TrackBar2.Value = 30
                          o.OK_Button.PerformClick()
                      End Sub)
        ' NC colours both Label1 and Label2, hence Orange twice. HC colours Label7, SoC colours
        ' ScoreT and StC colours StageT.
        Assert.Equal({Color.Red, Color.Green, Color.Orange, Color.Orange, Color.Pink, Color.Black, Color.White},
                     {f.Panel1.BackColor, f.BackColor, f.Label1.ForeColor, f.Label2.ForeColor, f.Label7.ForeColor, f.ScoreT.ForeColor, f.StageT.ForeColor})
        ' The joystick option adds 30 pixels of height for VJS: 242 against 212.
        Assert.Equal(New Size(186, 242), f.Size)
        Assert.True(f.VJS.Visible)
        Assert.False(f.N1P.Visible Or f.N2P.Visible Or f.Label1.Visible Or f.Label2.Visible Or f.Label7.Visible Or f.HoldImage.Visible)
        Assert.Equal({100, 30, 30}, {f.Timer1.Interval, f.Block.Interval, f.MMotion.Interval})

        SetOptions(f, Sub(o)
                          o.BC.BackColor = Color.Blue : o.CheckBox1.Checked = False
                          o.Cancel_Button.PerformClick()
                      End Sub)
        Assert.Equal(Color.Red, f.Panel1.BackColor)
        Assert.True(f.VJS.Visible)

        ' dialog and onMain are read after Button1 but before OK, so the defaults reach Main only
        ' through OK.
        Dim dialog As Color = Nothing, onMain As Color = Nothing
        SetOptions(f, Sub(o)
                          o.Button1.PerformClick()
                          dialog = o.BC.BackColor : onMain = f.Panel1.BackColor
                          o.OK_Button.PerformClick()
                      End Sub)
        Assert.Equal({Color.SkyBlue, Color.Red}, {dialog, onMain})
        Assert.Equal(Color.SkyBlue, f.Panel1.BackColor)
        Assert.Equal(New Size(186, 212), f.Size)
        Assert.False(f.VJS.Visible)
        Assert.True(f.N1P.Visible And f.HoldImage.Visible)
        Assert.Equal({70, 10, 10}, {f.Timer1.Interval, f.Block.Interval, f.MMotion.Interval})
    End Sub

    <Fact>
    Public Sub JoystickButtonsActAsLeftRightSpaceAndH()
        ' Options are set on the opening picture, before Enter.
        Dim f = Open()
        SetOptions(f, Sub(o)
                          o.CheckBox1.Checked = True
                          o.OK_Button.PerformClick()
                      End Sub)
        Dim mouse = New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Fire(f.ShotB, "OnMouseClick", mouse)    ' the opening picture is up
        Assert.False(f.MMotion.Enabled)
        Press(f, Keys.Enter)
        ' Each button is held for one Timer1 step like a key. Right, right, left leaves column 1
        ' at 20 pixels, and releasing stops Timer1.
        Fire(f.RightB, "OnMouseDown", mouse) : HoldForOneStep(f) : Fire(f.RightB, "OnMouseUp", mouse)
        Fire(f.RightB, "OnMouseDown", mouse) : HoldForOneStep(f) : Fire(f.RightB, "OnMouseUp", mouse)
        Fire(f.LeftB, "OnMouseDown", mouse) : HoldForOneStep(f) : Fire(f.LeftB, "OnMouseUp", mouse)
        Assert.Equal(20, f.MyIcon.Left)
        Assert.False(f.Timer1.Enabled)

        Dim held = Peek(f, "MeN")
        Fire(f.HoldB, "OnMouseClick", mouse)
        Assert.Equal(held, Peek(f, "HoldValue"))

        ' The launcher is now at column 1, so the column is arranged by hand rather than through
        ' Shoot. 3 + 7 = 10 clears it and scores 1.
        Poke(f, "MeN", 3)
        CType(Peek(f, "BoN"), Integer(,))(1, 0) = 7
        Fire(f.ShotB, "OnMouseClick", mouse)
        WaitForTheShot(f)
        Assert.Equal(0, CType(Peek(f, "BoN"), Integer(,))(1, 0))
        Assert.Equal(1, Peek(f, "Score"))

        Poke(f, "MeN", 1)
        ' Slot 0 of column 1 was just cleared, so this missile hits slot 1, and 1 + 5 = 6 makes
        ' Block push the bomb.
        CType(Peek(f, "BoN"), Integer(,))(1, 1) = 5
        Fire(f.ShotB, "OnMouseClick", mouse)
        ' Waiting for Block to start puts the second click inside the push.
        Assert.True(Pump(Function() f.Block.Enabled))
        Fire(f.ShotB, "OnMouseClick", mouse)    ' while the bomb is still being pushed up
        Assert.False(f.MMotion.Enabled)
        WaitForTheShot(f)
        Assert.Equal(80, CType(Peek(f, "BY"), Integer(,))(1, 1))
    End Sub

    <Fact>
    Public Sub StartAnsweredOkBeginsStageOneWithTwoLivesAndANewBoard()
        Dim f = Play()
        Poke(f, "Stage", 4) : Poke(f, "Score", 30) : Poke(f, "Life", 0)
        Dim bombs = CType(Peek(f, "BoN"), Integer(,))
        Array.Clear(bombs, 0, bombs.Length)
        Answer(Reply(DialogResult.OK))
        f.スタートToolStripMenuItem.PerformClick()
        Assert.Equal({"MessageBoxForm:Bobms of A"}, Asked)
        Assert.Equal({1, 0, 2}, {Peek(f, "Stage"), Peek(f, "Score"), Peek(f, "Life")})
        Assert.Equal({"Stage：1", "Score：0"}, {f.StageT.Text, f.ScoreT.Text})
        Assert.Equal({Color.Red, Color.Red}, {f.Last1.BackColor, f.Last2.BackColor})
        ' This reads the array taken before Start, so the new board must be written into the same
        ' array.
        Assert.DoesNotContain(0, bombs.Cast(Of Integer))
    End Sub
End Class
