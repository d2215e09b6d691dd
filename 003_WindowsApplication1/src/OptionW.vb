''' <summary>
''' Options dialog for the Main form's colors, panel visibility and timer speeds. On load it copies
''' Main's current colors into the swatch controls, whose BackColor holds each pending color while
''' the dialog is open. The swatch handlers share one ColorDialog, and OK writes every swatch,
''' checkbox and trackbar value back to Main. Cancel writes nothing, so any pending edits are lost.
''' </summary>
Public Class OptionW

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' BBC's color is used both for Main's background and for the three label backgrounds, so
        ' the labels blend into the form.
        Main.Panel1.BackColor = BC.BackColor
        Main.BackColor = BBC.BackColor

        Main.Label1.ForeColor = NC.BackColor
        Main.Label2.ForeColor = NC.BackColor
        Main.Label7.ForeColor = HC.BackColor

        Main.Label2.BackColor = BBC.BackColor
        Main.Label7.BackColor = BBC.BackColor
        Main.Label1.BackColor = BBC.BackColor
        Main.ScoreT.ForeColor = SoC.BackColor
        Main.StageT.ForeColor = StC.BackColor

        ' Showing VJS makes Main 30 pixels taller (212 to 242) so the control has room, and hiding
        ' it shrinks the form back.
        If CheckBox1.Checked = True Then
            Main.Size = New System.Drawing.Size(186, 242)
            Main.VJS.Visible = True
            Main.VJS.Enabled = True
        Else
            Main.Size = New System.Drawing.Size(186, 212)
            Main.VJS.Visible = False
            Main.VJS.Enabled = False
        End If

        If CheckBox2.Checked = True Then
            Main.N1P.Visible = True
            Main.N2P.Visible = True
            Main.Label1.Visible = True
            Main.Label2.Visible = True
        Else
            Main.N1P.Visible = False
            Main.N2P.Visible = False
            Main.Label2.Visible = False
            Main.Label1.Visible = False
        End If

        If CheckBox3.Checked = True Then
            Main.Label7.Visible = True
            Main.HoldImage.Visible = True
        Else
            Main.Label7.Visible = False
            Main.HoldImage.Visible = False
        End If

        ' Timer intervals are in milliseconds. TrackBar2 drives both Block and MMotion, so those
        ' two timers always run at the same rate.
        Main.Timer1.Interval = TrackBar1.Value
        Main.Block.Interval = TrackBar2.Value
        Main.MMotion.Interval = TrackBar2.Value

        ' DialogResult is set before Close so a caller using ShowDialog can tell OK from Cancel.
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OptionW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' NC is loaded from Label1 alone, but OK applies it to both Label1 and Label2.
        BC.BackColor = Main.Panel1.BackColor
        BBC.BackColor = Main.BackColor
        SoC.BackColor = Main.ScoreT.ForeColor
        StC.BackColor = Main.StageT.ForeColor
        NC.BackColor = Main.Label1.ForeColor
        HC.BackColor = Main.Label7.ForeColor

    End Sub

    Private Sub BC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BC.Click
        ' Only an OK from the color picker changes the swatch. Cancelling the picker keeps the
        ' previous color.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            BC.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub BBC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BBC.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            BBC.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub SoC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SoC.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SoC.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub StC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StC.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            StC.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub NC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NC.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NC.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub HC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HC.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            HC.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Resets only this dialog's controls to defaults. Main is unchanged until OK, when for example
    ''' TrackBar1's 70 becomes a 70 ms Timer1 interval.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BC.BackColor = Color.SkyBlue
        BBC.BackColor = Color.CornflowerBlue
        SoC.BackColor = Color.Gainsboro
        StC.BackColor = Color.DarkBlue
        NC.BackColor = Color.Yellow
        HC.BackColor = Color.White
        CheckBox1.Checked = False
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        TrackBar1.Value = 70
        TrackBar2.Value = 10
    End Sub

End Class
