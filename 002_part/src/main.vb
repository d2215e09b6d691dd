''' <summary>
''' Runs a Tower of Hanoi board on a form. Load builds score labels, reads saved scores and stacks
''' every disk on peg 1, marking pegs 0 and 2 empty. Mouse clicks alternate between picking up a
''' disk and dropping it on the clicked peg, with Hold and HoldIndex carrying the lifted disk
''' between the two clicks. While a disk is held, mouse moves drag it, and Paint redraws the base,
''' pegs and disks. DiskLimit + 1 serves as the "no disk" value in HoldIndex, DiskTop and DiskOn.
''' </summary>
Public Class main

    Private Sub main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short, j As Short
        Dim j2 As Byte, i2 As Byte

        'ラベルの生成
        For i = 0 To 7
            SLabel1(i) = New Label
            SLabel2(i) = New Label
            SLabel3(i) = New Label
            SLabel1(i).Location = New Point(6, 12)
            SLabel2(i).Location = New Point(6, 38)
            SLabel3(i).Location = New Point(6, 64)
            SLabel1(i).Width = 200
            SLabel2(i).Width = 200
            SLabel3(i).Width = 200
            Score.TabControl1.TabPages(i).Controls.Add(SLabel1(i))
            Score.TabControl1.TabPages(i).Controls.Add(SLabel2(i))
            Score.TabControl1.TabPages(i).Controls.Add(SLabel3(i))
        Next

        'スコア読込
        ReadScore()

        Me.Icon = My.Resources.ハノイの塔2

        'ディスク設定
        For j = 0 To DiskLimit
            SizeSet(Disk_Width(j), j)
            SetLocation_x(Disk_X(j), Disk_Width(j), 1)
            '↑システム上、ディスクは大きいほうが小さい数値である。
            setlocation_y(Disk_Y(j), DiskLimit, CByte(j))
            DiskOn(j, 1) = CByte(j)
        Next j

        ' Step 2 visits only pegs 0 and 2, leaving peg 1 as filled above, and every slot of those
        ' two pegs holds DiskLimit + 1.
        For j2 = 0 To 2 Step 2
            'DiskTopにはtopDiskのインデックス番号を代入
            DiskTop(j2) = DiskLimit + 1

            'DiskOnは最初、DiskLimit＞.....と逆向きに格納されている
            For i2 = 0 To DiskLimit
                DiskOn(i2, j2) = DiskLimit + 1
            Next
        Next

        MovingNumber.Text = "移動回数：" & MN
    End Sub

    Private Sub main_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick

        If GameExit Then Exit Sub

        If Not Hold Then
            Try
                ' If DiskGet throws for a click, the handler ends with nothing held.
                DiskGet(PushClick(e.X, e.Y))
            Catch
                Exit Sub
            End Try

            BarIndex = PushClick(e.X, e.Y)
            ' If DiskGet left HoldIndex at DiskLimit + 1, no disk was lifted and Hold stays False.
            If HoldIndex = DiskLimit + 1 Then Exit Sub
            Hold = True
        Else
            'クリックされた位置の数値が棒の数値なら移動
            If PushClick(e.X, e.Y) <> 3 Then
                ' Dropping a disk back on the peg it came from does not add to the count.
                If BarIndex <> PushClick(e.X, e.Y) Then
                    MN += 1
                End If

                ' When PutDisk refuses the drop, the count is stepped back and the disk stays held
                ' for another try.
                If Not PutDisk(PushClick(e.X, e.Y), HoldIndex) Then
                    MN -= 1
                    Exit Sub
                End If

                MovingNumber.Text = "移動回数：" & MN

                ' The target peg's DiskTop now records the dropped disk, and HoldIndex returns to
                ' the empty value.
                DiskTop(PushClick(e.X, e.Y)) = HoldIndex
                HoldIndex = DiskLimit + 1
                Hold = False
            End If
        End If

        Invalidate()

        Try
            ' ClearCheck runs after every click, and any exception from it or from PushClick is
            ' ignored.
            ClearCheck(PushClick(e.X, e.Y))
        Catch
        End Try

    End Sub

    Private Sub main_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        '移動中に持ち上げているディスクを表示
        If Hold Then
            ' The held disk is centred on the cursor: a disk 40 wide with the cursor at x = 200
            ' gets Disk_X = 180.
            Disk_X(HoldIndex) = e.X - Disk_Width(HoldIndex) / 2
            Disk_Y(HoldIndex) = e.Y - 5
        End If

        Invalidate()

    End Sub

    Private Sub main_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        '基盤表示
        e.Graphics.FillRectangle(Brushes.Black, 30, 160, 440, 10)

        '穴棒の表示
        e.Graphics.FillRectangle(Brushes.Black, 100, 50, 10, 110)
        e.Graphics.FillRectangle(Brushes.Black, 245, 50, 10, 110)
        e.Graphics.FillRectangle(Brushes.Black, 390, 50, 10, 110)

        ' Once the game has ended, only the base and pegs are painted.
        If GameExit Then Exit Sub

        'ディスクのペイント
        For i As Byte = 0 To DiskLimit
            ' ColorSet fills MyBrush for each disk index before that disk is drawn.
            ColorSet(i, MyBrush)
            e.Graphics.FillRectangle(MyBrush, Disk_X(i), Disk_Y(i), Disk_Width(i), 10)
        Next
    End Sub

    Private Sub スタートSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スタートSToolStripMenuItem.Click
        ' スタート処理。開始していた場合諸々の初期化を行う
        If MessageBox.Show("今の状態を放棄して新しく始めますか？", "ハノイの塔", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            AllReset()
        End If
    End Sub

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        ' アプリケーション終了
        Application.Exit()
    End Sub

    Private Sub 成績CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成績CToolStripMenuItem.Click
        Score.ShowDialog()
    End Sub

    Private Sub バージョン情報OToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報OToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub
End Class
