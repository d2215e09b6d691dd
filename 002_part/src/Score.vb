''' <summary>
''' Shows a dialog with three ranked entries for each of eight score rows. ReadScore is called
''' first, and the rows are then filled from the shared UserName and TopScore arrays into labels
''' SLabel1 to SLabel3. If the reset prompt is answered Yes, every entry is cleared and
''' HighScoreWrite is called before the labels are redrawn.
''' </summary>
Public Class Score
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Score_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Byte
        Call ReadScore()
        For i = 0 To 7
            SLabel1(i).Text = "1st   " & UserName(i, 0) & "  " & TopScore(i, 0) & "回"
            SLabel2(i).Text = "2nd   " & UserName(i, 1) & "  " & TopScore(i, 1) & "回"
            SLabel3(i).Text = "3th   " & UserName(i, 2) & "  " & TopScore(i, 2) & "回"
            ' A zero score marks an empty slot, so the text built above is replaced; for example,
            ' TopScore(3, 0) = 0 shows "1st  Null".
            If TopScore(i, 0) = 0 Then SLabel1(i).Text = "1st  Null"
            If TopScore(i, 1) = 0 Then SLabel2(i).Text = "2nd  Null"
            If TopScore(i, 2) = 0 Then SLabel3(i).Text = "3th  Null"
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim s As Short
        Dim i As Byte
        If MessageBox.Show("スコアをリセットしますか", "ハノイの塔", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            For i = 0 To 7
                For s = 0 To 2
                    UserName(i, s) = ""
                    TopScore(i, s) = 0
                Next
            Next
            Call HighScoreWrite()
        End If
        ' Runs whether or not the reset was confirmed, so a No answer just repaints the current
        ' values.
        For i = 0 To 7
            SLabel1(i).Text = "1st   " & UserName(i, 0) & "  " & TopScore(i, 0) & "回"
            SLabel2(i).Text = "2nd   " & UserName(i, 1) & "  " & TopScore(i, 1) & "回"
            SLabel3(i).Text = "3th   " & UserName(i, 2) & "  " & TopScore(i, 2) & "回"
            If TopScore(i, 0) = 0 Then SLabel1(i).Text = "1st  Null"
            If TopScore(i, 1) = 0 Then SLabel2(i).Text = "2nd  Null"
            If TopScore(i, 2) = 0 Then SLabel3(i).Text = "3th  Null"
        Next
    End Sub
End Class
