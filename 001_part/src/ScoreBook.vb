''' <summary>
''' Each time the dialog loads, it writes one label per rank from the shared TopScore and UserName
''' arrays, as place, name and count with 回, and it closes on OK.
''' </summary>
Public Class ScoreBook

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ScoreBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Ranks() As Label = {Label1, Label2, Label3}
        Dim Names() As String = {"1st", "2nd", "3rd"}
        Dim i As Integer
        For i = 0 To 2
            ' TopScore 0 は空きなので "Null" と表示する
            If TopScore(i) = 0 Then
                Ranks(i).Text = Names(i) & "  Null"
            Else
                ' There are three spaces after the place here against two before Null, and tests
                ' compare these strings exactly.
                Ranks(i).Text = Names(i) & "   " & UserName(i) & "  " & TopScore(i) & "回"
            End If
        Next
    End Sub

End Class
