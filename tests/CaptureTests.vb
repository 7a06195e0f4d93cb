Imports System.Reflection
Imports Dev = LA.LA

''' <summary>
''' Capturing as a user runs it: continuous capture, Stop and Abort, capture ignoring the trigger,
''' trigger icons and the trigger tab, sample rate, pretrigger, clock and device. The simulated
''' counter on CH0..CH7 steps every 16 samples and is 0 where the pretrigger part ends, so CH7
''' first goes high 2048 samples later and CH6 1024 samples later.
''' </summary>
Public Class CaptureTests
    ''' <summary>
    ''' Polls the condition up to 600 times with 50 ms pauses, about 30 s in all, and fails the test
    ''' with the given text if it never held. The condition runs on the calling thread, so
    ''' conditions that touch the window wrap themselves in Program.Run.
    ''' </summary>
    Friend Shared Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal what As String = "condition")
        For i As Integer = 1 To 600
            If condition() Then Exit Sub
            Threading.Thread.Sleep(50)
        Next
        Assert.True(False, what & " not met within 30 s")
    End Sub

    ''' <summary>A mouse button released over a control, as the control reports it to its handlers.</summary>
    Friend Shared Sub Mouse(ByVal c As Control, ByVal evt As String, ByVal b As MouseButtons, Optional ByVal x As Integer = 5)
        ' Calls the control's protected method named by evt, such as OnMouseUp, through
        ' reflection, so the form's Handles-bound handlers run as for a real click. The arguments
        ' are button b, one click, position (x, 5) and wheel delta 0.
        GetType(Control).GetMethod(evt, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(b, 1, x, 5, 0)})
    End Sub

    ''' <summary>
    ''' The trigger position is read through Program.Run, whose function result is passed back to
    ''' the test.
    ''' </summary>
    Private Shared Function TriggerAt() As Long
        Return Program.Run(Function() ModLA.myTriggPos)
    End Function

    ''' <summary>
    ''' Puts the trigger state back to its start: the reset menu item sets both letter arrays to B,
    ''' and the helper and selection lists go to index 0 with counter 0. The check covers the first
    ''' 36 entries of each array, one per icon box 0 to 35.
    ''' </summary>
    Private Shared Sub ResetTriggers()
        Program.Run(Sub()
                        Dim w = Program.Window
                        w.miTriggerReset.PerformClick()
                        w.clbHelper0.SelectedIndex = 0
                        w.clbHelper1.SelectedIndex = 0
                        w.clbTriggSel1.SelectedIndex = 0
                        w.clbTriggSel2.SelectedIndex = 0
                        w.txtCounter.Text = "0"
                        Assert.All(ModLA.trigger1.Take(36).Concat(ModLA.trigger2.Take(36)), Sub(c) Assert.Equal("B"c, c))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ContinuousCapture_RepeatsUntilStopOrAbort()
        Dim before As Integer = Program.Messages.Count
        For Each ending In {"Stop", "Abort"}
            Dim done As Boolean = False
            ' The letters are swapped between passes: the Stop pass goes O then B, the Abort pass
            ' B then O. This way each pass checks a change in both directions on CH7 at sample 0.
            Dim first As Char = If(ending = "Stop", "O"c, "B"c), second As Char = If(ending = "Stop", "B"c, "O"c)
            Program.Run(Sub() ModLA.trigger1(7) = first)
            Try
                Program.Post(Sub()
                                 Program.Window.tsbStart.PerformClick()
                                 done = True
                             End Sub)
                ' Every pass configures anew: a letter changed between captures shows in the next
                ' one (CH7 high: the capture starts 2048 samples later, at counter 128).
                WaitUntil(Function() Program.Level(0, 7) = If(first = "O"c, 1, 0), "capture with " & first)
                ' The letter is changed while the capture loop keeps running, so the next wait
                ' proves a later capture picked up the new condition.
                Program.Run(Sub() ModLA.trigger1(7) = second)
                WaitUntil(Function() Program.Level(0, 7) = If(second = "O"c, 1, 0), "next capture with " & second)
                If ending = "Stop" Then
                    ' Stop is clickable in the pause between two captures, when the toolbar is
                    ' enabled: it is clicked as soon as that happens.
                    Dim clickStop As EventHandler = Sub(s, e)
                                                        Dim bar = Program.Window.ToolStrip1
                                                        ' BeginInvoke delays the click until this event
                                                        ' handler has returned. Enabled is tested again
                                                        ' because the next capture may have disabled the bar
                                                        ' in the meantime.
                                                        If bar.Enabled Then bar.BeginInvoke(Sub() If bar.Enabled Then Program.Window.tsbModeStop.PerformClick())
                                                    End Sub
                    ' The handler is removed in the Finally block below, so it cannot click Stop
                    ' during later tests.
                    Program.Run(Sub() AddHandler Program.Window.ToolStrip1.EnabledChanged, clickStop)
                    Try
                        WaitUntil(Function() done, "Stop clicked")
                    Finally
                        Program.Run(Sub() RemoveHandler Program.Window.ToolStrip1.EnabledChanged, clickStop)
                    End Try
                Else
                    ' The check and the Abort click happen in one Program.Run call, so Abort is
                    ' only pressed while the progress window is shown and its worker is busy.
                    WaitUntil(Function() Program.Run(Function()
                                                         Dim p = Program.Forms.frmProgress
                                                         If Not (p.Visible AndAlso p.BackgroundWorker1.IsBusy) Then Return False
                                                         p.btnAbort.PerformClick()
                                                         Return True
                                                     End Function), "Abort clickable")
                End If
                WaitUntil(Function() done, "continuous capture ended by " & ending)
            Finally
                Program.Run(Sub() ModLA.trigger1(7) = "B"c)
                ' If the loop did not end, Stop is clicked so that later tests do not start while
                ' a continuous capture is running.
                If Not done Then Program.Run(Sub() Program.Window.tsbModeStop.PerformClick())
            End Try
            ' Gives the form time to return to its idle state before mode, menus and progress
            ' window are checked.
            Threading.Thread.Sleep(1500)
            Program.Run(Sub()
                            Assert.Equal("A"c, basics.myMode)
                            Assert.True(Program.Window.MenuStrip1.Enabled AndAlso Program.Window.ToolStrip1.Enabled)
                            Assert.DoesNotContain(Application.OpenForms.OfType(Of frmProgress), Function(f) f.Visible)
                        End Sub)
        Next
        ' No message may have been recorded in either pass, so any error reported while starting,
        ' stopping or aborting fails the test.
        Assert.Equal(before, Program.Messages.Count)
    End Sub

    <Fact>
    Public Sub SingleCapture_AbortKeepsTheLastCapture()
        ' The buffer is saved before the capture so it can be compared after the abort.
        Dim last = Program.Buffer()
        Try
            Program.Run(Sub()
                            ' CH0 and CH8 never rise on the same sample: the capture waits for its trigger.
                            ModLA.trigger1(0) = "S"c
                            ModLA.trigger1(8) = "S"c
                            Program.Window.miModeSingle.PerformClick()
                        End Sub)
            ' A progress window that is visible with a busy worker means the capture is still
            ' waiting for its trigger, which never comes.
            WaitUntil(Function() Program.Run(Function() Program.Forms.frmProgress.Visible AndAlso Program.Forms.frmProgress.BackgroundWorker1.IsBusy), "waiting for trigger")
            Program.Run(Sub() Program.Forms.frmProgress.btnAbort.PerformClick())
            ' Waiting for isReady makes sure the worker has finished before mode, menus and buffer
            ' are checked.
            WaitUntil(Function() Program.Run(Function() Dev.isReady), "worker ended")
            Program.Run(Sub()
                            Assert.Equal("A"c, basics.myMode)
                            Assert.True(Program.Window.MenuStrip1.Enabled)
                            Assert.DoesNotContain(Application.OpenForms.OfType(Of frmProgress), Function(f) f.Visible)
                        End Sub)
            ' An aborted capture must leave the earlier data unchanged.
            Assert.Equal(last, Program.Buffer())
        Finally
            ResetTriggers()
        End Try
    End Sub

    <Fact>
    Public Sub NoTrigger_CapturesFromTheStart()
        Program.Run(Sub() ModLA.trigger1(7) = "O"c)
        ' Both the toolbar button and the menu item are tried. They are passed as functions, so
        ' each item is looked up inside Program.Capture.
        For Each item In New Func(Of ToolStripItem)() {Function() Program.Window.tsbTriggerIgnore, Function() Program.Window.miTriggerIgnore}
            Program.Capture(item)
            ' Each item must send trigger_ignore = 1 in the device configuration.
            Assert.Equal(1UI, Program.Run(Function() Dev.myLAConf.trigger_ignore))
            ' Sample s holds counter s \ 16: CH7 first high at 2048, whatever the condition.
            Assert.Equal(0, Program.Level(2047, 7))
            Assert.Equal(1, Program.Level(2048, 7))
        Next
        Program.Run(Sub() ModLA.trigger1(7) = "B"c)
    End Sub

    <Fact>
    Public Sub TriggerIcons_SetConditionsPerChannel_ResetClearsThem()
        Program.Run(Sub()
                        Dim w = Program.Window
                        ' The boxes follow the vertical scroll: row 3 at offset 4 is CH7.
                        w.VScrollBar1.Value = 4
                        Mouse(w.pbTR1_3, "OnMouseUp", MouseButtons.Left)     ' B -> U
                        Assert.Equal("U"c, ModLA.trigger1(7))
                        Mouse(w.pbTR1_3, "OnMouseUp", MouseButtons.Middle)   ' -> S
                        Assert.Equal("S"c, ModLA.trigger1(7))
                        Mouse(w.pbTR1_3, "OnMouseUp", MouseButtons.Right)    ' -> B
                        Assert.Equal("B"c, ModLA.trigger1(7))
                        ' At offset 0, box 7 is CH7. Two left clicks from B go B to U to O.
                        w.VScrollBar1.Value = 0
                        Mouse(w.pbTR1_7, "OnMouseUp", MouseButtons.Left)
                        Mouse(w.pbTR1_7, "OnMouseUp", MouseButtons.Left)     ' U -> O: CH7 high
                        Assert.Equal("O"c, ModLA.trigger1(7))
                    End Sub)
        Program.Capture(Function() Program.Window.tsbModeSingle)
        ' p is the trigger position. CH7 is low at p - 1 and high at p, so the capture triggered
        ' on the first high sample.
        Dim p As Long = TriggerAt()
        Assert.Equal(1, Program.Level(p, 7))
        Assert.Equal(0, Program.Level(p - 1, 7))
        ' Condition 2 (T2 icons) counts once a helper uses it: H0 = T2, CH6 high.
        Program.Run(Sub()
                        Mouse(Program.Window.pbTR2_6, "OnMouseUp", MouseButtons.Left)
                        Mouse(Program.Window.pbTR2_6, "OnMouseUp", MouseButtons.Left)
                        Assert.Equal("O"c, ModLA.trigger2(6))
                        Program.Window.clbHelper0.SelectedIndex = 2
                    End Sub)
        Program.Capture(Function() Program.Window.tsbModeSingle)
        ' p still applies because the trigger position depends only on the pretrigger setting.
        ' With H0 = T2, CH6 first goes high at counter 64 (bit 6). At that point CH7, which is bit
        ' 7, is still low.
        Assert.Equal({1, 0, 0}, {Program.Level(p, 6), Program.Level(p - 1, 6), Program.Level(p, 7)})
        ResetTriggers()
    End Sub

    <Fact>
    Public Sub TriggerTab_HelpersSelectionAndCounter()
        Program.Run(Sub()
                        ModLA.trigger1(7) = "O"c      ' T1: CH7 high
                        ModLA.trigger2(6) = "O"c      ' T2: CH6 high
                        Program.Window.TabControl1.SelectedTab = Program.Window.TabPage3
                        Program.Window.clbHelper0.SelectedIndex = 4   ' H0 = T1 AND T2
                        ' Setting SelectedIndex checks that item and unchecks the one checked
                        ' before, so each helper list holds a single choice.
                        Assert.True(Program.Window.clbHelper0.GetItemChecked(4))
                        Assert.False(Program.Window.clbHelper0.GetItemChecked(0))
                    End Sub)
        Try
            Program.Capture(Function() Program.Window.tsbModeSingle)
            Dim p As Long = TriggerAt()
            ' With T1 AND T2, CH6 and CH7 must both be high, first at counter 192 = 128 + 64. At
            ' counter 191, CH7 is high but CH6 is low, hence 0 at p - 1.
            Assert.Equal({1, 1, 0}, {Program.Level(p, 6), Program.Level(p, 7), Program.Level(p - 1, 6)})
            Program.Run(Sub()
                            Program.Window.clbHelper1.SelectedIndex = 2   ' H1 = T2
                            Program.Window.clbTriggSel1.SelectedIndex = 1 ' trigger on H1
                        End Sub)
            Program.Capture(Function() Program.Window.tsbModeSingle)
            ' Triggering on H1 = T2 alone moves the trigger to counter 64, where CH6 rises and CH7
            ' is still low.
            Assert.Equal({1, 0, 0}, {Program.Level(p, 6), Program.Level(p, 7), Program.Level(p - 1, 6)})
            Program.Run(Sub()
                            Program.Window.clbTriggSel1.SelectedIndex = 0
                            Program.Window.clbHelper0.SelectedIndex = 0   ' H0 = T1
                            Program.Window.clbTriggSel2.SelectedIndex = 1 ' valid for ...
                            Program.Window.txtCounter.Text = "300"        ' ... 300 samples
                        End Sub)
            Program.Capture(Function() Program.Window.tsbModeSingle)
            Assert.Equal(300UI, Program.Run(Function() Dev.myLAConf.trigger_Counter0))
            ' Counter 300 requires the condition to hold for 300 samples. The trigger therefore
            ' falls on the 300th high sample: CH7 rises at p - 299 and is low at p - 300.
            Assert.Equal({1, 1, 0}, {Program.Level(p, 7), Program.Level(p - 299, 7), Program.Level(p - 300, 7)})
        Finally
            ResetTriggers()
            ' The test switches to the trigger tab at its start, so page 1 is selected again
            ' afterwards.
            Program.Run(Sub() Program.Window.TabControl1.SelectedTab = Program.Window.TabPage1)
        End Try
    End Sub

    <Fact>
    Public Sub SampleRatePretriggerClockAndDevice()
        Program.Run(Sub()
                        Program.Window.tsbTime.SelectedIndex = 3        ' 1 MHz
                        Program.Window.tsbPreTrigger.SelectedIndex = 5  ' 6/8
                    End Sub)
        Program.Capture(Function() Program.Window.tsbModeSingle)
        Program.Run(Sub()
                        Dim w = Program.Window
                        Assert.Equal(1000000UI, Dev.myLAConf.sample_clock)
                        Assert.Equal("1 MHz", w.tsbFreq.Text)
                        Assert.Equal(6UI, Dev.myLAConf.pretrigger)
                        ' Pretrigger 6 places the trigger six eighths into the buffer, using
                        ' integer division.
                        Assert.Equal(Dev.myHWInfo.samples_max * 6 \ 8, ModLA.myTriggPos)
                        ' At 1 MHz each sample lasts 1 µs, so 2000 samples give 2 ms.
                        Assert.Equal("2.0000ms", ModLA.computeTime(2000))            ' 1 µs a sample
                        ' Clock > External: the list holds the external clocks, sent with 1.
                        w.ExternalClockToolStripMenuItem.PerformClick()
                        Assert.False(w.InternalClockToolStripMenuItem.Checked)
                        Assert.Equal(Global.LA.My.Resources.LAStrings.strClock, w.ToolStripLabel2.Text)
                        Assert.Equal({"External clock, rising edge", "External clock, falling edge"}, w.tsbTime.Items.Cast(Of String))
                    End Sub)
        Program.Capture(Function() Program.Window.tsbModeSingle)
        Program.Run(Sub()
                        Dim w = Program.Window
                        Assert.Equal({1UI, 1UI}, {Dev.myLAConf.sample_intern_extern, Dev.myLAConf.sample_clock})
                        ' Switching back to the internal clock restores the 8 internal rates and
                        ' selects the first one.
                        w.InternalClockToolStripMenuItem.PerformClick()
                        Assert.False(w.ExternalClockToolStripMenuItem.Checked)
                        Assert.Equal(0UI, Dev.myLAConf.sample_intern_extern)
                        Assert.Equal(8, w.tsbTime.Items.Count)
                        Assert.Equal(0, w.tsbTime.SelectedIndex)
                        w.tsbPreTrigger.SelectedIndex = 0
                        ' Device: the list entry picks the device value that open() uses.
                        w.tsbDevice.SelectedIndex = -1
                        Assert.Equal(0UI, Dev.devHandler)
                        ' Refreshing the list offers the one simulated device. The handler then
                        ' becomes 1, read from devArr(1) for list index 0.
                        w.tsbRefreshDevice.PerformClick()
                        Assert.Equal({"Simulated analyser"}, w.tsbDevice.Items.Cast(Of String))
                        Assert.Equal(1UI, Dev.devHandler)
                    End Sub)
    End Sub
End Class
