' Drives a visual metronome: a ball bounces once per beat in a picture box, and a tap sound can
' mark each beat, with beat lengths counted in frames of a 30 ms timer. START calls start_stop,
' which builds per-beat frame counts in setInitBeats from the tempo, beat count and bar mode
' (equal beats, a longer last beat, or slider-set boundaries), then enables the timer. Each tick
' is marshalled to the UI thread and runs makeFrameTimer, which steps the frame counter, advances
' beats, plays sounds and calls drawConductor with a position taken from a parabola. An optional
' tempo change scales each beat by ChangeRatio, which calcChaneVelocity sets as beats go by. All
' of this shares one sBeats value, myBeats, whose beat array must be allocated by Initialize
' before any beat is read.
Imports System.Media

Public Class FormMain
    ''' <summary>
    ''' Single shared state for timing and drawing. It is a Structure held in a field, so its
    ''' members are changed in place, and copying it into a local would detach the copy.
    ''' </summary>
    Private myBeats As sBeats
    ''' <summary>
    ''' Raises Elapsed on a thread-pool thread, so its handler must Invoke onto the UI thread before
    ''' touching controls.
    ''' </summary>
    Private myTimer As New System.Timers.Timer
    ''' <summary>
    ''' Holds eRun.eStart or eRun.eStop; start_stop flips it, and changeInputStatus and
    ''' makeFrameTimer read it.
    ''' </summary>
    Private myTimerStatus As sTimer
    ''' <summary>
    ''' Ball images copied once from resources and reused each frame; drawConductor picks
    ''' bitMapBallGr during the count-in and G, R or Y by tempo-change phase.
    ''' </summary>
    Private bitMapBallGr As New Bitmap(My.Resources.ballGr)
    Private bitMapBallG As New Bitmap(My.Resources.ballG)
    Private bitMapBallR As New Bitmap(My.Resources.ballR)
    Private bitMapBallY As New Bitmap(My.Resources.ballY)
    Private bitMapBallB As New Bitmap(My.Resources.ballB)

    ''' <summary>
    ''' Frames per beat: 60000 ms / BPM / 30 ms gives 2000 / BPM, then 16 / 2^index / 4 scales it,
    ''' so index 2 gives factor 1 and each step up halves it. For BPM 120 and index 2, 2000 / 120 =
    ''' 16.67, stored as 17 in the Integer field, and a 4-beat bar is then 68 frames. The tempo text
    ''' must parse as an integer.
    ''' </summary>
    Private Sub setMyBeats()
        myBeats.stdBeat = 2000 / Integer.Parse(dudBeatSpeed.Text) * 16 / 2 ^ dudBeatsStd.SelectedIndex / 4
        myBeats.beatNum = Integer.Parse(dudBeatsNum.Text)
        myBeats.allBeat = myBeats.stdBeat * myBeats.beatNum
    End Sub

#Region "初期処理"
    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Setting SelectedIndex raises the SelectedItemChanged handlers, which only recompute when
        ' rbtnFreeSet is checked.
        dudBeatsNum.SelectedIndex = 3
        dudBeatsStd.SelectedIndex = 2
        dudExpandRatio.SelectedIndex = 4
        dudBeatSpeed.SelectedIndex = 23
        setMyBeats()
        ' Starts stopped, so the first START click takes the start branch of start_stop.
        myTimerStatus.intStatus = eRun.eStop ' timer stop
        myBeats.frnum = 0
        ' Allocates beat(0..7); this must run before any code indexes myBeats.beat.
        myBeats.Initialize()
        myBeats.nowBeatNum = -2
        myBeats.Initialize()
        ' Wires the Elapsed handler once; start_stop only toggles Enabled afterwards.
        createTimer()
    End Sub

    Private Sub FormMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the timer so that no more ticks are raised after the window closes.
        myTimer.Dispose()
    End Sub

    ''' <summary>
    ''' Locks every setting while running, so the beat times computed at START cannot change under
    ''' the animation. On stop it unlocks them again and enables only the sliders that are
    ''' boundaries inside the current bar (tbNBeat marks where beat N starts). In tempo-change mode
    ''' it also resets the three phase counters.
    ''' </summary>
    Private Sub changeInputStatus()
        If myTimerStatus.intStatus = eRun.eStart Then
            dudExpandRatio.Enabled = False
            dudBeatsNum.Enabled = False
            dudBeatSpeed.Enabled = False
            dudBeatsStd.Enabled = False
            btnTap.Enabled = False
            rbtnNormalBeat.Enabled = False
            rbtnExpandLast.Enabled = False
            rbtnFreeSet.Enabled = False

            rbtNormalTempo.Enabled = False
            rbtnAccelRitrd.Enabled = False

            tb2Beat.Enabled = False
            tb3Beat.Enabled = False
            tb4Beat.Enabled = False
            tb5Beat.Enabled = False
            tb6Beat.Enabled = False
            tb7Beat.Enabled = False

            nudInitDuration.Enabled = False
            nudInterDuration.Enabled = False
            dudBeatSpeed2.Enabled = False
            rbtnEqual.Enabled = False
            rbtnALittle.Enabled = False
            rbtnMore.Enabled = False
            rbtnMost.Enabled = False
        Else
            dudExpandRatio.Enabled = True
            dudBeatsNum.Enabled = True
            dudBeatSpeed.Enabled = True
            dudBeatsStd.Enabled = True
            btnTap.Enabled = True
            rbtnNormalBeat.Enabled = True
            rbtnExpandLast.Enabled = True
            rbtnFreeSet.Enabled = True

            rbtNormalTempo.Enabled = True
            rbtnAccelRitrd.Enabled = True

            If myBeats.beatNum >= 2 Then tb2Beat.Enabled = True
            If myBeats.beatNum >= 3 Then tb3Beat.Enabled = True
            If myBeats.beatNum >= 4 Then tb4Beat.Enabled = True
            If myBeats.beatNum >= 5 Then tb5Beat.Enabled = True
            If myBeats.beatNum >= 6 Then tb6Beat.Enabled = True
            If myBeats.beatNum = 7 Then tb7Beat.Enabled = True

            If rbtnAccelRitrd.Checked = True Then

                nudInitDuration.Enabled = True
                nudInterDuration.Enabled = True
                dudBeatSpeed2.Enabled = True
                rbtnEqual.Enabled = True
                rbtnALittle.Enabled = True
                rbtnMore.Enabled = True
                rbtnMost.Enabled = True

                laNowBeforeBeats.Text = "0"
                laNowInterBeats.Text = "0"
                laNowAfterBeats.Text = "0"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds beat(1..beatNum).time in frames for the current mode, then longestBeat, which
    ''' drawConductor's height scaling divides by. clearTabValue first zeroes all seven times and
    ''' the percentage labels.
    ''' </summary>
    Private Sub setInitBeats()
        setMyBeats()
        clearTabValue()

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        For i = 1 To myBeats.beatNum
            myBeats.beat(i).time = myBeats.stdBeat
        Next

        ' A one-beat bar keeps stdBeat whatever the mode.
        If myBeats.beatNum <> 1 Then

            If rbtnExpandLast.Checked = True Then

                ' All but the last beat share allBeat, with the last beat weighted 1 + ratio /
                ' 100. For 4 beats, allBeat 68 and ratio 50, each beat gets 68 / 4.5 = 15.1,
                ' stored as 15, and the last beat gets 68 - 15 * 3 = 23, so the bar length stays
                ' 68.
                For j = 1 To myBeats.beatNum - 1
                    myBeats.beat(j).time = myBeats.allBeat / (myBeats.beatNum + Double.Parse(dudExpandRatio.Text) / 100)
                Next

                myBeats.beat(myBeats.beatNum).time = myBeats.allBeat - myBeats.beat(1).time * (myBeats.beatNum - 1)

            ElseIf rbtnFreeSet.Checked = True Then

                ' Times come from the slider boundaries stored in beat(i).ratio, and every beat is
                ' left with at least one frame.
                Call clearTabValue()
                Call calcRemoveZeroTabValue()

            End If

        End If

        ' Seeded from beat 1 so that a one-beat bar still has a value; the loop then takes the
        ' maximum.
        myBeats.longestBeat = myBeats.beat(1).time

        For k = 1 To myBeats.beatNum
            If myBeats.longestBeat < myBeats.beat(k).time Then
                myBeats.longestBeat = myBeats.beat(k).time
            End If
        Next

        'AccelとRitrdの初期化
        If rbtnAccelRitrd.Checked = True Then
            myBeats.speed1 = Integer.Parse(dudBeatSpeed.Text)
            ' Durations are entered in bars and converted to beats here, because calcChaneVelocity
            ' compares them with pastBeatNum, which is a beat count.
            myBeats.duration1 = Convert.ToInt32(nudInitDuration.Value) * myBeats.beatNum
            myBeats.durationInter = Convert.ToInt32(nudInterDuration.Value) * myBeats.beatNum
            myBeats.speed2 = Integer.Parse(dudBeatSpeed2.Text)

            If rbtnEqual.Checked = True Then
                myBeats.ChangeType = eChange.eEqual
            ElseIf rbtnALittle.Checked = True Then
                myBeats.ChangeType = eChange.eALittle
            ElseIf rbtnMore.Checked = True Then
                myBeats.ChangeType = eChange.eMore
            ElseIf rbtnMost.Checked = True Then
                myBeats.ChangeType = eChange.eMost
            End If

            '２小節目以降の一番長い拍長を計算
            '１小節目が最も長い
            If myBeats.speed2 < myBeats.speed1 Then
                ' When slowing down, ChangeRatio ends at speed2 / speed1, below 1, and each drawn
                ' beat lasts time / ChangeRatio, so the longest beat grows by speed1 / speed2; a
                ' change from 120 to 60 doubles it. Without this the bounce height would exceed
                ' maxY.
                myBeats.longestBeat = myBeats.longestBeat * myBeats.speed1 / myBeats.speed2
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets up the frame timer in a disabled state; start_stop enables it.
    ''' </summary>
    Private Sub createTimer()
        ' Each tick is one animation frame, and all beat lengths are counted in these 30 ms
        ' frames.
        myTimer.Interval = 30
        myTimer.Enabled = False
        ' Added only here, and createTimer is called once from Load, so each tick runs the handler
        ' once.
        AddHandler myTimer.Elapsed, AddressOf myTimer_Elapsed

    End Sub

    ''' <summary>
    ''' Runs on a timer thread. Invoke blocks until makeFrameTimer finishes on the UI thread, so
    ''' each frame is drawn before the call returns.
    ''' </summary>
    Private Sub myTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)

        '激突されて落ちたときにエラーが出るのを回避するためのtry
        Try
            Me.Invoke(New MakeFrameTimerDelegate(AddressOf makeFrameTimer))

        Catch
            ' start_stop flips the running state, so a failed Invoke while the timer is running
            ' leaves everything marked as stopped. Once the window is gone the timer is released;
            ' a failed frame is stopped on the UI thread and the timer is kept for the next START.
            If Me.IsDisposed Then
                Call start_stop()
                myTimer.Dispose()
            Else
                Me.Invoke(New MakeFrameTimerDelegate(AddressOf start_stop))
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Parameterless signature used to Invoke makeFrameTimer and start_stop onto the UI thread.
    ''' </summary>
    Public Delegate Sub MakeFrameTimerDelegate()

#End Region

#Region "タイマーの動き"

    Private Sub btnStartStop_Click(sender As Object, e As EventArgs) Handles btnStartStop.Click
        Call start_stop()
    End Sub

    ''' <summary>
    ''' Toggles the running state. Both branches first reset the counters, so every START begins a
    ''' fresh count-in at frnum 1 and nowBeatNum -4. setInitBeats runs before the timer is enabled,
    ''' so the first tick reads finished beat times. The sound players are created on START and
    ''' released on STOP, so they exist only while running.
    ''' </summary>
    Private Sub start_stop()
        lbNowBeatNum.Text = "-2"
        myBeats.frnum = 1
        myBeats.nowBeatNum = -4
        myBeats.measureNum = 0
        myBeats.pastBeatNum = 0

        Call setInitBeats()

        If myTimerStatus.intStatus = eRun.eStop Then '状態停止なら動作開始する
            myTimerStatus.intStatus = eRun.eStart 'startにする
            btnStartStop.Text = "STOP"
            player1 = New SoundPlayer(My.Resources.tap1)
            player = New SoundPlayer(My.Resources.tap)

            myTimer.Enabled = True

        Else '状態動作中なら動作停止する
            myTimerStatus.intStatus = eRun.eStop 'stopにする
            btnStartStop.Text = "START"
            player.Stop()
            player.Dispose()
            player1.Stop()
            player1.Dispose()

            myTimer.Enabled = False


        End If

        ' Redraws the ball at rest and updates which inputs are locked for the new state.
        Call drawInitConductor()
        Call changeInputStatus()

    End Sub

    ''' <summary>
    ''' Turning sound off also turns off the first-beat sound, and the next handler turns sound on
    ''' when the first-beat sound is chosen, so cbSound1On never stays checked by itself.
    ''' </summary>
    Private Sub cbSoundOn_CheckedChanged(sender As Object, e As EventArgs) Handles cbSoundOn.CheckedChanged
        If cbSoundOn.Checked = False Then
            cbSound1On.Checked = False
        End If
    End Sub

    Private Sub cbSound1On_CheckedChanged(sender As Object, e As EventArgs) Handles cbSound1On.CheckedChanged
        If cbSound1On.Checked = True Then cbSoundOn.Checked = True
    End Sub

#End Region

#Region "Tap BPM"

    ''' <summary>
    ''' Sets the tempo from the time between the last two clicks. Ticks are 100 ns, so dividing by
    ''' 10000 gives ms, and 60000 / ms gives BPM; a 500 ms gap gives 120. The previous click time is
    ''' kept in myBeats, so the first click after Initialize measures from tick 0 and takes the
    ''' tapTime &gt; 2000 branch.
    ''' </summary>
    Private Sub btnTap_Click(sender As Object, e As EventArgs) Handles btnTap.Click
        Dim tapTime As Long
        Dim curBPM As Integer
        Dim tapBPM As Integer
        Dim fitBPM As Integer
        Dim diffBPM As Integer
        Dim i As Integer

        fitBPM = 0
        curBPM = 0
        tapBPM = 0
        diffBPM = 0

        myBeats.oldTime = myBeats.nowTime
        myBeats.nowTime = Now.Ticks
        tapTime = (myBeats.nowTime - myBeats.oldTime) / 10000
        tapBPM = 60000 / tapTime

        ' Gaps between 280 and 2000 ms pick the list item nearest to tapBPM. The items must parse
        ' as integers, and because of <= a tie goes to the later item.
        If tapTime < 2000 And tapTime > 280 Then '20より上なら計算する、２秒より遅いと計算しない
            '範囲なので
            'まず開始値を最小にしておいて
            diffBPM = dudBeatSpeed.Items.Item(0).ToString
            'for文でチェックしていく
            fitBPM = 0
            For i = 1 To dudBeatSpeed.Items.Count - 1
                curBPM = dudBeatSpeed.Items.Item(i).ToString
                If Math.Abs(curBPM - tapBPM) <= Math.Abs(diffBPM - tapBPM) Then
                    fitBPM = i
                    diffBPM = curBPM
                End If
            Next

        ElseIf tapTime > 2000 Then '40未満なら40にする(20より小さいかそうでないかで判断してる)
            ' Index 39 is used for any gap longer than 2 s.
            fitBPM = 39


        Else '20より小さいなら一番小さくする
            ' Gaps of 280 ms or less, and a gap of exactly 2000 ms, select index 0.
            fitBPM = 0
        End If

        dudBeatSpeed.SelectedIndex = fitBPM
        ' In free-set mode this recomputes the slider times for the new tempo.
        Call changeBeatNum()

    End Sub

#End Region

#Region "Make Frame"
    ''' <summary>
    ''' Produces one animation frame. The count-in blocks, then the main beat block, advance beat
    ''' numbers and play sounds; after that the ball position for frame nowFrame of a beat of acTime
    ''' frames is computed and drawn. The three blocks run one after another in the same tick, so
    ''' one tick can pass from the first count-in block into the second, and from the second into
    ''' the main block.
    ''' </summary>
    Private Sub makeFrameTimer()
        Dim acTime As Integer

        acTime = 0

        If myTimerStatus.intStatus = eRun.eStart Then 'タイマーがスタート

            ' Beat numbers -4 up to 0 are the count-in, and every count-in step lasts as long as
            ' beat 1. The step advances on frame 1 of each cycle. With a one-frame beat 1 every
            ' frame is frame 1, and "Mod 1" is always 0, so the check compares with 1 Mod acTime.
            If myBeats.nowBeatNum < -2 Then
                Call calcChaneVelocity()
                acTime = myBeats.beat(1).time
                If myBeats.frnum Mod acTime = 1 Mod acTime Then
                    myBeats.nowBeatNum = myBeats.nowBeatNum + 1
                End If
                If myBeats.frnum Mod acTime = 0 Then
                    myBeats.frnum = 0
                End If

            End If

            ' Steps -2, -1 and 0 are audible: each frame 1 plays the tap if sound is on, and
            ' leaving step 0 enters beat 1 of the main block.
            If myBeats.nowBeatNum = -2 Or myBeats.nowBeatNum = -1 Or myBeats.nowBeatNum = 0 Then 'プレカウント期間
                Call calcChaneVelocity()
                acTime = myBeats.beat(1).time
                If myBeats.frnum Mod acTime = 1 Mod acTime Then
                    If cbSoundOn.Checked = True Then player.Play()
                    myBeats.nowBeatNum = myBeats.nowBeatNum + 1
                End If
                If myBeats.frnum Mod acTime = 0 Then
                    myBeats.frnum = 0
                End If
            End If


            If myBeats.nowBeatNum > 0 Then 'メイン(プレ終了後)
                ' Frames for this beat after tempo scaling. Integer assignment rounds, so 17 / 2 =
                ' 8.5 becomes 8.
                acTime = myBeats.beat(myBeats.nowBeatNum).time / myBeats.ChangeRatio
                ' Sound plays on the first frame of each beat. Beat 1 also counts a new bar for
                ' the tempo-change phases and uses player1 when the first-beat sound is on.
                If myBeats.frnum = 1 Then
                    If myBeats.nowBeatNum = 1 Then
                        myBeats.measureNum = myBeats.measureNum + 1
                        If cbSoundOn.Checked = True Then
                            If cbSound1On.Checked = True Then
                                player1.Play()
                            Else
                                player.Play()
                            End If
                        End If
                    Else
                        If cbSoundOn.Checked = True Then player.Play()
                    End If
                End If


                ' When a beat's last frame is reached, frnum is set to 0 before drawing, so this
                ' tick draws frame 0 with the ball at the bottom, and the +1 below makes the next
                ' tick frame 1 of the next beat. A 17-frame beat at ratio 1 therefore takes 17
                ' ticks, about 510 ms. calcChaneVelocity runs before pastBeatNum is incremented
                ' below.
                If myBeats.frnum = CInt(myBeats.beat(myBeats.nowBeatNum).time / myBeats.ChangeRatio) Then
                    myBeats.frnum = 0
                    myBeats.nowBeatNum = myBeats.nowBeatNum + 1
                    Call calcChaneVelocity()
                    ' Wraps past the last beat back to beat 1.
                    If myBeats.nowBeatNum = myBeats.beatNum + 1 Then myBeats.nowBeatNum = 1
                    myBeats.pastBeatNum = myBeats.pastBeatNum + 1
                End If

                ' Outside tempo-change mode the ratio is pinned to 1 on every frame.
                If rbtnAccelRitrd.Checked = False Then myBeats.ChangeRatio = 1
            End If

            'first coefficient a
            Dim am As Double
            'second coefficient b
            Dim bm As Double

            Dim ypos As Integer
            Dim xpos As Integer

            Dim bounceHeight As Double
            Dim halfBeats As Integer

            Dim maxY As Double
            Dim maxX As Double
            Dim xStep4 As Double
            Dim xStep3 As Double
            Dim margin As Integer

            Dim nowFrame As Integer

            nowFrame = myBeats.frnum
            margin = 40

            ' Half a beat in frames, rounded on assignment: acTime 17 gives 17.5 / 2 = 8.75,
            ' stored as 9, and acTime 16 gives 8.25, stored as 8.
            halfBeats = (acTime + 0.5) / 2
            maxY = pbConductor.Height - margin
            If myBeats.nowBeatNum < 1 Then
                ' The bounce height is in proportion to beat length over longestBeat, so the
                ' longest beat reaches the top of the box. For example, with a box height of 475,
                ' maxY is 435 and a beat of half the longest length rises 217.5 pixels.
                bounceHeight = maxY * myBeats.beat(1).time / myBeats.longestBeat
            Else
                ' Divided by ChangeRatio in the same way as acTime, so a slower beat rises higher.
                bounceHeight = maxY * myBeats.beat(myBeats.nowBeatNum).time / myBeats.longestBeat / myBeats.ChangeRatio
            End If
            ' The height follows a parabola: the ball is at the bottom at frame 0, peaks at
            ' bounceHeight above the bottom when frame = halfBeats, and lands again at 2*halfBeats.
            ' With am = -2*full/h² and bm = 2*full/h, we get bm*h + am*h²/2 = full. Screen y grows
            ' downwards, so the apex is maxY - bounceHeight.
            am = -2 * bounceHeight / (halfBeats * halfBeats)
            bm = -1 * am * halfBeats
            ypos = maxY - bounceHeight
            maxX = pbConductor.Width - margin
            ' The default x is the centre; only the normal-beat mode with a 3-part or 4-part
            ' indicator moves it.
            xpos = maxX / 2

            'xposをすごい計算
            '小節あたりの半分のフレーム数ごとに左・右半分に分ける

            If rbtnNormalBeat.Checked = True Then

                ' Four-part swing within one beat: from the centre to the left edge by frame
                ' halfBeats / 2, from left to right by 3 * halfBeats / 2, then back to the centre
                ' at 2 * halfBeats. With maxX 400 and halfBeats 8, xStep4 is 50, so frame 4 gives
                ' x 0, frame 12 gives 400 and frame 16 gives 200.
                If rbtn4SepIndicator.Checked = True Then
                    xStep4 = maxX / halfBeats
                    If nowFrame < halfBeats / 2 Then
                        xpos = maxX / 2 - xStep4 * nowFrame
                    ElseIf halfBeats / 2 <= nowFrame And nowFrame < halfBeats * 3 / 2 Then
                        xpos = xStep4 * nowFrame - maxX / 2
                    Else
                        xpos = maxX * 5 / 2 - xStep4 * nowFrame
                    End If

                End If

                ' Three-part swing: from the centre to the left by frame 2/3 of halfBeats, from
                ' left to right by 4/3, and back to the centre at 2. With maxX 400 and halfBeats
                ' 9, xStep3 is 33.3, so frame 6 gives 0, frame 12 gives (400 - 200) * 2 = 400 and
                ' frame 18 gives 800 - 600 = 200.
                If rbtn3SepIndicator.Checked = True Then
                    xStep3 = maxX / (halfBeats * 4 / 3)
                    If nowFrame < CInt(halfBeats * 2 / 3) Then
                        xpos = maxX / 2 - xStep3 * nowFrame
                    ElseIf (CInt(halfBeats * 2 / 3) <= nowFrame And nowFrame < CInt(halfBeats * 4 / 3)) Then
                        xpos = CInt(xStep3 * nowFrame - maxX / 2) * 2
                    Else
                        xpos = maxX * 2 - xStep3 * nowFrame
                    End If

                End If
            End If

            ' The two halves give equal heights at equal distances from the apex. With
            ' bounceHeight 200 and halfBeats 8, am is -6.25 and bm is 50, so frame 4 on the way up
            ' and frame 12 on the way down both give maxY - 150.
            If nowFrame < (halfBeats) Then
                ypos = ypos + bounceHeight - (bm * nowFrame + am * nowFrame ^ 2 / 2)
            Else
                ypos = ypos - am * (nowFrame - halfBeats) ^ 2 / 2
            End If

            ' Advanced after the position is computed, so the value used above is this tick's
            ' frame; the reset points above set it to 0, so the next tick starts at 1.
            myBeats.frnum = myBeats.frnum + 1

            ' Nothing is drawn while nowBeatNum is -4 to -2; the label and the ball appear from -1
            ' onwards.
            If myBeats.nowBeatNum > -2 Then
                lbNowBeatNum.Text = myBeats.nowBeatNum.ToString
                drawConductor(xpos, ypos)
            End If

        End If

    End Sub
#End Region

#Region "指揮棒の動き"

    ''' <summary>
    ''' The rest position has x at width / 2 - 20 and y at height - 40, the same 40-pixel margin
    ''' that makeFrameTimer uses for maxY.
    ''' </summary>
    Private Sub drawInitConductor()

        drawConductor(pbConductor.Width / 2 - 20, pbConductor.Height - 40)

    End Sub

    ''' <summary>
    ''' Draws one frame into a new bitmap sized to pbConductor and swaps it in. In tempo-change mode
    ''' it first picks the phase from measureNum, the bar count since START: bars up to duration1 /
    ''' beatNum come before the change, the next durationInter / beatNum bars are during it, and
    ''' later bars are after it. Both durations were multiplied by beatNum in setInitBeats, so these
    ''' divisions are whole numbers and the label text stays an integer that Integer.Parse accepts.
    ''' </summary>
    Private Sub drawConductor(ByVal x As Integer, ByVal y As Integer)

        Dim chState As Integer
        chState = 0

        If rbtnAccelRitrd.Checked = True Then

            If myBeats.measureNum <= myBeats.duration1 / myBeats.beatNum Then
                laNowBeforeBeats.Text = myBeats.measureNum.ToString
                chState = 0
            ElseIf myBeats.measureNum > myBeats.duration1 / myBeats.beatNum And
                   myBeats.measureNum <= (myBeats.duration1 + myBeats.durationInter) / myBeats.beatNum Then
                laNowInterBeats.Text = (myBeats.measureNum - myBeats.duration1 / myBeats.beatNum).ToString
                chState = 1
            Else
                laNowAfterBeats.Text = (myBeats.measureNum - (myBeats.duration1 + myBeats.durationInter) / myBeats.beatNum).ToString
                chState = 2

                ' After 99 bars past the change the run stops. start_stop resets measureNum to 0
                ' before its own redraw, so that nested call takes the first branch and does not
                ' stop the run again.
                If Integer.Parse(laNowAfterBeats.Text) > 99 Then
                    start_stop()
                End If
            End If

        End If

        ' A fresh bitmap for each frame. The previous image is kept in oldImage and disposed only
        ' after the new one is assigned, so the picture box never holds a disposed image.
        Dim bmImage As Bitmap = New Bitmap(pbConductor.Width, pbConductor.Height)
        Dim oldImage As Image = pbConductor.Image
        pbConductor.Image = bmImage
        Dim g As Graphics = Graphics.FromImage(pbConductor.Image)
        g.FillRectangle(Brushes.Black, 0, 0, pbConductor.Width, pbConductor.Height)

        ' Count-in steps (0 and below) always use bitMapBallGr; otherwise chState picks the
        ' colour, and it stays 0 outside tempo-change mode.
        If myBeats.nowBeatNum <= 0 Then
            g.DrawImage(bitMapBallGr, x, y + 2, 32, 32)
        Else
            If chState = 0 Then g.DrawImage(bitMapBallG, x, y + 2, 32, 32)
            If chState = 1 Then g.DrawImage(bitMapBallR, x, y + 2, 32, 32)
            If chState = 2 Then g.DrawImage(bitMapBallY, x, y + 2, 32, 32)
        End If

        pbConductor.Image = bmImage
        ' Refresh paints immediately rather than waiting for the message loop, so each 30 ms frame
        ' appears on screen.
        pbConductor.Refresh()
        g.Dispose()
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Each repaint of the form redraws the ball at rest.
    ''' </summary>
    Private Sub FormMain_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        Call drawInitConductor()

    End Sub

    ''' <summary>
    ''' Resets the bar to the state without sliders: the expand ratio is set to 0, all sliders and
    ''' percentage labels are zeroed, sliders 2 to 7 are disabled, and the indicator is forced to
    ''' normal with its choices locked. Callers that need sliders or indicators enable them again
    ''' afterwards.
    ''' </summary>
    Private Sub DisableTRubato()
        dudExpandRatio.Text = "0"
        dudExpandRatio.Enabled = False

        tb2Beat.Enabled = False
        tb3Beat.Enabled = False
        tb4Beat.Enabled = False
        tb5Beat.Enabled = False
        tb6Beat.Enabled = False
        tb7Beat.Enabled = False
        tb1Beat.Value = 0
        tb2Beat.Value = 0
        tb3Beat.Value = 0
        tb4Beat.Value = 0
        tb5Beat.Value = 0
        tb6Beat.Value = 0
        tb7Beat.Value = 0
        lbB1Ratio.Text = "0"
        lbB2Ratio.Text = "0"
        lbB3Ratio.Text = "0"
        lbB4Ratio.Text = "0"
        lbB5Ratio.Text = "0"
        lbB6Ratio.Text = "0"
        lbB7Ratio.Text = "0"

        rbtnNormalIndicator.Checked = True
        rbtnNormalIndicator.Enabled = False
        rbtn3SepIndicator.Enabled = False
        rbtn4SepIndicator.Enabled = False
    End Sub

#End Region

#Region "拍の変更入力関係"

    ''' <summary>
    ''' CheckedChanged also fires when the button is cleared, so this runs on both switches. In
    ''' tempo-change mode the indicator choices stay locked.
    ''' </summary>
    Private Sub rbtnNormalBeat_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNormalBeat.CheckedChanged
        If rbtnAccelRitrd.Checked = False Then
            Call DisableTRubato()
            rbtnNormalIndicator.Enabled = True
            rbtn3SepIndicator.Enabled = True
            rbtn4SepIndicator.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaves only the expand ratio editable; setInitBeats reads it at START.
    ''' </summary>
    Private Sub rbtnExpandLast_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnExpandLast.CheckedChanged
        Call DisableTRubato()
        dudExpandRatio.Enabled = True

    End Sub

    ''' <summary>
    ''' Entering free-set mode fills stdBeat, beatNum and allBeat here, spreads the slider
    ''' boundaries evenly and copies them into beat(1..6).ratio.
    ''' </summary>
    Private Sub rbtnFreeSet_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnFreeSet.CheckedChanged

        myBeats.stdBeat = 6000 / Integer.Parse(dudBeatSpeed.Text) * 16 / 2 ^ dudBeatsStd.SelectedIndex / 4
        myBeats.beatNum = Integer.Parse(dudBeatsNum.Text)
        myBeats.allBeat = myBeats.stdBeat * myBeats.beatNum
        Call clearTabValue()
        Call tabActivate()

        If myBeats.beatNum >= 2 Then tb2Beat.Enabled = True
        If myBeats.beatNum >= 3 Then tb3Beat.Enabled = True
        If myBeats.beatNum >= 4 Then tb4Beat.Enabled = True
        If myBeats.beatNum >= 5 Then tb5Beat.Enabled = True
        If myBeats.beatNum >= 6 Then tb6Beat.Enabled = True
        If myBeats.beatNum = 7 Then tb7Beat.Enabled = True

        myBeats.beat(1).ratio = tb2Beat.Value
        myBeats.beat(2).ratio = tb3Beat.Value
        myBeats.beat(3).ratio = tb4Beat.Value
        myBeats.beat(4).ratio = tb5Beat.Value
        myBeats.beat(5).ratio = tb6Beat.Value
        myBeats.beat(6).ratio = tb7Beat.Value

    End Sub

    ''' <summary>
    ''' In free-set mode, any change to the beat count, tempo or note value redoes the even spread,
    ''' so the slider positions are lost.
    ''' </summary>
    Private Sub dudBeatsNum_SelectedItemChanged(sender As Object, e As EventArgs) Handles dudBeatsNum.SelectedItemChanged
        If rbtnFreeSet.Checked = True Then
            Call setMyBeats()
            Call clearTabValue()
            Call tabActivate()
        End If
    End Sub

    Private Sub dudBeatSpeed_SelectedItemChanged(sender As Object, e As EventArgs) Handles dudBeatSpeed.SelectedItemChanged
        Call changeBeatNum()
    End Sub

    Private Sub changeBeatNum()
        If rbtnFreeSet.Checked = True Then
            setMyBeats()
            Call clearTabValue()
            Call tabActivate()
        End If
    End Sub

    Private Sub dudBeatsStd_SelectedItemChanged(sender As Object, e As EventArgs) Handles dudBeatsStd.SelectedItemChanged
        If rbtnFreeSet.Checked = True Then
            setMyBeats()
            Call clearTabValue()
            Call tabActivate()
        End If
    End Sub

    ''' <summary>
    ''' Spreads the boundaries evenly: slider k+1 is set to k * 100 / beatNum and stored in
    ''' beat(k).ratio as the percentage of the bar at which beat k ends. TrackBar.Value is an
    ''' Integer, so for 3 beats the values 33.3 and 66.7 become 33 and 67. DisableTRubato runs first
    ''' and disables every slider, then only the sliders inside the bar are enabled again.
    ''' </summary>
    Private Sub tabActivate()

        Dim beatNum As Integer
        Dim eachRatio As Double

        Call DisableTRubato()

        beatNum = dudBeatsNum.Text
        eachRatio = 100 / beatNum

        If beatNum > 1 Then
            tb2Beat.Enabled = True
            tb2Beat.Value = eachRatio
            myBeats.beat(1).ratio = tb2Beat.Value
        End If

        If beatNum > 2 Then
            tb3Beat.Enabled = True
            tb3Beat.Value = eachRatio * 2
            myBeats.beat(2).ratio = tb3Beat.Value
        End If

        If beatNum > 3 Then
            tb4Beat.Enabled = True
            tb4Beat.Value = eachRatio * 3
            myBeats.beat(3).ratio = tb4Beat.Value
        End If

        If beatNum > 4 Then
            tb5Beat.Enabled = True
            tb5Beat.Value = eachRatio * 4
            myBeats.beat(4).ratio = tb5Beat.Value
        End If

        If beatNum > 5 Then
            tb6Beat.Enabled = True
            tb6Beat.Value = eachRatio * 5
            myBeats.beat(5).ratio = tb6Beat.Value
        End If

        If beatNum > 6 Then
            tb7Beat.Enabled = True
            tb7Beat.Value = eachRatio * 6
            myBeats.beat(6).ratio = tb7Beat.Value
        End If

        ' Times are rebuilt from the new ratios.
        clearTabValue()
        Call calcRemoveZeroTabValue()

    End Sub

#End Region

#Region "スクロール時の関数たち"

    ''' <summary>
    ''' The scroll handlers keep the boundaries in order. The moved slider pushes later enabled
    ''' sliders up, and in later handlers it pulls earlier ones down; each step compares neighbours,
    ''' so a push carries along the chain. Equal values are allowed and give zero-length beats,
    ''' which calcRemoveZeroTabValue then widens to one frame. All six ratios are copied back after
    ''' every move.
    ''' </summary>
    Private Sub tb2Beat_Scroll(sender As Object, e As EventArgs) Handles tb2Beat.Scroll
        If tb3Beat.Enabled And
            (tb2Beat.Value >= tb3Beat.Value) Then
            tb3Beat.Value = tb2Beat.Value
        End If

        If tb4Beat.Enabled And
            (tb3Beat.Value >= tb4Beat.Value) Then
            tb4Beat.Value = tb3Beat.Value
        End If

        If tb5Beat.Enabled And
            (tb4Beat.Value >= tb5Beat.Value) Then
            tb5Beat.Value = tb4Beat.Value
        End If

        If tb6Beat.Enabled And
            (tb5Beat.Value >= tb6Beat.Value) Then
            tb6Beat.Value = tb5Beat.Value
        End If

        If tb7Beat.Enabled And
            (tb6Beat.Value >= tb7Beat.Value) Then
            tb7Beat.Value = tb6Beat.Value
        End If

        myBeats.beat(1).ratio = tb2Beat.Value
        myBeats.beat(2).ratio = tb3Beat.Value
        myBeats.beat(3).ratio = tb4Beat.Value
        myBeats.beat(4).ratio = tb5Beat.Value
        myBeats.beat(5).ratio = tb6Beat.Value
        myBeats.beat(6).ratio = tb7Beat.Value
        Call clearTabValue()
        Call calcRemoveZeroTabValue()

    End Sub

    ''' <summary>
    ''' Earlier sliders are pulled down without an Enabled check; later ones are pushed only if they
    ''' are enabled.
    ''' </summary>
    Private Sub tb3Beat_Scroll(sender As Object, e As EventArgs) Handles tb3Beat.Scroll
        If (tb3Beat.Value <= tb2Beat.Value) Then
            tb2Beat.Value = tb3Beat.Value
        End If

        If tb4Beat.Enabled And
            (tb3Beat.Value >= tb4Beat.Value) Then
            tb4Beat.Value = tb3Beat.Value
        End If

        If tb5Beat.Enabled And
            (tb4Beat.Value >= tb5Beat.Value) Then
            tb5Beat.Value = tb4Beat.Value
        End If

        If tb6Beat.Enabled And
            (tb5Beat.Value >= tb6Beat.Value) Then
            tb6Beat.Value = tb5Beat.Value
        End If

        If tb7Beat.Enabled And
            (tb6Beat.Value >= tb7Beat.Value) Then
            tb7Beat.Value = tb6Beat.Value
        End If

        myBeats.beat(1).ratio = tb2Beat.Value
        myBeats.beat(2).ratio = tb3Beat.Value
        myBeats.beat(3).ratio = tb4Beat.Value
        myBeats.beat(4).ratio = tb5Beat.Value
        myBeats.beat(5).ratio = tb6Beat.Value
        myBeats.beat(6).ratio = tb7Beat.Value
        Call clearTabValue()
        Call calcRemoveZeroTabValue()
    End Sub

    Private Sub tb4Beat_Scroll(sender As Object, e As EventArgs) Handles tb4Beat.Scroll
        If tb4Beat.Value <= tb3Beat.Value Then
            tb3Beat.Value = tb4Beat.Value
        End If

        If tb3Beat.Value <= tb2Beat.Value Then
            tb2Beat.Value = tb3Beat.Value
        End If

        If tb5Beat.Enabled And
            (tb4Beat.Value >= tb5Beat.Value) Then
            tb5Beat.Value = tb4Beat.Value
        End If

        If tb6Beat.Enabled And
            (tb5Beat.Value >= tb6Beat.Value) Then
            tb6Beat.Value = tb5Beat.Value
        End If

        If tb7Beat.Enabled And
            (tb6Beat.Value >= tb7Beat.Value) Then
            tb7Beat.Value = tb6Beat.Value
        End If

        myBeats.beat(1).ratio = tb2Beat.Value
        myBeats.beat(2).ratio = tb3Beat.Value
        myBeats.beat(3).ratio = tb4Beat.Value
        myBeats.beat(4).ratio = tb5Beat.Value
        myBeats.beat(5).ratio = tb6Beat.Value
        myBeats.beat(6).ratio = tb7Beat.Value
        Call clearTabValue()
        Call calcRemoveZeroTabValue()
    End Sub

    Private Sub tb5Beat_Scroll(sender As Object, e As EventArgs) Handles tb5Beat.Scroll
        If (tb5Beat.Value <= tb4Beat.Value) Then
            tb4Beat.Value = tb5Beat.Value
        End If

        If tb4Beat.Value <= tb3Beat.Value Then
            tb3Beat.Value = tb4Beat.Value
        End If

        If tb3Beat.Value <= tb2Beat.Value Then
            tb2Beat.Value = tb3Beat.Value
        End If

        If tb6Beat.Enabled And
            (tb5Beat.Value >= tb6Beat.Value) Then
            tb6Beat.Value = tb5Beat.Value
        End If

        If tb7Beat.Enabled And
            (tb6Beat.Value >= tb7Beat.Value) Then
            tb7Beat.Value = tb6Beat.Value
        End If

        myBeats.beat(1).ratio = tb2Beat.Value
        myBeats.beat(2).ratio = tb3Beat.Value
        myBeats.beat(3).ratio = tb4Beat.Value
        myBeats.beat(4).ratio = tb5Beat.Value
        myBeats.beat(5).ratio = tb6Beat.Value
        myBeats.beat(6).ratio = tb7Beat.Value
        Call clearTabValue()
        Call calcRemoveZeroTabValue()
    End Sub

    Private Sub tb6Beat_Scroll(sender As Object, e As EventArgs) Handles tb6Beat.Scroll
        If (tb6Beat.Value <= tb5Beat.Value) Then
            tb5Beat.Value = tb6Beat.Value
        End If

        If (tb5Beat.Value <= tb4Beat.Value) Then
            tb4Beat.Value = tb5Beat.Value
        End If

        If (tb4Beat.Value <= tb3Beat.Value) Then
            tb3Beat.Value = tb4Beat.Value
        End If

        If tb3Beat.Value <= tb2Beat.Value Then
            tb2Beat.Value = tb3Beat.Value
        End If
        If tb7Beat.Enabled And
                (tb6Beat.Value >= tb7Beat.Value) Then
            tb7Beat.Value = tb6Beat.Value
        End If

        myBeats.beat(1).ratio = tb2Beat.Value
        myBeats.beat(2).ratio = tb3Beat.Value
        myBeats.beat(3).ratio = tb4Beat.Value
        myBeats.beat(4).ratio = tb5Beat.Value
        myBeats.beat(5).ratio = tb6Beat.Value
        myBeats.beat(6).ratio = tb7Beat.Value
        Call clearTabValue()
        Call calcRemoveZeroTabValue()
    End Sub

    ''' <summary>
    ''' tb7Beat is the last boundary, so it only pulls earlier sliders down.
    ''' </summary>
    Private Sub tb7Beat_Scroll(sender As Object, e As EventArgs) Handles tb7Beat.Scroll
        If tb7Beat.Value <= tb6Beat.Value Then
            tb6Beat.Value = tb7Beat.Value
        End If

        If tb6Beat.Value <= tb5Beat.Value Then
            tb5Beat.Value = tb6Beat.Value
        End If

        If tb5Beat.Value <= tb4Beat.Value Then
            tb4Beat.Value = tb5Beat.Value
        End If

        If tb4Beat.Value <= tb3Beat.Value Then
            tb3Beat.Value = tb4Beat.Value
        End If

        If tb3Beat.Value <= tb2Beat.Value Then
            tb2Beat.Value = tb3Beat.Value
        End If

        myBeats.beat(1).ratio = tb2Beat.Value
        myBeats.beat(2).ratio = tb3Beat.Value
        myBeats.beat(3).ratio = tb4Beat.Value
        myBeats.beat(4).ratio = tb5Beat.Value
        myBeats.beat(5).ratio = tb6Beat.Value
        myBeats.beat(6).ratio = tb7Beat.Value
        Call clearTabValue()
        Call calcRemoveZeroTabValue()
    End Sub

#End Region

#Region "テイラーと変換する関数たち"

    ''' <summary>
    ''' Turns cumulative boundaries into frames: beat i gets allBeat times the gap between
    ''' boundaries i-1 and i, with beat(0).ratio 0 as the start of the bar. The last beat takes the
    ''' remainder, so the bar keeps exactly allBeat frames despite rounding. For allBeat 68 and
    ''' boundaries 25, 50 and 75 in a 4-beat bar, beats 1 to 3 get 17 each and beat 4 gets 68 - 51 =
    ''' 17.
    ''' </summary>
    Private Sub calcFreeTabTime()

        Dim fullBeatTisme As Integer = 0
        Dim i As Integer

        ' 各拍の開始region
        For i = 1 To myBeats.beatNum
            myBeats.beat(i).time = myBeats.allBeat * (myBeats.beat(i).ratio - myBeats.beat(i - 1).ratio) / 100
            If i <> myBeats.beatNum Then
                fullBeatTisme = fullBeatTisme + myBeats.beat(i).time
            End If
        Next
        '最後の拍だけ、ちゃんと小節長区分に合うようにする。
        myBeats.beat(myBeats.beatNum).time = myBeats.allBeat - fullBeatTisme

    End Sub

    ''' <summary>
    ''' Zeroes all seven beat times and labels; beats past beatNum stay at 0 until rebuilt.
    ''' </summary>
    Private Sub clearTabValue()
        Dim i As Integer

        lbB1Ratio.Text = "0"
        lbB2Ratio.Text = "0"
        lbB3Ratio.Text = "0"
        lbB4Ratio.Text = "0"
        lbB5Ratio.Text = "0"
        lbB6Ratio.Text = "0"
        lbB7Ratio.Text = "0"

        For i = 1 To 7
            myBeats.beat(i).time = 0
        Next

    End Sub

    ''' <summary>
    ''' Builds the times from the sliders, then makes sure that every beat in the bar lasts at least
    ''' one frame, and writes each beat's percentage to its label.
    ''' </summary>
    Private Sub calcRemoveZeroTabValue()

        Dim i As Integer

        Call calcFreeTabTime()

        ' A first beat of zero length gets a 2% boundary instead, because the loop below never
        ' touches beat 1. 2% of a short bar can still come to 0, so it also takes one frame from
        ' beat 2.
        If myBeats.beat(1).time <= 0 Then
            myBeats.beat(1).ratio = 2
            myBeats.beat(1).time = 1
            myBeats.beat(2).time = myBeats.beat(2).time - 1
        End If

        ' Beat 7 has no later neighbour, so its one frame is taken from beat 6.
        If (myBeats.beatNum) = 7 And
            (myBeats.beat(7).time <= 0) Then
            myBeats.beat(7).time = 1
            myBeats.beat(6).time = myBeats.beat(6).time - 1
        End If

        ' Each beat from 6 down to 2 that came out at zero or below is given one frame. That frame
        ' is taken from the longer of its two neighbours, so the bar length does not change. A
        ' later neighbour with one frame or less has none to spare, as it may have just been given
        ' its own, so the earlier one pays.
        For i = 6 To 2 Step -1

            If myBeats.beatNum >= i And myBeats.beat(i).time <= 0 Then

                myBeats.beat(i).time = 1

                If myBeats.beat(i - 1).time > (myBeats.beat(i + 1).time) Or
                    myBeats.beat(i + 1).time <= 1 Then
                    myBeats.beat(i - 1).time = myBeats.beat(i - 1).time - 1
                Else
                    myBeats.beat(i + 1).time = myBeats.beat(i + 1).time - 1
                End If

            End If
        Next

        ' Each label shows its beat's share, the gap between neighbouring boundaries, and the last
        ' beat takes 100 minus the last boundary. For boundaries 25, 50 and 75 in a 4-beat bar,
        ' every label reads 25.
        If myBeats.beatNum = 7 Then
            lbB1Ratio.Text = myBeats.beat(1).ratio.ToString
            lbB2Ratio.Text = (myBeats.beat(2).ratio - myBeats.beat(1).ratio).ToString
            lbB3Ratio.Text = (myBeats.beat(3).ratio - myBeats.beat(2).ratio).ToString
            lbB4Ratio.Text = (myBeats.beat(4).ratio - myBeats.beat(3).ratio).ToString
            lbB5Ratio.Text = (myBeats.beat(5).ratio - myBeats.beat(4).ratio).ToString
            lbB6Ratio.Text = (myBeats.beat(6).ratio - myBeats.beat(5).ratio).ToString
            lbB7Ratio.Text = (100 - myBeats.beat(6).ratio).ToString

        ElseIf myBeats.beatNum = 6 Then
            lbB1Ratio.Text = myBeats.beat(1).ratio.ToString
            lbB2Ratio.Text = (myBeats.beat(2).ratio - myBeats.beat(1).ratio).ToString
            lbB3Ratio.Text = (myBeats.beat(3).ratio - myBeats.beat(2).ratio).ToString
            lbB4Ratio.Text = (myBeats.beat(4).ratio - myBeats.beat(3).ratio).ToString
            lbB5Ratio.Text = (myBeats.beat(5).ratio - myBeats.beat(4).ratio).ToString
            lbB6Ratio.Text = (100 - myBeats.beat(5).ratio).ToString

        ElseIf myBeats.beatNum = 5 Then
            lbB1Ratio.Text = myBeats.beat(1).ratio.ToString
            lbB2Ratio.Text = (myBeats.beat(2).ratio - myBeats.beat(1).ratio).ToString
            lbB3Ratio.Text = (myBeats.beat(3).ratio - myBeats.beat(2).ratio).ToString
            lbB4Ratio.Text = (myBeats.beat(4).ratio - myBeats.beat(3).ratio).ToString
            lbB5Ratio.Text = (100 - myBeats.beat(4).ratio).ToString

        ElseIf myBeats.beatNum = 4 Then
            lbB1Ratio.Text = myBeats.beat(1).ratio.ToString
            lbB2Ratio.Text = (myBeats.beat(2).ratio - myBeats.beat(1).ratio).ToString
            lbB3Ratio.Text = (myBeats.beat(3).ratio - myBeats.beat(2).ratio).ToString
            lbB4Ratio.Text = (100 - myBeats.beat(3).ratio).ToString

        ElseIf myBeats.beatNum = 3 Then
            lbB1Ratio.Text = myBeats.beat(1).ratio.ToString
            lbB2Ratio.Text = (myBeats.beat(2).ratio - myBeats.beat(1).ratio).ToString
            lbB3Ratio.Text = (100 - myBeats.beat(2).ratio).ToString

        ElseIf myBeats.beatNum = 2 Then
            lbB1Ratio.Text = myBeats.beat(1).ratio.ToString
            lbB2Ratio.Text = (100 - myBeats.beat(1).ratio).ToString

        Else
            ' A single beat takes the whole bar.
            lbB1Ratio.Text = "100"

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Disposes the form directly; the Elapsed handler's Catch checks IsDisposed for any ticks that
    ''' still arrive.
    ''' </summary>
    Private Sub ToolStripMenuItemQuit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemQuit.Click
        Me.Dispose()
    End Sub

    Private Sub ToolStripMenuItemAbout_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemAbout.Click

        Dim AF1 As New AboutBox1

        If AF1.ShowDialog() = DialogResult.OK Then

        End If

    End Sub

    Private Sub rbtnAccelRitrd_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnAccelRitrd.CheckedChanged

        Call changeVelocityInputStatus()

    End Sub

    ''' <summary>
    ''' Every switch resets the durations to 1 bar before the change and 0 bars during it, and
    ''' starts speed2 at the current tempo, so the change is flat until edited. The indicator is
    ''' forced to normal and locked, so the ball stays centred while the tempo changes.
    ''' </summary>
    Private Sub changeVelocityInputStatus()

        nudInitDuration.Value = 1
        nudInterDuration.Value = 0

        If rbtnAccelRitrd.Checked = True Then

            dudBeatSpeed2.SelectedIndex = dudBeatSpeed.SelectedIndex

            nudInitDuration.Enabled = True
            nudInterDuration.Enabled = True
            dudBeatSpeed2.Enabled = True
            rbtnEqual.Enabled = True
            rbtnALittle.Enabled = True
            rbtnMore.Enabled = True
            rbtnMost.Enabled = True

            rbtnNormalIndicator.Checked = True
            rbtnNormalIndicator.Enabled = False
            rbtn3SepIndicator.Enabled = False
            rbtn4SepIndicator.Enabled = False

        Else
            nudInitDuration.Enabled = False
            nudInterDuration.Enabled = False
            dudBeatSpeed2.Enabled = False
            rbtnEqual.Enabled = False
            rbtnALittle.Enabled = False
            rbtnMore.Enabled = False
            rbtnMost.Enabled = False

            ' The indicator choices come back only in the normal-beat mode, matching
            ' rbtnNormalBeat_CheckedChanged.
            If rbtnNormalBeat.Checked = True Then
                rbtnNormalIndicator.Enabled = True
                rbtn3SepIndicator.Enabled = True
                rbtn4SepIndicator.Enabled = True
            End If


        End If

    End Sub

    ''' <summary>
    ''' Sets ChangeRatio from pastBeatNum, the number of beats played since the main block began.
    ''' Frames per beat are time / ChangeRatio, so at the final ratio speed2 / speed1 the tempo is
    ''' speed2. With a transition, the ratio is 1 + (speed2 - speed1) / speed1 *
    ''' progress^coeffRitrd, where progress = (pastBeatNum - duration1) / durationInter; a
    ''' coefficient of 1 is linear, and larger values keep the change small at first. For 120 to 60
    ''' over 8 beats with coefficient 2, four beats in gives 1 - 0.5 * 0.25 = 0.875.
    ''' </summary>
    Private Sub calcChaneVelocity()

        Dim coeffRitrd As Double
        coeffRitrd = 2

        If rbtnAccelRitrd.Checked = True Then

            '加速 ritrd 計算

            If myBeats.durationInter <> 0 Then

                If myBeats.pastBeatNum < myBeats.duration1 Then
                    myBeats.ChangeRatio = 1

                ElseIf myBeats.pastBeatNum < (myBeats.duration1 + myBeats.durationInter - 1) Then

                    ' Later checks override earlier ones; with none checked, coeffRitrd keeps its
                    ' default of 2.
                    If rbtnEqual.Checked = True Then coeffRitrd = 1
                    If rbtnALittle.Checked = True Then coeffRitrd = 1.5
                    If rbtnMore.Checked = True Then coeffRitrd = 2
                    If rbtnMost.Checked = True Then coeffRitrd = 4

                    myBeats.ChangeRatio = 1 + (myBeats.speed2 - myBeats.speed1) / myBeats.speed1 _
                                / myBeats.durationInter ^ coeffRitrd _
                                * (myBeats.pastBeatNum - myBeats.duration1) ^ coeffRitrd

                Else
                    myBeats.ChangeRatio = 1 + (myBeats.speed2 - myBeats.speed1) / myBeats.speed1

                End If

            Else
                ' Without a transition, the ratio jumps straight to speed2 / speed1 once duration1
                ' - 1 beats have passed.
                If myBeats.pastBeatNum < (myBeats.duration1 - 1) Then
                    myBeats.ChangeRatio = 1
                Else
                    myBeats.ChangeRatio = 1 + (myBeats.speed2 - myBeats.speed1) / myBeats.speed1
                End If

            End If
        Else
            myBeats.ChangeRatio = 1
        End If

    End Sub

    ''' <summary>
    ''' Returns to plain tempo; makeFrameTimer also pins the ratio to 1 on each frame while
    ''' rbtnAccelRitrd is off.
    ''' </summary>
    Private Sub rbtNormalTempo_CheckedChanged(sender As Object, e As EventArgs) Handles rbtNormalTempo.CheckedChanged
        myBeats.ChangeRatio = 1
    End Sub

    ''' <summary>
    ''' Holder for the running state; intStatus takes eRun values.
    ''' </summary>
    Private Structure sTimer
        Dim intStatus As Integer
    End Structure

    ''' <summary>
    ''' Data for one beat: ratio is the percentage of the bar at which this beat ends (in free-set
    ''' mode), and time is its length in 30 ms frames.
    ''' </summary>
    Private Structure sBeatProperty
        Dim ratio As Integer
        Dim time As Integer
        Dim amplitude As Integer
        Dim velocity As Double
        Dim acceleration As Double
        Dim diff As Double
    End Structure

    ''' <summary>
    ''' eStart is 0, so a new sTimer reads as started until Load sets eStop.
    ''' </summary>
    Private Enum eRun
        eStart = 0
        eStop
    End Enum

    ''' <summary>
    ''' Timing state for one run. frnum is the frame within the current step; nowBeatNum runs from
    ''' -4 to 0 for the count-in, then from 1 to beatNum; pastBeatNum counts main-block beats for
    ''' the tempo change; measureNum counts bars; and stdBeat, allBeat and longestBeat are in
    ''' frames.
    ''' </summary>
    Private Structure sBeats
        Dim frnum As Integer
        Dim beatNum As Integer
        Dim stdBeat As Integer
        Dim allBeat As Integer
        Dim measureNum As Integer
        Dim longestBeat As Integer
        Dim nowBeatNum As Integer
        Dim oldTime As Long
        Dim nowTime As Long
        Dim pastBeatNum As Integer
        Dim speed1 As Integer
        Dim duration1 As Integer
        Dim durationInter As Integer
        Dim speed2 As Integer
        Dim duration2 As Integer
        Dim ChangeType As Integer
        Dim ChangeRatio As Double
        ''' <summary>
        ''' An array inside the structure; it stays Nothing until Initialize runs.
        ''' </summary>
        Public beat() As sBeatProperty

        'sBeats宣言で初期化関数
        Sub Initialize()
            ' Eight slots: index 0 is the zero boundary that calcFreeTabTime subtracts for beat 1,
            ' and indices 1 to 7 are beats.
            ReDim beat(7)

            Dim i As Integer
            For i = 0 To 7
                Me.beat(i).ratio = 0
                Me.beat(i).time = 0
                Me.beat(i).amplitude = 0
                Me.beat(i).velocity = 0
                Me.beat(i).acceleration = 0
                Me.beat(i).diff = 0
            Next

            ' Neutral tempo ratio; makeFrameTimer divides by it, so it must not be left at 0.
            Me.ChangeRatio = 1
            Me.measureNum = 0

            ' Clearing nowTime means the next tap measures from tick 0.
            Me.oldTime = 0
            Me.nowTime = 0

        End Sub

    End Structure

    ''' <summary>
    ''' Curve choices stored in ChangeType; calcChaneVelocity reads the radio buttons directly.
    ''' </summary>
    Private Enum eChange
        eEqual = 0
        eALittle
        eMore
        eMost
    End Enum
    ''' <summary>
    ''' Created in start_stop on START and disposed there on STOP; player1 serves beat 1 when the
    ''' first-beat sound is on.
    ''' </summary>
    Private player As SoundPlayer = Nothing
    Private player1 As SoundPlayer = Nothing

End Class
