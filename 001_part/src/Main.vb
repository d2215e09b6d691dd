' Draws and runs the form for a plus-shaped board of 33 holes. The Paint handler draws the board
' from fixed pixel geometry and draws the balls from BallOn. The mouse handlers pass click
' positions to ClickCheck and let a held ball follow the cursor. Module-level state (Score,
' HoldOn, Gameover, HoldBall_X/Y, BallOn) links these handlers, and the start menu resets it
' through setvalue before repainting.
Imports System.Drawing.Drawing2D

Public Class Main

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.アイコン2 'アイコン

        ' Load runs before the first Paint, so the first drawing already shows the state prepared
        ' here.
        ScoreRead(Path)
        setvalue()

        Moving.Text = "移動回数：" & Score

    End Sub

    Private Sub Main_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick 'クリック位置の取得
        ' Once Gameover is set, clicks are ignored entirely.
        If Gameover Then Return
        ' Pixel coordinates are narrowed to Short and passed with the current hold state.
        ClickCheck(CShort(e.X), CShort(e.Y), HoldOn)
        Moving.Text = "移動回数：" & Score
    End Sub

    Private Sub Main_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove 'マウスの移動している場所の取得
        ' Only repaints while a ball is held, so ordinary mouse movement causes no redraw.
        If HoldOn Then
            HoldBall_X = e.X
            HoldBall_Y = e.Y
            Me.Invalidate()
        End If
    End Sub

    Private Sub Main_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' Twelve corners trace the plus shape, leaving a 10-pixel margin around the outer holes
        ' (leftmost holes start at x=30, the outline at x=20).
        Dim Board As Point() = {New Point(20, 110), New Point(90, 110), New Point(90, 40), _
                                New Point(210, 40), New Point(210, 110), New Point(280, 110), _
                                New Point(280, 230), New Point(210, 230), New Point(210, 300), _
                                New Point(90, 300), New Point(90, 230), New Point(20, 230)}
        Dim i As Byte, j As Byte

        '**************************************************************盤の描画*********************************************************************
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        e.Graphics.FillPolygon(Brushes.SkyBlue, Board)

        ' A hole at column j, row i has its top-left at (j*35+30, i*35+50) with a 30-pixel
        ' diameter, leaving 5-pixel gaps. Columns 2–4 fill all seven rows.
        For i = 0 To 6
            For j = 2 To 4
                e.Graphics.FillEllipse(Brushes.White, j * 35 + 30, i * 35 + 50, 30, 30)
            Next
        Next

        ' The i*175 offset moves columns 0–1 to 5–6 (j=0, i=1 gives x=205 = 5*35+30), covering
        ' rows 2–4 only, which gives 21+12=33 holes.
        For i = 0 To 1
            For j = 0 To 1
                For k As Byte = 2 To 4
                    e.Graphics.FillEllipse(Brushes.White, j * 35 + 30 + (i * 175), k * 35 + 50, 30, 30)
                Next
            Next
        Next

        ' Outlines come after all fills so no fill covers them.
        For i = 0 To 6
            For j = 2 To 4
                e.Graphics.DrawEllipse(Pens.Black, j * 35 + 30, i * 35 + 50, 30, 30)
            Next
        Next

        For i = 0 To 1
            For j = 0 To 1
                For k As Byte = 2 To 4
                    e.Graphics.DrawEllipse(Pens.Black, j * 35 + 30 + (i * 175), k * 35 + 50, 30, 30)
                Next
            Next
        Next
        '**************************************************************盤の描画*********************************************************************

        '**************************************************************ボールの描画*****************************************************************
        For i = 0 To 6
            For j = 0 To 6
                ' BallOn is indexed (column, row), and every true cell is drawn with no check
                ' against the hole shape.
                If BallOn(j, i) Then
                    e.Graphics.FillEllipse(Brushes.Blue, j * 35 + 30, i * 35 + 50, 30, 30)
                End If
            Next
        Next

        ' Drawn last so it sits on top; subtracting the radius of 15 centres it on the cursor.
        If HoldOn Then e.Graphics.FillEllipse(Brushes.Red, HoldBall_X - 15, HoldBall_Y - 15, 30, 30)
        '**************************************************************ボールの描画******************************************************************

    End Sub

    Private Sub スタートSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スタートSToolStripMenuItem.Click
        Score = 0
        Moving.Text = "移動回数：" & Score

        ' Score is cleared first, and Invalidate redraws the reset board.
        setvalue()
        Me.Invalidate()
    End Sub

    Private Sub 成績ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成績ToolStripMenuItem.Click
        ScoreBook.ShowDialog()
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

End Class
