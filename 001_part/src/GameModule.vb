''' <summary>
''' Holds the peg-solitaire board, the held marble, the move count and a three-place score book as
''' shared module state, and turns clicks into moves. ClickCheck takes a click and a flag telling
''' whether a marble is already held: the first click lifts a marble out of BallOn, and the second
''' either completes a jump and counts it or puts the marble back. After each counted move CanJump
''' scans the board, and when no jump is left GameEnd ranks the count and, only when it ranks, asks
''' a name and rewrites the file through ScoreWrite, which ScoreRead reads back in the same order.
''' </summary>
Module GameModule

    ''' <summary>
    ''' BallOn(列, 行)。穴は十字形の 33 個で、どの行も列 2～4、どの列も行 2～4 が穴になる。
    ''' </summary>
    Public BallOn(6, 6) As Boolean
    Public HoldOn As Boolean
    Public HoldBall_X, HoldBall_Y As Integer    '持ち上げている玉の描画位置(カーソル)
    Public Score As Integer    '移動回数
    Public Gameover As Boolean
    Public Path As String = Application.StartupPath & "\Score.baka"
    ''' <summary>成績 0～2 が 1st～3rd。TopScore 0 は空きを表す。</summary>
    Public UserName(2) As String
    Public TopScore(2) As Integer
    Private From_X, From_Y As Integer    '持ち上げた穴

    Private Function IsHole(ByVal c As Integer, ByVal r As Integer) As Boolean
        ' The bounds are part of the test, so cells outside 0..6, such as the -1 HoleAt gives left
        ' of the grid, return False rather than an error. The cross has 3 columns of 7 plus 3 rows
        ' of 7, less the 9 they share: 33 holes.
        Return c >= 0 And c <= 6 And r >= 0 And r <= 6 And ((c >= 2 And c <= 4) Or (r >= 2 And r <= 4))
    End Function

    '盤の初期化。中央(3, 3)以外の穴すべてに玉を置く
    Public Sub setvalue()
        Dim i, j As Integer
        For i = 0 To 6
            For j = 0 To 6
                BallOn(j, i) = IsHole(j, i) And Not (j = 3 And i = 3)
            Next
        Next
        HoldOn = False
        Gameover = False
    End Sub

    'クリック位置の穴を調べる。穴 (j, i) は x = j*35+30, y = i*35+50 から 30 ピクセル
    Private Function HoleAt(ByVal x As Integer, ByVal y As Integer, ByRef c As Integer, ByRef r As Integer) As Boolean
        ' Each cell is 35 pixels wide and the hole box covers offsets 0 to 30 of it. So x = 165
        ' gives c = 3 with offset 30 and hits, while x = 166 gives offset 31 and misses.
        c = Math.Floor((x - 30) / 35)
        r = Math.Floor((y - 50) / 35)
        Return IsHole(c, r) And x - (c * 35 + 30) <= 30 And y - (r * 35 + 50) <= 30
    End Function

    Public Sub ClickCheck(ByVal x As Short, ByVal y As Short, ByVal Hold As Boolean)
        Dim c, r As Integer
        Dim OnHole As Boolean = HoleAt(x, y, c, r)
        Dim Moved As Boolean = False
        If Not Hold Then
            '玉を持ち上げる
            If OnHole AndAlso BallOn(c, r) Then
                BallOn(c, r) = False
                From_X = c
                From_Y = r
                HoldBall_X = x
                HoldBall_Y = y
                HoldOn = True
            End If
        Else
            ' 同じ行か列で 2 つ先の空いた穴へ、間の玉を飛び越えるときだけ移動になる。
            ' それ以外は元の穴へ戻し、数えない。
            HoldOn = False
            ' Example: from (3, 1) to (3, 3) the column matches and the rows differ by 2, so the
            ' middle is ((3+3)\2, (1+3)\2) = (3, 2), which must hold a marble. A drop on the
            ' origin fails because the distance is 0, so the marble simply returns there
            ' uncounted.
            If OnHole AndAlso Not BallOn(c, r) AndAlso _
               ((Math.Abs(c - From_X) = 2 And r = From_Y) Or (c = From_X And Math.Abs(r - From_Y) = 2)) AndAlso _
               BallOn((c + From_X) \ 2, (r + From_Y) \ 2) Then
                BallOn(c, r) = True
                BallOn((c + From_X) \ 2, (r + From_Y) \ 2) = False
                Score += 1
                Moved = True
            Else
                BallOn(From_X, From_Y) = True
            End If
        End If
        Main.Invalidate()
        ' CanJump runs only after a counted move, so putting a marble back never ends the game.
        If Moved AndAlso Not CanJump() Then GameEnd()
    End Sub

    'どこかに飛び越せる玉が残っているか
    Private Function CanJump() As Boolean
        Dim c, r, d As Integer
        Dim dc() As Integer = {1, -1, 0, 0}
        Dim dr() As Integer = {0, 0, 1, -1}
        For c = 0 To 6
            For r = 0 To 6
                If Not BallOn(c, r) Then Continue For
                For d = 0 To 3
                    If IsHole(c + dc(d) * 2, r + dr(d) * 2) AndAlso BallOn(c + dc(d), r + dr(d)) AndAlso Not BallOn(c + dc(d) * 2, r + dr(d) * 2) Then Return True
                Next
            Next
        Next
        Return False
    End Function

    Private Sub GameEnd()
        Gameover = True
        MessageBox.Show("動かせる玉がありません。移動回数：" & Score, "GameOver")
        Dim i, k As Integer
        For i = 0 To 2
            ' 移動回数が多いほど上位。同じ回数はランクインしない
            If TopScore(i) = Score Then
                Exit For
            ElseIf TopScore(i) < Score Then
                ' For i = 0 this runs k = 1 and then 0, moving 2nd to 3rd and then 1st to 2nd. For
                ' i = 2 it runs not at all, so the old 3rd is just overwritten.
                For k = 1 To i Step -1    'ランクダウンさせる
                    TopScore(k + 1) = TopScore(k)
                    UserName(k + 1) = UserName(k)
                Next
                TopScore(i) = Score
                ' The name is read from the dialog after it closes. The file is written only in
                ' this branch, so a count that does not rank leaves it untouched.
                NameInput.ShowDialog()
                UserName(i) = NameInput.TextBox1.Text
                ScoreWrite(Path)
                Exit For
            End If
        Next
    End Sub

    '順位ごとに名前の行と回数の行を書く。ScoreRead はこの順で読む
    Public Sub ScoreWrite(ByVal p As String)
        Dim w As New System.IO.StreamWriter(p, False, System.Text.Encoding.Default)
        Dim n As Integer
        For n = 0 To 2
            w.WriteLine(UserName(n))
            w.WriteLine(TopScore(n))
        Next
        w.Close()
    End Sub

    Public Sub ScoreRead(ByVal p As String)
        If System.IO.File.Exists(p) Then
            Dim r As New System.IO.StreamReader(p, System.Text.Encoding.Default)
            Dim n As Integer
            For n = 0 To 2
                UserName(n) = r.ReadLine()
                TopScore(n) = CInt(r.ReadLine())
            Next
            r.Close()
        End If
    End Sub

End Module
