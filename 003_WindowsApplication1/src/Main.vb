''' <summary>
''' Runs a number-bomb shooting game on a form. Ten bombs sit in five 20-pixel columns and two rows,
''' each holding 1 to 10, and the player moves a launcher along the top and fires its own number (1
''' to 9) down the current column. The missile adds its number to the first non-empty bomb it
''' reaches: a sum of exactly 10 clears the bomb for points, and any other sum (reduced by 10 when
''' over 10) keeps it and lifts it 20 pixels. Keyboard, on-screen buttons and timers all share the
''' fields below, and the Shot flag and the Block timer lock out input until each animation
''' finishes. A bomb lifted to the top costs a life, and clearing all ten advances the stage through
''' Reset.
''' </summary>
Public Class Main
    Dim I As Integer    'ind
    Dim R As Integer    'rnd
    ''' <summary>
    ''' Bomb picture boxes are indexed by column 0 to 4 and row: row 0 is the upper bomb (starting
    ''' at y 80) and row 1 the lower (starting at y 100).
    ''' </summary>
    Dim Bo(4, 1) As PictureBox
    ''' <summary>
    ''' Zero marks a cleared or lost bomb and live values run 1 to 10. Every empty-column test and
    ''' the full-clear test compare against 0.
    ''' </summary>
    Dim BoN(4, 1) As Integer    'ボムの数値を定義
    ''' <summary>
    ''' Holds the current y of each bomb separately from its picture box, so Block_Tick can step it
    ''' one pixel at a time and test it against 0. A value of -20 marks a bomb lost off the top.
    ''' </summary>
    Dim BY(4, 1) As Integer
    ''' <summary>
    ''' X only moves in steps of 20 and is clamped to 0..80, so X / 20 throughout gives an exact
    ''' column index 0 to 4.
    ''' </summary>
    Dim Next1, Next2, MeN As Integer, X As Integer = 0     'Next1はNext1(次)、Next2はNext2(次の次)、MeNは自分の数値を入れることとする.Xはボールの動き用
    Dim KeyCode As Integer, MiX As Integer = 0, MiY As Integer = 20    'KeyCodeは→1、←2、スペース3とする.MiXは銃座標、MiYはミサイル用
    Dim Shot As Boolean = False     '発射を管理
    ''' <summary>
    ''' BMC counts down the 20 ticks of one lift, which moves a bomb exactly one 20-pixel row.
    ''' </summary>
    Dim AT As Integer = 0, BMC As Integer = 20   'ATはミサイルを当てた段階どこのボムに行くのかを入れとく際の変数、0なら消失で無効で1なら上に、2なら下に行くようにする。BMCはブラックアウト時の回数をカウント目的
    Dim AN As Integer   'AnはAT内部で利用するので注意、ボム数で呼び出した級のたまの値
    Dim HO As Boolean = False   'ホールドを使用したかをうちこめ
    Dim HoldValue As Integer = 0    'ホールド内の数値
    Dim Stage As Integer = 1    'ステージの数、Scoreは得点
    Dim Score As Integer = 0
    Dim Life As Integer = 2 'Lifeは初期2に設定
    Dim GameOverC As Boolean = False
    ''' <summary>
    ''' OC is True while the opening screen is up. It starts True, so every key but Enter is ignored
    ''' until the game is started.
    ''' </summary>
    Dim OC As Boolean = True

    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' The empty branch swallows movement, shot and hold keys during game over or on the
        ' opening screen; Enter is handled separately below.
        If GameOverC = True Or OC = True Then
        ElseIf Shot = False And Block.Enabled = False And e.KeyCode = Keys.Right Then
            KeyCode = 1
            Timer1.Enabled = True
        ElseIf Shot = False And Block.Enabled = False And e.KeyCode = Keys.Left Then
            KeyCode = 2
            Timer1.Enabled = True
        ElseIf Shot = False And Block.Enabled = False And e.KeyCode = Keys.Space Then
            Shot = True
            KeyCode = 3
            MMotion.Enabled = True
            ' Firing re-arms hold, so hold can be used once per shot.
            HO = False
        ElseIf OptionW.CheckBox3.Checked = True And HO = False And Shot = False And Block.Enabled = False And e.KeyCode = Keys.H Then
            If HoldValue = 0 Then
                HoldValue = MeN
                ImageInput(HoldValue, HoldImage)
                Rotation()
            ElseIf HoldValue <> 0 Then
                MeN = HoldValue
                ImageInput(MeN, MyIcon)
                HoldImage.Image = Nothing
                HoldValue = 0
            End If
            HO = True
        End If

        ' Enter leaves the opening screen and restores two lives and the life markers; the board
        ' was already built by Load or Reset.
        If e.KeyCode = Keys.Return And OC = True Then
            GameOver.Visible = False
            OC = False
            GameOver.Image = My.Resources.GameOver
            Life = 2
            LastLife()

        End If
    End Sub

    Private Sub Main_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing any key stops movement, including keys that never started it.
        Timer1.Enabled = False
        KeyCode = 0
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期起動時動作
        Icon = My.Resources.Icon2
        VJS.Enabled = False
        VJS.Visible = False
        Randomize()
        Me.DoubleBuffered = True
        For I = 0 To 4  '初期生成
            Bo(I, 0) = New PictureBox
            Bo(I, 1) = New PictureBox
            Bo(I, 0).Size = New Size(20, 20)
            Bo(I, 1).Size = New Size(20, 20)
            Bo(I, 0).Location = New Point(I * 20, 80)
            Bo(I, 1).Location = New Point(I * 20, 100)
            BY(I, 0) = 80   '座標入力
            BY(I, 1) = 100
            Panel1.Controls.Add(Bo(I, 0))
            Panel1.Controls.Add(Bo(I, 1))
            Call RndInput(0)
            Call RndInput(1)
            Call ImageInput(BoN(I, 0), Bo(I, 0))
            Call ImageInput(BoN(I, 1), Bo(I, 1))
        Next

        'ミサイル初期位置
        Misile = New PictureBox
        Misile.Size = New Size(20, 20)
        Misile.Location = New Point(MiX, MiY)
        Misile.Visible = False
        Misile.Image = My.Resources.Mis
        Panel1.Controls.Add(Misile)

        'ランダム生成(自分、Next1,2)
        ' Shot numbers from Int(9 * Rnd() + 1) are 1 to 9.
        MeN = Int(9 * Rnd() + 1)
        Next1 = Int(9 * Rnd() + 1)
        Next2 = Int(9 * Rnd() + 1)

        '画像判定
        ImageInput(MeN, MyIcon)
        ImageInput(Next1, N1P)
        ImageInput(Next2, N2P)

        StageT.Text = "Stage：" & Stage
        ScoreT.Text = "Score：" & Score

        GameOver.Visible = True
        GameOver.Image = My.Resources.オープニング

    End Sub

    Public Sub RndInput(ByVal IndN As Integer)
        Randomize()
        ' Int(10 * Rnd()) gives 0 to 9 and 0 becomes 10, so bomb values are 1 to 10, with 10 drawn
        ' as the zero image.
        R = Int(10 * Rnd())
        If R = 0 Then R = 10
        BoN(I, IndN) = R

    End Sub

    ''' <summary>
    ''' Numbers outside 1 to 10, such as 0, leave the picture unchanged.
    ''' </summary>
    Public Sub ImageInput(ByVal Numb As Integer, ByVal P As PictureBox)
        If Numb = 10 Then
            P.Image = My.Resources._0
        ElseIf Numb = 1 Then
            P.Image = My.Resources._1
        ElseIf Numb = 2 Then
            P.Image = My.Resources._2
        ElseIf Numb = 3 Then
            P.Image = My.Resources._3
        ElseIf Numb = 4 Then
            P.Image = My.Resources._4
        ElseIf Numb = 5 Then
            P.Image = My.Resources._5
        ElseIf Numb = 6 Then
            P.Image = My.Resources._6
        ElseIf Numb = 7 Then
            P.Image = My.Resources._7
        ElseIf Numb = 8 Then
            P.Image = My.Resources._8
        ElseIf Numb = 9 Then
            P.Image = My.Resources._9
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick  '左右移動
        If KeyCode = 1 Then '何れかのキーが押されていることを判定
            X = X + 20  '左右座標を20加算及び減算
            MiX = MiX + 20   'MiXは銃座標

        ElseIf KeyCode = 2 Then
            X = X - 20
            MiX = MiX - 20
        End If

        ' Clamps to the five columns; for example, a right step from 80 gives 100, which is pulled
        ' back to 80.
        If X < 0 Then   '範囲内に留まらせる補正
            X = 0
            MiX = 0
        ElseIf X > 80 Then
            X = 80
            MiX = 80
        End If

        MyIcon.Location = New Point(X, 0)   '座標メインアイコンに座標を入力

    End Sub

    Private Sub MMotion_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MMotion.Tick
        Misile.Visible = True   'ミサイルの可視化
        ' The missile falls one pixel per tick from 20. It targets the upper bomb if that is live,
        ' else the lower one, else flies past the bottom at 120.
        MiY = MiY + 1   '加算でミサイルを動かす
        If BoN(X / 20, 0) <> 0 Then
            ' A hit happens once the missile passes the bomb's y; against the upper bomb at 80
            ' that is after 61 ticks (MiY 81).
            If MiY > BY(X / 20, 0) Then 'ミサイルが届く、判定
                MiY = 20
                Misile.Visible = False
                Shot = False    'フラグをいれる
                AN = BoN(X / 20, 0) + MeN
                AnRoad(True)    'AnRoadサブに行く上か下かでservo出来るので注意After_Numbers
                ' AT can be set after AnRoad enables Block because the timer cannot tick before
                ' this handler returns; Block_Tick reads AT to choose which row to lift.
                AT = 1
                MMotion.Enabled = False
            End If
        ElseIf BoN(X / 20, 0) = 0 And BoN(X / 20, 1) <> 0 Then
            If MiY > BY(X / 20, 1) Then 'ミサイルが届く、判定
                MiY = 20
                Misile.Visible = False
                Shot = False    'フラグをいれる
                AN = BoN(X / 20, 1) + MeN
                AnRoad(False)   'AnRoadサブに行く上か下かでservo出来るので注意After_Numbers
                AT = 2
                MMotion.Enabled = False
            End If
        ElseIf BoN(X / 20, 0) = 0 And BoN(X / 20, 1) = 0 Then
            If MiY > 120 Then
                MiY = 20
                Misile.Visible = False
                Shot = False
                ' AT 0 makes Block_Tick move nothing.
                AT = 0
                MMotion.Enabled = False
            End If
        End If
        Misile.Location = New Point(X, MiY)

    End Sub

    Private Sub Block_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Block.Tick
        If AT = 1 Then
            ' Moves the hit bomb up one pixel per tick. The column comes from X, which stays put
            ' because movement is locked while Block runs.
            BY(X / 20, 0) = BY(X / 20, 0) - 1
            Bo(X / 20, 0).Location = New Point(X, BY(X / 20, 0))
        ElseIf AT = 2 Then
            BY(X / 20, 1) = BY(X / 20, 1) - 1
            Bo(X / 20, 1).Location = New Point(X, BY(X / 20, 1))
        End If
        BMC = BMC - 1
        ' After 20 ticks the bomb has risen one row. A live upper bomb now at y 0 (four lifts from
        ' 80) or a lower one at 0 (five lifts from 100) is removed at the cost of a life and
        ' parked at -20.
        If BMC = 0 Then
            If BY(X / 20, 0) = 0 And BoN(X / 20, 0) <> 0 Then
                BY(X / 20, 0) = -20
                Life = Life - 1
                BoN(X / 20, 0) = 0
                Bo(X / 20, 0).Visible = False
                Block.Enabled = False
                AllClearCheck()
            ElseIf BY(X / 20, 1) = 0 And BoN(X / 20, 1) <> 0 Then
                BY(X / 20, 1) = -20
                Life = Life - 1
                BoN(X / 20, 1) = 0
                Bo(X / 20, 1).Visible = False
                Block.Enabled = False
                AllClearCheck()
            End If
            ' Life markers refresh after every lift, and Block is stopped and BMC reset here even
            ' when no bomb was lost.
            LastLife()
            Block.Enabled = False
            BMC = 20
        End If
    End Sub

    ''' <summary>
    ''' Up selects the upper (True) or lower (False) bomb in the launcher's column. Worked values:
    ''' bomb 7 hit by 5 gives AN 12, stored as 2 and lifted; bomb 4 hit by 6 gives 10 and clears;
    ''' bomb 3 hit by 4 gives 7 and is lifted.
    ''' </summary>
    Public Sub AnRoad(ByVal Up As Boolean)
        If AN > 10 Then 'ボムがもう一度段階進む
            AN = AN - 10
            If Up = True Then
                BoN(X / 20, 0) = AN
            ElseIf Up = False Then
                BoN(X / 20, 1) = AN

            End If
            Block.Enabled = True    'ブロックタイマーを起動
        ElseIf AN = 10 Then '10消失
            If Up = True Then
                BoN(X / 20, 0) = 0
                Bo(X / 20, 0).Visible = False
                ' Points depend on how high the bomb had climbed when it was cleared.
                ScoreInput(BY(X / 20, 0))
            ElseIf Up = False Then
                BoN(X / 20, 1) = 0
                Bo(X / 20, 1).Visible = False
                ScoreInput(BY(X / 20, 1))
            End If
        Else
            If Up = True Then
                BoN(X / 20, 0) = AN
            ElseIf Up = False Then
                BoN(X / 20, 1) = AN
            End If
            Block.Enabled = True
        End If
        ' The image uses the final AN, so an overflow already shows the reduced value.
        If Up = True Then
            Call ImageInput(AN, Bo(X / 20, 0))
        ElseIf Up = False Then
            Call ImageInput(AN, Bo(X / 20, 1))
        End If

        Call AllClearCheck()    '判定

        ' The queue advances after every hit, so the next shot uses the old Next1.
        Call Rotation() 'ローテーション

    End Sub

    Public Sub ScoreInput(ByVal y As Integer)   '得点
        ' By row position, 100 or 80 give 1 point, 60 gives 2, 40 gives 4 and 20 gives 8, so
        ' points double for each row climbed; other values add nothing.
        If y >= 80 Then
            Score = Score + 1
        ElseIf y = 60 Then
            Score = Score + 2
        ElseIf y = 40 Then
            Score = Score + 4
        ElseIf y = 20 Then
            Score = Score + 8
        End If
        ScoreT.Text = "Score：" & Score
    End Sub

    Public Sub Rotation()   '入れ替わり
        MeN = Next1
        Next1 = Next2
        Randomize()
        Next2 = Int(9 * Rnd() + 1)

        Call ImageInput(MeN, MyIcon)    '判定
        Call ImageInput(Next1, N1P)
        Call ImageInput(Next2, N2P)
    End Sub

    Public Sub LastLife()
        ' Life starts at 2, so the third lost bomb (Life -1) shows the game-over image and locks
        ' input.
        If Life = 2 Then
            Last1.BackColor = Color.Red
            Last2.BackColor = Color.Red
        ElseIf Life = 1 Then
            Last1.BackColor = BackColor
            Last2.BackColor = Color.Red
        ElseIf Life = 0 Then
            Last1.BackColor = BackColor
            Last2.BackColor = BackColor
        ElseIf Life = -1 Then
            GameOver.Visible = True
            GameOver.Image = My.Resources.GameOver
            GameOverC = True
        End If
    End Sub

    Public Sub Reset()
        '初期化
        Randomize() '初期化
        ' Rebuilds the board in place, reusing the picture boxes from Load, but leaves Stage,
        ' Score and Life to the caller.
        For I = 0 To 4
            Bo(I, 0).Location = New Point(I * 20, 80)
            Bo(I, 1).Location = New Point(I * 20, 100)
            Bo(I, 0).Visible = True
            Bo(I, 1).Visible = True
            BY(I, 0) = 80
            BY(I, 1) = 100
            Call RndInput(0)
            Call RndInput(1)
            Call ImageInput(BoN(I, 0), Bo(I, 0))
            Call ImageInput(BoN(I, 1), Bo(I, 1))
        Next

        HO = False   'ホールドを使ったかを使入れる

        HoldValue = 0
        HoldImage.Image = Nothing

        'ランダム生成(自分、Next1,2)
        MeN = Int(9 * Rnd() + 1)
        Next1 = Int(9 * Rnd() + 1)
        Next2 = Int(9 * Rnd() + 1)

        '画像判定
        ImageInput(MeN, MyIcon)
        ImageInput(Next1, N1P)
        ImageInput(Next2, N2P)

        StageT.Text = "Stage：" & Stage
        ScoreT.Text = "Score：" & Score

        GameOver.Visible = False
        GameOverC = False
        LastLife()
    End Sub

    Public Sub AllClearCheck()
        Dim Jg As Integer = 0
        For I = 0 To 4
            If BoN(I, 0) = 0 Then Jg = Jg + 1   '0(消失)の数をJgに導く
            If BoN(I, 1) = 0 Then Jg = Jg + 1   '0(消失)の数をJgに導く
        Next
        ' Ten zeros mean every bomb is cleared or lost. The stage goes up with a 12-point bonus
        ' and a fresh board.
        If Jg = 10 Then '10個全てが0ならジャンプ
            Stage = Stage + 1
            Score = Score + 12  '12点加点
            Reset() 'ジャンプ
        End If
    End Sub

    Private Sub オプションOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オプションOToolStripMenuItem.Click
        OptionW.ShowDialog()
    End Sub

    Private Sub LeftB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftB.MouseDown
        ' The mouse movement buttons mirror the arrow keys but check only GameOverC.
        If GameOverC = True Then
        ElseIf Shot = False And Block.Enabled = False Then
            KeyCode = 2
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub RightB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RightB.MouseDown
        If GameOverC = True Then
        ElseIf Shot = False And Block.Enabled = False Then
            KeyCode = 1
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ShotB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ShotB.MouseClick
        If GameOverC = True Or OC = True Then
        ElseIf Shot = False And Block.Enabled = False Then
            Shot = True
            KeyCode = 3
            MMotion.Enabled = True
            HO = False
        End If
    End Sub


    Private Sub HoldB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoldB.MouseClick
        ' Same hold logic as the H key, without the option check.
        If HO = False And Shot = False And Block.Enabled = False Then
            If HoldValue = 0 Then
                HoldValue = MeN
                ImageInput(HoldValue, HoldImage)
                Rotation()
            ElseIf HoldValue <> 0 Then
                MeN = HoldValue
                ImageInput(MeN, MyIcon)
                HoldImage.Image = Nothing
                HoldValue = 0
            End If
            HO = True
        End If

    End Sub

    Private Sub RightB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RightB.MouseUp
        ' Releasing a button stops the movement timer.
        Timer1.Enabled = False
        KeyCode = 0
    End Sub

    Private Sub LeftB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftB.MouseUp
        Timer1.Enabled = False
        KeyCode = 0
    End Sub

    Private Sub HoldB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoldB.MouseUp
        Timer1.Enabled = False
        KeyCode = 0
    End Sub

    Private Sub ShotB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ShotB.MouseUp
        Timer1.Enabled = False
        KeyCode = 0
    End Sub

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub GameOver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameOver.Click
        If GameOverC = False Then

        ElseIf GameOverC = True Then
            ' Yes starts over from stage 1 with score 0. No rebuilds the board and returns to the
            ' opening screen, where Enter restores the lives.
            If MessageBox.Show("リトライしますか？", "GameOver", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                'Yes
                Score = 0
                Stage = 1
                Life = 2
                Reset()
            Else
                'No
                Reset()
                OC = True
                GameOver.Image = My.Resources.オープニング
                GameOver.Visible = True
                GameOverC = False
            End If
        End If
    End Sub

    Private Sub スタートToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スタートToolStripMenuItem.Click
        ' Confirming discards the current game and starts a fresh one at once, skipping the
        ' opening screen.
        If MessageBox.Show("今の状態が取り消されますがよろしいですか？", "Bobms of A", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Life = 2
            Stage = 1
            Score = 0
            OC = False
            GameOverC = False
            Reset()
        End If
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

End Class
