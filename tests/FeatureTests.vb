<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' One test for each feature of the program, run through the form that the program opens.
Public Class FeatureTests

    <Fact>
    Public Sub StartOpensTheMainWindowWithItsDefaultsAndTheAboutBox()
        ' The application object is built directly and its protected OnCreateMainForm is invoked,
        ' so the test checks the same form the program would open as its main window; WithForm
        ' then shows that instance instead of a new one.
        Dim app As New Global.Awaserukun.My.MyApplication
        GetType(Global.Awaserukun.My.MyApplication).GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        Dim main As FormMain = app.GetType().GetProperty("MainForm", Hidden).GetValue(app)
        WithForm(Sub(f)
                     Assert.Equal("あわせるくん", f.Text)
                     ' At start the form shows 80 beats per minute, 4 beats, ratio 0, and the
                     ' button offers START.
                     Assert.Equal({"80", "4", "4", "0", "START"}, {f.dudBeatSpeed.Text, f.dudBeatsNum.Text, f.dudBeatsStd.Text, f.dudExpandRatio.Text, f.btnStartStop.Text})

                     Dim about As AboutBox1 = Nothing
                     ' The about box is shown modally, so PerformClick on the menu item does not
                     ' return until the box closes; this timer ticks inside that dialog's message
                     ' loop, finds the box once it is visible, and presses OK.
                     Dim closer As New Timer With {.Interval = 50}
                     AddHandler closer.Tick, Sub()
                                                 about = Application.OpenForms.OfType(Of AboutBox1)().FirstOrDefault()
                                                 If about IsNot Nothing AndAlso about.Visible Then closer.Stop() : about.OKButton.PerformClick()
                                             End Sub
                     closer.Start()
                     f.ToolStripMenuItemAbout.PerformClick()
                     ' The box captured by the timer must report OK once the modal call returns.
                     Assert.Equal(DialogResult.OK, about.DialogResult)
                 End Sub, main)
    End Sub

    <Fact>
    Public Sub StartCountsInThenRunsTheBeatsOfTheBarUntilStop()
        WithForm(Sub(f)
                     ' Index 0 is the fastest tempo in the list (208, by the rule tests), so the
                     ' run finishes quickly.
                     f.dudBeatSpeed.SelectedIndex = 0
                     f.dudBeatsNum.SelectedIndex = 4
                     ' Recording starts before the click, so the count-in value is the first one
                     ' captured.
                     Dim shown = Record(f.lbNowBeatNum)
                     f.btnStartStop.PerformClick()
                     Assert.Equal("STOP", f.btnStartStop.Text)
                     ' While the beat runs, the tempo, beat count, tap and mode controls are
                     ' locked.
                     Assert.All({f.dudBeatSpeed, f.dudBeatsNum, f.dudBeatsStd, f.btnTap, f.rbtnFreeSet, f.rbtnAccelRitrd}, Sub(c) Assert.False(c.Enabled))
                     Assert.True(WaitFor(Function() shown.Count >= 6))
                     ' -1 and 0 are the count-in; index 4 gives a three-beat bar, so after 3 the
                     ' display wraps back to 1.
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
                     ' Refresh forces a synchronous paint in tempo-change mode before any start
                     ' has happened.
                     f.Refresh()
                     f.btnStartStop.PerformClick()
                     Assert.True(WaitFor(Function() f.lbNowBeatNum.Text = "1"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub BeatSoundsAreLinkedAndTheBeatGoesOnWithThem()
        WithForm(Sub(f)
                     f.cbSound1On.Checked = True
                     Assert.True(f.cbSoundOn.Checked)
                     f.cbSoundOn.Checked = False
                     ' Ticking a single beat sound turns the master box on, and clearing the
                     ' master also clears the single sound.
                     Assert.Equal({False, False}, {f.cbSoundOn.Checked, f.cbSound1On.Checked})
                     f.cbSound1On.Checked = True
                     f.dudBeatSpeed.SelectedIndex = 0
                     Dim shown = Record(f.lbNowBeatNum)
                     f.btnStartStop.PerformClick()
                     Assert.True(WaitFor(Function() shown.Count >= 7))
                     ' With the default four beats, the count-in and beats 1 to 4 still run while
                     ' sound is on.
                     Assert.Equal({"-1", "0", "1", "2", "3", "4", "1"}, shown.Take(7))
                 End Sub)
    End Sub

    <Fact>
    Public Sub TapsSetTheTempoFromTheGapBetweenThem()
        WithForm(Sub(f)
                     ' A first tap has no gap to measure and sets 40.
                     f.btnTap.PerformClick()
                     Assert.Equal("40", f.dudBeatSpeed.Text)
                     Threading.Thread.Sleep(500)
                     f.btnTap.PerformClick()
                     ' A 500 ms gap is 60000 / 500 = 120 per minute; the range allows for Sleep
                     ' and message handling stretching the gap.
                     Assert.InRange(CInt(f.dudBeatSpeed.Text), 112, 126)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ExpandLastLengthensOnlyTheLastBeatAndKeepsTheBar()
        WithForm(Sub(f)
                     f.rbtnExpandLast.Checked = True
                     f.dudExpandRatio.SelectedIndex = 1
                     f.btnStartStop.PerformClick()
                     Dim b = Beats(f)
                     ' Beat times are read from the private beat state, indexed from 1; start
                     ' alone fills them in.
                     Dim times = Enumerable.Range(1, 4).Select(Function(i) CInt(b.beat(i).time)).ToArray()
                     Assert.Equal({times(0), times(0)}, {times(1), times(2)})
                     Assert.True(times(2) < times(3))
                     ' The first three beats stay equal and only the last grows, while allBeat,
                     ' the bar length, is exactly their sum.
                     Assert.Equal(CInt(b.allBeat), times.Sum())
                 End Sub)
    End Sub

    <Fact>
    Public Sub FreeMoveSplitsTheBarAndFollowsTheSliders()
        WithForm(Sub(f)
                     Dim ratios = Function() {f.lbB1Ratio.Text, f.lbB2Ratio.Text, f.lbB3Ratio.Text, f.lbB4Ratio.Text}
                     f.rbtnFreeSet.Checked = True
                     ' Free mode starts from the four beats split evenly, with the starts of beats
                     ' 2 to 4 at 25, 50 and 75 percent.
                     Assert.Equal({25, 50, 75}, {f.tb2Beat.Value, f.tb3Beat.Value, f.tb4Beat.Value})
                     Assert.Equal({"25", "25", "25", "25"}, ratios())
                     Slide(f.tb3Beat, 10)
                     Assert.Equal({10, 10, 75}, {f.tb2Beat.Value, f.tb3Beat.Value, f.tb4Beat.Value})
                     ' Moving the start of beat 3 to 10 drags the start of beat 2 down with it.
                     ' Beat 1 keeps 10 percent, beat 2 shrinks to 0, beat 3 spans 10 to 75 and
                     ' beat 4 keeps 25.
                     Assert.Equal({"10", "0", "65", "25"}, ratios())
                     ' Beat 2, at 0 percent, still lasts one frame.
                     Assert.Equal(1, CInt(Beats(f).beat(2).time))
                     f.dudBeatsNum.SelectedIndex = 4
                     Assert.Equal({33, 67}, {f.tb2Beat.Value, f.tb3Beat.Value})
                     Assert.False(f.tb4Beat.Enabled)
                     ' Three beats re-split evenly at 33 and 67, giving 33, 34 and 33 so they add
                     ' to 100; beat 4's slider is disabled.
                     Assert.Equal({"33", "34", "33", "0"}, ratios())

                     f.dudBeatsNum.SelectedIndex = 0
                     f.dudBeatSpeed.SelectedIndex = 0
                     f.dudBeatsStd.SelectedIndex = 4
                     Slide(f.tb2Beat, 0)
                     Slide(f.tb5Beat, 100)
                     Dim shown = Record(f.lbNowBeatNum)
                     f.btnStartStop.PerformClick()
                     Assert.True(WaitFor(Function() shown.Count >= 10))
                     ' The fastest tempo with seven beats, and some beats squeezed to 0 percent,
                     ' still shows every beat number once.
                     Assert.Equal({"-1", "0", "1", "2", "3", "4", "5", "6", "7", "1"}, shown.Take(10))
                 End Sub)
    End Sub

    <Fact>
    Public Sub TempoChangeGoesFromBeforeThroughTheChangeToTheTargetTempo()
        WithForm(Sub(f)
                     f.dudBeatSpeed.SelectedIndex = 13
                     f.dudBeatsNum.SelectedIndex = 5
                     f.rbtnAccelRitrd.Checked = True
                     f.nudInterDuration.Value = 1
                     f.dudBeatSpeed2.SelectedIndex = 0
                     Dim stages As New List(Of String)
                     For Each stage In {f.laNowBeforeBeats, f.laNowInterBeats, f.laNowAfterBeats}
                         ' Each label's changes are logged with its name, so the order across the
                         ' three stages can be checked.
                         AddHandler stage.TextChanged, Sub() stages.Add(stage.Name & " " & stage.Text)
                     Next
                     f.btnStartStop.PerformClick()
                     Assert.True(WaitFor(Function() stages.Count >= 4))
                     ' The run goes through one count before the change and one during it, then
                     ' counts up after it.
                     Assert.Equal({"laNowBeforeBeats 1", "laNowInterBeats 1", "laNowAfterBeats 1", "laNowAfterBeats 2"}, stages.Take(4))
                     ' ChangeRatio must match 208 / 120 to six decimal places.
                     Assert.Equal(208 / 120, CDbl(Beats(f).ChangeRatio), 6)
                 End Sub)
    End Sub

    <Fact>
    Public Sub IndicatorMovesTheBallSidewaysOnlyWhenTheBeatIsSplit()
        WithForm(Sub(f)
                     f.dudBeatSpeed.SelectedIndex = 0
                     Dim spreads As New List(Of Integer)
                     For Each motion In {f.rbtnNormalIndicator, f.rbtn4SepIndicator, f.rbtn3SepIndicator}
                         motion.Checked = True
                         f.btnStartStop.PerformClick()
                         Dim xs As New List(Of Integer)
                         Assert.True(WaitFor(Function()
                                                 ' Sampling happens inside the condition, so the
                                                 ' ball's left edge is read on every pump until beat
                                                 ' 3.
                                                 xs.Add(BallX(f))
                                                 Return f.lbNowBeatNum.Text = "3"
                                             End Function))
                         f.btnStartStop.PerformClick()
                         spreads.Add(xs.Max() - xs.Min())
                     Next
                     Assert.Equal(0, spreads(0))
                     ' The normal indicator keeps the ball at one x position, while the split ones
                     ' sweep it across more than 100 pixels.
                     Assert.All(spreads.Skip(1), Sub(spread) Assert.True(spread > 100))
                 End Sub)
    End Sub

    <Fact>
    Public Sub QuitClosesTheWindowAndEndsTheProgramWhileTheBeatRuns()
        Dim f As FormMain = Nothing
        ' The form runs on its own thread and message loop, as a real start would. Shown starts
        ' the beat, and the first beat 1 presses Quit while the beat timer is running.
        Dim program As New Threading.Thread(Sub()
                                                f = New FormMain
                                                AddHandler f.Shown, Sub() f.btnStartStop.PerformClick()
                                                AddHandler f.lbNowBeatNum.TextChanged, Sub() If f.lbNowBeatNum.Text = "1" Then f.ToolStripMenuItemQuit.PerformClick()
                                                Application.Run(f)
                                            End Sub)
        ' A background thread cannot keep the test process alive if the loop hangs; Join gives
        ' Application.Run 30 seconds to return.
        program.IsBackground = True
        program.Start()
        Assert.True(program.Join(30000))
        Assert.True(f.IsDisposed)
    End Sub

End Class
