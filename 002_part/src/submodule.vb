''' <summary>
''' Runs the disk-moving game's rules over the shared state in value. AllReset stacks every disk on
''' peg 1 and empties pegs 0 and 2. PushClick maps a click to a peg, DiskGet lifts a peg's top disk
''' into HoldIndex, and PutDisk drops a disk onto a peg after BigOrSmall refuses a larger index on a
''' smaller one. When peg 0 or 2 is full, ClearCheck ranks the move count MN and shows
''' UserNameInput, whose handler calls HighScoreWrite. ReadScore loads the same layout back.
''' </summary>
Module submodule
    Public Sub SizeSet(ByRef w As Integer, ByVal d As Short) 'ディスクサイズ決定
        ' Width grows by 10 per index: d = 9 gives 140, d = 0 gives 50, so index 0 is the
        ' narrowest disk.
        w = 140 - (9 - d) * 10
    End Sub

    Public Sub SetLocation_x(ByRef x As Short, ByVal w As Short, ByVal b As Byte)    'ディスクX座標決定
        Select Case b
            Case 0
                ' Centers the disk on the peg, with x = center − w/2 + 5: a width-140 disk on peg
                ' 0 gets x = 35.
                x = CShort(100 - (w / 2 - 5))
            Case 1
                x = CShort(245 - (w / 2 - 5))
            Case 2
                x = CShort(390 - (w / 2 - 5))
        End Select
    End Sub

    Public Sub setlocation_y(ByRef y As Short, ByVal l As Byte, ByVal v As Byte)    'ディスクY座標決定
        ' This reduces to 150 + 10v − 10l; with l = 9, v = 0 gives 60 and v = 9 gives 150, so
        ' higher indices sit lower.
        y = CShort(70 + (l - (l - v)) * 10 + ((9 - l) * 10 - 10))
    End Sub

    Public Sub ColorSet(ByVal n As Byte, ByRef b As Brush)
        ' Colors repeat every three indices; n outside 0–9 leaves b unchanged.
        If n = 0 Or n = 3 Or n = 6 Or n = 9 Then
            b = Brushes.Blue
        ElseIf n = 1 Or n = 4 Or n = 7 Then
            b = Brushes.Red
        ElseIf n = 2 Or n = 5 Or n = 8 Then
            b = Brushes.Yellow
        End If
    End Sub

    Public Function PushClick(ByVal x As Integer, ByVal y As Integer) As Short   'クリックの位置を比較（ディスクの部分）
        Dim Peg As Short
        ' Each band is 140 wide, matching the widest disk; any click outside them returns 3.
        If y >= 50 And y <= 170 Then
            If x > 35 And x < 175 Then
                Peg = 0
            ElseIf x > 180 And x < 320 Then
                Peg = 1
            ElseIf x > 325 And x < 465 Then
                Peg = 2
            Else
                Peg = 3
            End If
        Else
            Peg = 3
        End If
        Return Peg
    End Function

    Public Sub DiskGet(ByVal b As Byte)
        Dim i As Byte
        ' Slot 0 is the top of a stack, so the first non-empty slot found holds the top disk; on
        ' an empty peg nothing changes.
        For i = 0 To DiskLimit
            If DiskOn(i, b) = DiskLimit + 1 Then
                Continue For
            Else
                HoldIndex = DiskOn(i, b)
                ' DiskTop becomes the newly exposed disk, or DiskLimit + 1 once the peg is empty.
                If i = DiskLimit Then
                    DiskTop(b) = DiskLimit + 1
                Else
                    DiskTop(b) = DiskOn(i + 1, b)
                End If
                DiskOn(i, b) = DiskLimit + 1
                Exit For
            End If
        Next
    End Sub

    Public Function PutDisk(ByVal b As Byte, ByVal d As Byte) As Boolean
        'ディスクを置く
        Dim ID As Byte
        ' An empty peg's DiskTop of DiskLimit + 1 exceeds every disk index, so any disk is
        ' accepted there.
        If BigOrSmall(DiskTop(b), d) = False Then
            Return False
        Else
            For ID = 0 To DiskLimit
                ' The index equals DiskLimit − ID, so slots fill from the bottom up: with
                ' DiskLimit = 4, ID 0 is slot 4, and Y = 150 − 10·ID matches setlocation_y.
                If DiskOn(ID + (DiskLimit - ID * 2), b) = DiskLimit + 1 Then
                    DiskOn(ID + (DiskLimit - ID * 2), b) = d
                    Select Case b
                        Case 0
                            Disk_X(d) = CShort(100 - (Disk_Width(d) / 2 - 5))
                        Case 1
                            Disk_X(d) = CShort(245 - (Disk_Width(d) / 2 - 5))
                        Case 2
                            Disk_X(d) = CShort(390 - (Disk_Width(d) / 2 - 5))
                    End Select
                    Disk_Y(d) = CShort(150 - ID * 10)
                    Return True
                Else
                    Continue For
                End If
            Next
        End If
    End Function

    'ディスクの大小比較を行う(True=SmallerThanBigger)
    Public Function BigOrSmall(ByVal t As Integer, ByVal d As Integer) As Boolean
        If t < d Then
            MessageBox.Show("下の円盤が小さいので置けません", "ハノイの塔", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    'bで指定された塔が完成かを調べる
    Public Sub ClearCheck(ByVal b As Byte)
        ' Slot 0 fills last, so holding disk 0 there means the whole stack is on a goal peg.
        If DiskOn(0, b) = 0 And (b = 0 Or b = 2) Then
            Dim i As Short
            For i = 0 To 2
                ' Rows are DiskLimit − 2, so DiskLimit 2–9 map to rows 0–7; a tie records nothing,
                ' and 0 counts as an empty rank.
                If TopScore(DiskLimit - 2, i) = MN Then
                    Exit For
                ElseIf TopScore(DiskLimit - 2, i) > MN Or TopScore(DiskLimit - 2, i) = 0 Then
                    Rank = i + 1
                    Try    'ランクダウンさせる
                        Dim k As Short
                        ' Runs only when i ≤ 1: for i = 0 it moves 2nd→3rd and then 1st→2nd; for i
                        ' = 2 the old third entry is simply overwritten.
                        For k = 1 To i Step -1
                            TopScore(DiskLimit - 2, k + 1) = TopScore(DiskLimit - 2, k)
                            UserName(DiskLimit - 2, k + 1) = UserName(DiskLimit - 2, k)
                        Next
                    Catch ex As Exception
                    End Try
                    TopScore(DiskLimit - 2, i) = MN
                    UserNameInput.ShowDialog()
                    Exit For
                End If
            Next
            If MessageBox.Show("もう一度？", "Clear!!", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                AllReset()    'ゲームループする
            Else
                GameExit = True
            End If
        End If
    End Sub

    Public Sub AllReset()
        GameExit = False
        ' DiskLimit is read only after this dialog returns.
        StartUp.ShowDialog()
        Rank = 0
        MN = 0
        HoldIndex = DiskLimit + 1
        Hold = False
        main.MovingNumber.Text = "移動回数：" & MN
        '円盤のセッティング
        Dim i As Short
        ' Disk i goes into slot i of peg 1, so the smallest disk is on top.
        For i = 0 To DiskLimit
            'サイズ-ID対応
            SizeSet(Disk_Width(i), i)
            SetLocation_x(Disk_X(i), Disk_Width(i), 1)
            setlocation_y(Disk_Y(i), DiskLimit, i)
            DiskOn(i, 1) = i
        Next
        '塔のセッティング
        Dim n, m As Byte
        ' Step 2 clears only pegs 0 and 2.
        For n = 0 To 2 Step 2
            DiskTop(n) = DiskLimit + 1
            For m = 0 To DiskLimit
                DiskOn(m, n) = DiskLimit + 1
            Next
        Next
        main.Invalidate()
    End Sub

    Public Sub HighScoreWrite()
        ' Overwrites the file each time: 8 rows × 3 ranks, each entry as a name line and then a
        ' score line.
        Dim w As New System.IO.StreamWriter(value.Path, False, System.Text.Encoding.Default)
        Dim i As Byte 'DiskLimit
        Dim n As Short 'ランキング
        For i = 0 To 7
            For n = 0 To 2
                w.WriteLine(UserName(i, n))    '0~2 1st~3rd
                w.WriteLine(TopScore(i, n))
            Next
        Next
        w.Close()
        w = Nothing
    End Sub

    Public Sub ReadScore()
        If System.IO.File.Exists(Path) Then
            Dim r As New System.IO.StreamReader(Path, System.Text.Encoding.Default)
            Dim i As Byte 'DiskLimit
            Dim n As Short 'ランキング
            For i = 0 To 7
                For n = 0 To 2
                    ' Reads in the same order HighScoreWrite writes, so the two loops must stay in
                    ' step.
                    UserName(i, n) = r.ReadLine()
                    TopScore(i, n) = CInt(r.ReadLine())
                Next
            Next
            r.Close()
            r = Nothing
        End If
    End Sub

End Module
