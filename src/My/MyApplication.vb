Namespace My

    ' The My.Application framework runs the program: its Main opens the form made here as the
    ' main window, and the program ends when that window closes.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Awaserukun.FormMain
        End Sub

    End Class

End Namespace
