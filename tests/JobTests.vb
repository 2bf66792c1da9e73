<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' One test for each job of the program, run from the form as the program joins it.
Public Class JobTests

    <Fact>
    Public Sub StartOpensTheMainWindowWithItsDefaultsAndTheAboutBox()
        Dim app As New Global.Awaserukun.My.MyApplication
        Dim hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Global.Awaserukun.My.MyApplication).GetMethod("OnCreateMainForm", hidden).Invoke(app, Nothing)
        Dim main As FormMain = app.GetType().GetProperty("MainForm", hidden).GetValue(app)
        WithForm(Sub(f)
                     Assert.Equal("あわせるくん", f.Text)
                     Assert.Equal({"80", "4", "4", "0", "START"}, {f.dudBeatSpeed.Text, f.dudBeatsNum.Text, f.dudBeatsStd.Text, f.dudExpandRatio.Text, f.btnStartStop.Text})

                     Dim about As AboutBox1 = Nothing
                     Dim closer As New Timer With {.Interval = 50}
                     AddHandler closer.Tick, Sub()
                                                 about = Application.OpenForms.OfType(Of AboutBox1)().FirstOrDefault()
                                                 If about IsNot Nothing AndAlso about.Visible Then closer.Stop() : about.OKButton.PerformClick()
                                             End Sub
                     closer.Start()
                     f.ToolStripMenuItemAbout.PerformClick()
                     Assert.Equal(DialogResult.OK, about.DialogResult)
                 End Sub, main)
    End Sub

    <Fact>
    Public Sub StartCountsInThenRunsTheBeatsOfTheBarUntilStop()
        WithForm(Sub(f)
                     f.dudBeatSpeed.SelectedIndex = 0
                     f.dudBeatsNum.SelectedIndex = 4
                     Dim shown = Record(f.lbNowBeatNum)
                     f.btnStartStop.PerformClick()
                     Assert.Equal("STOP", f.btnStartStop.Text)
                     Assert.All({f.dudBeatSpeed, f.dudBeatsNum, f.dudBeatsStd, f.btnTap, f.rbtnFreeSet, f.rbtnAccelRitrd}, Sub(c) Assert.False(c.Enabled))
                     Assert.True(WaitFor(Function() shown.Count >= 6))
                     Assert.Equal({"-1", "0", "1", "2", "3", "1"}, shown.Take(6))
                     f.btnStartStop.PerformClick()
                     Assert.Equal("START", f.btnStartStop.Text)
                     Assert.All({f.dudBeatSpeed, f.dudBeatsNum, f.dudBeatsStd, f.btnTap, f.rbtnFreeSet, f.rbtnAccelRitrd}, Sub(c) Assert.True(c.Enabled))
                 End Sub)
    End Sub

    <Fact>
    Public Sub TempoChangeChosenBeforeTheFirstStartLetsTheFormRepaintAndStart()
        WithForm(Sub(f)
                     f.rbtnAccelRitrd.Checked = True
                     f.Refresh()
                     f.btnStartStop.PerformClick()
                     Assert.True(WaitFor(Function() f.lbNowBeatNum.Text = "1"))
                 End Sub)
    End Sub

End Class
