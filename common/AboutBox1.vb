''' <summary>
''' On load, it fills the dialog's caption, product label and version label from the running
''' assembly's information, and it closes on OK.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' タイトルとバージョンはアセンブリ情報から取る
        Me.Text = My.Application.Info.Title & " のバージョン情報"
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "バージョン " & My.Application.Info.Version.ToString
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
