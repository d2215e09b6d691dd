Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that a test opens, so that none is left hanging: each answer, in
''' order, is given to the modal form on top when the poll next finds one. A dialog that finds
''' no answer left is closed with Cancel and noted as "UNANSWERED".
''' </summary>
Module Dialogs
    Private ReadOnly Pending As New Queue(Of Action(Of Form))
    Private WithEvents Poll As New Timer With {.Interval = 100}
    ''' <summary>Type and caption of each dialog the poll met, in order.</summary>
    Public ReadOnly Asked As New List(Of String)

    Public Sub Answer(ByVal ParamArray answers() As Action(Of Form))
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Pending.Clear()
        For Each a In answers
            Pending.Enqueue(a)
        Next
        Asked.Clear()
        Poll.Start()
    End Sub

    ''' <summary>Answers a MessageBox (or any dialog) with the given result.</summary>
    Public Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then top = f
        Next
        If top Is Nothing Then Return
        If Pending.Count = 0 Then
            Asked.Add("UNANSWERED " & top.GetType().Name & ":" & top.Text)
            top.DialogResult = DialogResult.Cancel
            Return
        End If
        Asked.Add(top.GetType().Name & ":" & top.Text)
        ' Run through the dialog's own message loop, so that a dialog the answer opens in turn
        ' is answered by a later tick.
        Dim a = Pending.Dequeue()
        top.BeginInvoke(a, top)
    End Sub

    ''' <summary>Raises a control's event through its own protected On... method, as input would.</summary>
    Public Sub Fire(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>A left click at (x, y) through the control's own MouseClick path.</summary>
    Public Sub ClickAt(ByVal c As Control, ByVal x As Integer, ByVal y As Integer)
        Fire(c, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ''' <summary>Lets the timers run until done() holds; False when 10 seconds pass first.</summary>
    Public Function Pump(ByVal done As Func(Of Boolean)) As Boolean
        Dim until = Date.Now.AddSeconds(10)
        Do Until done()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
        Return True
    End Function
End Module
