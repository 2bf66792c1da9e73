' The rules that the features rest on: the frame length, tap-tempo limits, slider order, tempo curves and the auto stop.
Public Class RuleTests

    <Fact>
    Public Sub TheFramesOfABeatAt80PerMinuteLast750Milliseconds()
        WithForm(Sub(f)
                     f.btnStartStop.PerformClick()
                     Dim timer As Timers.Timer = GetType(FormMain).GetField("myTimer", Hidden).GetValue(f)
                     ' beat(1).time counts ticks of myTimer, so time × Interval is the beat's
                     ' length in milliseconds: 60000 / 80 = 750.
                     Assert.Equal(750.0, Beats(f).beat(1).time * timer.Interval)
                 End Sub)
    End Sub

    <Fact>
    Public Sub TapsCloserThan280MillisecondsGiveTheFastestTempo()
        WithForm(Sub(f)
                     f.btnTap.PerformClick()
                     Threading.Thread.Sleep(100)
                     f.btnTap.PerformClick()
                     ' Taps 100 ms apart would mean 600 per minute; the tempo is capped at 208.
                     Assert.Equal("208", f.dudBeatSpeed.Text)
                 End Sub)
    End Sub

    <Theory>
    <InlineData(2)>
    <InlineData(3)>
    <InlineData(4)>
    <InlineData(5)>
    <InlineData(6)>
    <InlineData(7)>
    Public Sub EachSliderPushesTheEarlierOnesDownAndTheLaterOnesUp(slider As Integer)
        WithForm(Sub(f)
                     f.dudBeatsNum.SelectedIndex = 0
                     f.rbtnFreeSet.Checked = True
                     Dim bars = {f.tb2Beat, f.tb3Beat, f.tb4Beat, f.tb5Beat, f.tb6Beat, f.tb7Beat}
                     Slide(bars(slider - 2), 0)
                     Slide(bars(slider - 2), 100)
                     ' Seven beats put tb2 to tb7 in use. Dragging one slider to 0 pulls every
                     ' earlier one to 0, and dragging it to 100 pushes it and every later one to
                     ' 100, while the earlier ones stay at 0.
                     Assert.Equal(Enumerable.Range(2, 6).Select(Function(k) If(k < slider, 0, 100)), bars.Select(Function(b) b.Value))
                 End Sub)
    End Sub

    <Theory>
    <InlineData(0, 1.0)>
    <InlineData(1, 1.5)>
    <InlineData(2, 2.0)>
    <InlineData(3, 4.0)>
    Public Sub EachCurveGivesItsOwnRatioPartWayThroughTheChange(curve As Integer, exponent As Double)
        WithForm(Sub(f)
                     f.dudBeatSpeed.SelectedIndex = 0
                     f.rbtnAccelRitrd.Checked = True
                     f.nudInterDuration.Value = 1
                     f.dudBeatSpeed2.SelectedIndex = 17
                     Dim curves = {f.rbtnEqual, f.rbtnALittle, f.rbtnMore, f.rbtnMost}
                     curves(curve).Checked = True
                     f.btnStartStop.PerformClick()
                     ' Curve 0 gives 1 - 0.5 × 0.5 = 0.75, and curve 3 gives 1 - 0.5 × 0.0625 =
                     ' 0.96875, which stays nearer the start tempo for longer.
                     Assert.True(WaitFor(Function() Beats(f).pastBeatNum = 7))
                     ' 208 to 104 over the 4 beats after the first 4; the ratio for the next beat
                     ' was worked out at the boundary before, 2 beats into the change.
                     Assert.Equal(1 - 0.5 * (2 / 4) ^ exponent, CDbl(Beats(f).ChangeRatio), 6)
                 End Sub)
    End Sub

    <Fact>
    Public Sub TempoChangeStopsByItselfAfter100BarsAtTheNewTempo()
        WithForm(Sub(f)
                     f.dudBeatSpeed.SelectedIndex = 0
                     f.dudBeatsNum.SelectedIndex = 6
                     f.dudBeatsStd.SelectedIndex = 4
                     f.rbtnAccelRitrd.Checked = True
                     Dim after = Record(f.laNowAfterBeats)
                     f.btnStartStop.PerformClick()
                     ' The run may take up to 60 seconds to stop on its own, which turns the
                     ' button back to START.
                     Assert.True(WaitFor(Function() f.btnStartStop.Text = "START", 60))
                     ' The last nonzero count shown after the change must be 100.
                     Assert.Equal("100", after.Last(Function(shown) shown <> "0"))
                 End Sub)
    End Sub

End Class
