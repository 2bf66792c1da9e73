' Drives FormMain as a person would: the form is shown, and the test thread pumps its messages
' while the form's own beat timer runs.
Friend Module Driver

    Friend Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Friend Sub WithForm(test As Action(Of FormMain), Optional form As FormMain = Nothing)
        If form Is Nothing Then form = New FormMain
        form.Show()
        Application.DoEvents()
        Try
            test(form)
        Finally
            form.Close()
        End Try
    End Sub

    ' Pumps the messages until the condition holds, or gives up after a generous time.
    Friend Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim limit = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(2)
        Loop
        Return True
    End Function

    ' The form keeps its beat state in the private structure myBeats.
    Friend Function Beats(form As FormMain) As Object
        Return GetType(FormMain).GetField("myBeats", Hidden).GetValue(form)
    End Function

    ' Every text that a control shows from now on, in order.
    Friend Function Record(control As Control) As List(Of String)
        Dim seen As New List(Of String)
        AddHandler control.TextChanged, Sub() seen.Add(control.Text)
        Return seen
    End Function

    ' A slider moved by hand raises Scroll, which setting Value alone does not.
    Friend Sub Slide(bar As TrackBar, value As Integer)
        bar.Value = value
        GetType(TrackBar).GetMethod("OnScroll", Hidden).Invoke(bar, {EventArgs.Empty})
    End Sub

    ' The left edge of the ball in the conductor picture, the only thing in it that is not black.
    Friend Function BallX(form As FormMain) As Integer
        Dim picture As Bitmap = CType(GetType(FormMain).GetProperty("pbConductor", Hidden).GetValue(form), PictureBox).Image
        Dim black = Color.Black.ToArgb()
        For y = 0 To picture.Height - 1 Step 16
            For x = 0 To picture.Width - 1 Step 16
                If picture.GetPixel(x, y).ToArgb() <> black Then
                    Dim left = x
                    Do While left > 0 AndAlso picture.GetPixel(left - 1, y).ToArgb() <> black
                        left -= 1
                    Loop
                    Return left
                End If
            Next
        Next
        Return -1
    End Function

End Module
