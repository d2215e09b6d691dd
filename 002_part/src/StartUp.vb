''' <summary>
''' Closes with OK only after a combo box item is chosen, setting DiskLimit to the chosen index plus
''' two, so the first item gives 2.
''' </summary>
Public Class StartUp

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If ComboBox1.SelectedIndex = -1 Then
            Exit Sub
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            DiskLimit = ComboBox1.SelectedIndex + 2
            Me.Close()
        End If
    End Sub

End Class
