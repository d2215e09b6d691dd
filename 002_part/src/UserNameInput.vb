''' <summary>
''' Lets a player who just placed in the top three enter a name, which it stores in the score table
''' and saves to disk before closing.
''' </summary>
Public Class UserNameInput

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Rank is the 1-based rank ClearCheck set; the score file is written only here.
        UserName(DiskLimit - 2, Rank - 1) = TextBox1.Text
        HighScoreWrite()
        Me.Close()
    End Sub

    Private Sub UserNameInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case Rank
            Case 1
                Result.Text = DiskLimit + 1 & "Disk  " & vbTab & "1st"
            Case 2
                Result.Text = DiskLimit + 1 & "Disk  " & vbTab & "2nd"
            Case 3
                Result.Text = DiskLimit + 1 & "Disk  " & vbTab & "3th"
        End Select
        ' Centers the label horizontally after its text is set, keeping a fixed top margin of 9.
        Result.Location = New Point(CInt((ClientSize.Width - Result.Width) / 2), 9)
    End Sub

End Class
