Imports System.Drawing
Imports System.Drawing.Printing
Imports Dev = LA.LA

''' <summary>
''' Viewing a capture as a user does: zoom, scroll, markers and go to, renaming, background, the
''' list tab and the print page; then the rules they rest on (scroll steps, time and frequency units).
''' </summary>
Public Class ViewJobTests
    ''' <summary>
    ''' The view spans myScreenLen / myZoom samples from tMin, and this returns its middle sample.
    ''' For example, tMin 1000, screen 1000 and zoom 2 give 1000 + 250 = 1250.
    ''' </summary>
    Private Shared Function Centre() As Double
        Return Dev.tMin + basics.myScreenLen / 2 / ModLA.myZoom
    End Function

    ''' <summary>A capture at 100 MHz in view; one capture serves the view tests.</summary>
    Private Shared Sub CaptureAt100MHz()
        ' Captures only when the current data is not already a usable 100 MHz capture, so the view
        ' tests share one capture.
        If Program.Run(Function() ModLA.myConfSC = 100000000 AndAlso "SCA".Contains(basics.myMode) AndAlso Dev.anzLogiData > 0) Then Exit Sub
        Program.Run(Sub() Program.Window.tsbTime.SelectedIndex = 0)
        Program.Capture(Function() Program.Window.tsbModeSingle)
    End Sub

    Private Shared Function Plain() As IEnumerable(Of Integer)
        ' Channels 0 to 35 with no decoder records. Only these show raw levels, so the level
        ' checks use only them.
        Return Enumerable.Range(0, 36).Except(Dev.ipInfo.Take(CInt(Dev.anzIpInfo)).Select(Function(r) CInt(r.ipChannel)))
    End Function

    <Fact>
    Public Sub Zoom_ToolbarAndMenu_StepClampAndKeepTheCentre()
        CaptureAt100MHz()
        Program.Run(Sub()
                        Dim w = Program.Window
                        ' The test relies on zoom 1 at its start, which the other zoom-changing
                        ' tests restore before they end.
                        Assert.Equal(1.0F, ModLA.myZoom)
                        Dim c As Double = Centre()
                        Dim steps As New List(Of Single)
                        ' Each button and its menu item act alike: +, +, -, - goes 1 → 2 → 4 → 2 →
                        ' 1, and the centre stays within one sample at every step.
                        For Each item As ToolStripItem In {w.tsbZoomPlus, w.miZoomPlus, w.tsbZoomMinus, w.miZoomMinus}
                            item.PerformClick()
                            steps.Add(ModLA.myZoom)
                            Assert.InRange(Centre(), c - 1, c + 1)
                        Next
                        Assert.Equal({2.0F, 4.0F, 2.0F, 1.0F}, steps)
                        For Each item As ToolStripItem In {w.tsbZoomMax, w.miZoomMax}
                            item.PerformClick()
                            Assert.Equal(128.0F, ModLA.myZoom)
                            ' One more Zoom + after Max must leave the zoom at 128, and the text
                            ' box must match it.
                            w.tsbZoomPlus.PerformClick()               ' 128 is the limit
                            Assert.Equal(128.0F, ModLA.myZoom)
                            Assert.Equal(w.txtZoom.Text, ModLA.myZoom.ToString)
                        Next
                        ' Minimum: the largest power of two below screen width / samples, so the
                        ' whole capture fits in the view; one more Zoom - changes nothing.
                        Dim r As Double = basics.myScreenLen / Dev.myHWInfo.samples_max
                        For Each item As ToolStripItem In {w.tsbZoomMin, w.miZoomMin, w.tsbZoomMinus}
                            item.PerformClick()
                            ' For example, screen 1000 and 100000 samples give r = 0.01. The zoom
                            ' is then 2^-7 = 0.0078 < 0.01, while 2^-6 = 0.0156 ≥ 0.01. Since the
                            ' whole capture fits, the scroll value is 0.
                            Assert.True(ModLA.myZoom < r AndAlso ModLA.myZoom * 2 >= r, ModLA.myZoom.ToString)
                            Assert.Equal(0, w.HScrollBar1.Value)
                        Next
                        ' Scroll steps follow the zoom: a quarter and three quarters of the view.
                        Assert.Equal(CInt(0.25 * basics.myScreenLen / ModLA.myZoom), w.HScrollBar1.SmallChange)
                        ' The minimum is a power of two, so doubling lands exactly on 1.
                        Do While ModLA.myZoom < 1
                            w.tsbZoomPlus.PerformClick()
                        Loop
                        Assert.Equal(1.0F, ModLA.myZoom)
                        ' Puts the view back around the trigger for the tests that follow.
                        w.miGoTrigger.PerformClick()
                    End Sub)
    End Sub

    <Fact>
    Public Sub Scroll_InTimeAndOverChannels()
        CaptureAt100MHz()
        Program.Run(Sub()
                        Dim w = Program.Window, h = w.HScrollBar1
                        Dim v0 As Integer = h.Value
                        Assert.Equal(CInt(0.25 * basics.myScreenLen), h.SmallChange)
                        Assert.Equal(CInt(0.75 * basics.myScreenLen), h.LargeChange)
                        ' With screen 1000 the steps are +250, +750, then -1000, which returns to
                        ' the start value, as checked after the loop.
                        For Each stepSize In {h.SmallChange, h.LargeChange, -h.LargeChange - h.SmallChange}
                            Dim v As Integer = h.Value + stepSize
                            h.Value = v
                            ' The scroll value is the view's first sample, tMin.
                            Assert.Equal(v, Dev.tMin)
                            ' The view's first run per channel is the level of its first sample.
                            For k As Integer = 0 To 35
                                Dim first = Dev.logiData.Take(CInt(Dev.anzLogiData)).First(Function(d) d.channel = k)
                                ' A run's value is the level plus one, so a low first sample gives
                                ' 1 and a high one gives 2.
                                Assert.Equal(Program.Level(v, k) + 1, first.value)
                            Next
                        Next
                        Assert.Equal(v0, h.Value)
                        ' Over channels: the rows show the channels from the scroll value on.
                        w.VScrollBar1.Value = 3
                        Assert.Equal("Channel 3", w.tbCh_0.Text)
                        Assert.Equal("Channel 35", w.tbCh_32.Text)
                        Assert.False(w.tbCh_33.Visible)
                        w.VScrollBar1.Value = 0
                        Assert.Equal("Channel 0", w.tbCh_0.Text)
                        Assert.True(w.tbCh_32.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Markers_ClickSetsM1AndM2_GoToCentresThem()
        CaptureAt100MHz()
        Program.Run(Sub()
                        Dim w = Program.Window, h = w.HScrollBar1
                        Try
                            ' At zoom 1 a pixel is a sample, so a left click at x 100 sets M1 at
                            ' tMin + 100 and a right click at x 160 sets M2 at tMin + 160.
                            CaptureTests.Mouse(w.pbView, "OnMouseDown", MouseButtons.Left, 100)
                            CaptureTests.Mouse(w.pbView, "OnMouseDown", MouseButtons.Right, 160)
                            Dim m1 As Long = ModLA.myTrigg1Pos, m2 As Long = ModLA.myTrigg2Pos
                            Assert.Equal({Dev.tMin + 100, Dev.tMin + 160}, {m1, m2})
                            ' The label is measured from the trigger position, not from sample 0.
                            Assert.Equal("M1=" & ModLA.computeTime(m1 - ModLA.myTriggPos), w.labHTrigger1.Text)
                            ' 60 samples × 10 ns = 600 ns, and 1 / 600 ns ≈ 1.67 MHz, shown as
                            ' 1.7MHz.
                            Assert.Equal({"600.0000ns", "1.7MHz"}, {w.txtTriggDiff.Text, w.txtTriggDiffFreq.Text})
                            ' The M1 and M2 columns show each channel's level at the markers (a channel
                            ' with decoder records shows the decoded value instead).
                            For Each k In Plain()
                                Assert.Equal(Program.Level(m1, k).ToString, w.TableLayoutPanel1.Controls("tbC1_" & k).Text)
                                Assert.Equal(Program.Level(m2, k).ToString, w.TableLayoutPanel1.Controls("tbC2_" & k).Text)
                            Next
                            For Each target In {New With {.item = w.miGoTrigger1, .pos = m1}, New With {.item = w.miGoTrigger2, .pos = m2},
                                                New With {.item = w.miGoTrigger, .pos = ModLA.myTriggPos}}
                                ' Each Go to starts from scroll 0, so the check shows that the
                                ' menu item moved the view.
                                h.Value = 0
                                target.item.PerformClick()
                                Assert.InRange(Centre(), CDbl(target.pos - 1), CDbl(target.pos + 1))
                            Next
                        Finally
                            ' The markers are cleared even on failure, so later tests see no M1 or
                            ' M2.
                            ModLA.myTrigg1IsActive = False
                            ModLA.myTrigg2IsActive = False
                            ModLA.myTrigg1Pos = 0
                            ModLA.myTrigg2Pos = 0
                            w.pbView.Refresh()
                        End Try
                    End Sub)
    End Sub

    <Fact>
    Public Sub RenameChannel_StoresTheNameOfTheRowsChannel()
        Program.Run(Sub()
                        Dim w = Program.Window
                        Try
                            w.tbCh_2.Text = "Strobe"
                            w.VScrollBar1.Value = 3
                            ' Row 0 now shows channel 3, so the name is stored in lines(3). Row 2
                            ' had named lines(2) at scroll 0.
                            w.tbCh_0.Text = "Data"                       ' row 0 shows CH3 now
                            w.VScrollBar1.Value = 0
                            Assert.Equal({"Strobe", "Data"}, {ModLA.lines(2).description, ModLA.lines(3).description})
                            Assert.Equal("Data", w.tbCh_3.Text)
                        Finally
                            ' Names are restored through the same boxes at scroll 0, where rows 2
                            ' and 3 are channels 2 and 3.
                            w.tbCh_2.Text = "Channel 2"
                            w.tbCh_3.Text = "Channel 3"
                        End Try
                    End Sub)
    End Sub

    <Fact>
    Public Sub Background_BlackAndWhite()
        Dim col As String = Path.Combine(Program.Run(Function() Application.StartupPath), "COL.txt")
        ' COL.txt in the program folder holds the background choice. It is saved so the test can
        ' restore it or remove it.
        Dim saved As String = If(File.Exists(col), File.ReadAllText(col), Nothing)
        Try
            Program.Run(Sub()
                            Dim w = Program.Window
                            w.BackgroundViewWhiteToolStripMenuItem.PerformClick()
                            ' Choosing white also unchecks black and writes "wh" to the file.
                            ' Black does the reverse below.
                            Assert.Equal({"wh", Color.White.Name, "False"}, {ModLA.myColour, w.pbView.BackColor.Name, w.BackgroundViewBlackToolStripMenuItem.Checked.ToString})
                            Assert.Equal("wh", File.ReadAllText(col))
                            w.BackgroundViewBlackToolStripMenuItem.PerformClick()
                            Assert.Equal({"bl", Color.Black.Name, "False"}, {ModLA.myColour, w.pbView.BackColor.Name, w.BackgroundViewWhiteToolStripMenuItem.Checked.ToString})
                            Assert.Equal("bl", File.ReadAllText(col))
                        End Sub)
        Finally
            ' A file that did not exist before the test is deleted again rather than left behind.
            If saved Is Nothing Then File.Delete(col) Else File.WriteAllText(col, saved)
        End Try
    End Sub

    <Fact>
    Public Sub ListTab_ShowsTheSamplesOfTheView()
        CaptureAt100MHz()
        Program.Run(Sub()
                        Dim w = Program.Window
                        w.miZoomMax.PerformClick()
                        w.tsbZoomMinus.PerformClick()
                        w.tsbZoomMinus.PerformClick()
                        ' Max is 128, and three Zoom - steps give 64, 32 and 16.
                        w.tsbZoomMinus.PerformClick()                   ' 16 px a sample
                        Try
                            w.TabControl1.SelectedTab = w.TabPage2
                            Dim rows = w.dgvChannels.Rows
                            ' One row per sample in the view, about myScreenLen / 16, allowing up
                            ' to two extra rows.
                            Assert.InRange(rows.Count, basics.myScreenLen \ 16, basics.myScreenLen \ 16 + 2)
                            For r As Integer = 0 To rows.Count - 2
                                Dim s As Long = Dev.tMin + r
                                ' Cell 0 holds the time relative to the trigger, and cell k + 1
                                ' holds the level of channel k.
                                Assert.Equal(ModLA.computeTime(s - ModLA.myTriggPos), rows(r).Cells(0).Value)
                                For Each k In Plain()
                                    Assert.Equal(Program.Level(s, k).ToString, rows(r).Cells(k + 1).Value)
                                Next
                            Next
                        Finally
                            w.TabControl1.SelectedTab = w.TabPage1
                            ' Returns to zoom 1 the same way the zoom test does: minimum, then
                            ' doubling.
                            w.miZoomMin.PerformClick()
                            Do While ModLA.myZoom < 1
                                w.tsbZoomPlus.PerformClick()
                            Loop
                        End Try
                    End Sub)
    End Sub

    <Fact>
    Public Sub PrintPreview_ShowsTheView()
        CaptureAt100MHz()
        ' Posted because the click opens the modal preview.
        Program.Post(Sub() Program.Window.tsbPrintPreview.PerformClick())
        Dim dlg As frmPrintPreview = Program.WaitFor(Of frmPrintPreview)()
        Program.Run(Sub()
                        Dim w = Program.Window
                        Try
                            ' The preview renders the main window's own PrintDocument.
                            Assert.Same(w.PrintDocument1, dlg.PrintPreviewControl1.Document)
                            Dim z As Double = dlg.PrintPreviewControl1.Zoom
                            dlg.btnZoomPlus.PerformClick()
                            dlg.btnZoomPlus.PerformClick()
                            Assert.True(dlg.Visible)
                            ' Each Zoom + adds 0.1 and Zoom - takes 0.1 away, compared to 3
                            ' decimal places.
                            Assert.Equal(z + 0.2, dlg.PrintPreviewControl1.Zoom, 3)
                            dlg.btnZoomMinus.PerformClick()
                            Assert.Equal(z + 0.1, dlg.PrintPreviewControl1.Zoom, 3)
                            ' The page as the document draws it (Mono renders no preview page without
                            ' an installed printer): header, channel names and the traces of the view.
                            Dim len As Integer = basics.myScreenLen, t As Long = Dev.tMin, colour As String = ModLA.myColour
                            Using bmp As New Bitmap(1100, 850), g As Graphics = Graphics.FromImage(bmp)
                                g.Clear(Color.White)
                                ' The page is drawn into a 1100 × 850 bitmap with the given margin
                                ' box, calling OnPrintPage directly through reflection.
                                Dim e As New PrintPageEventArgs(g, New Rectangle(20, 39, 1041, 772), New Rectangle(0, 0, 1100, 850), New PageSettings())
                                GetType(PrintDocument).GetMethod("OnPrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.PrintDocument1, {e})
                                ' The view fits on one page.
                                Assert.False(e.HasMorePages)
                                ' CH0 (yellow) is drawn 30 px below the top of the trace box, CH1 (brown) 20 px lower.
                                For Each row In {New With {.y = 39 + 30, .pen = Pens.Yellow}, New With {.y = 39 + 50, .pen = Pens.Brown}}
                                    ' Counts pixels in the pen's colour over x 60 to 1060, in a
                                    ' band of ±6 px around the row. More than 500 of about 13,000
                                    ' pixels must match.
                                    Dim n As Integer = 0
                                    For x As Integer = 60 To 1060
                                        For y As Integer = row.y - 6 To row.y + 6
                                            If bmp.GetPixel(x, y).ToArgb = row.pen.Color.ToArgb Then n += 1
                                        Next
                                    Next
                                    Assert.True(n > 500, row.pen.Color.Name & " " & n)
                                Next
                            End Using
                            ' Printing must leave the screen length, the view's start and the
                            ' background as they were.
                            Assert.Equal({len, t}, {CLng(basics.myScreenLen), Dev.tMin})
                            Assert.Equal(colour, ModLA.myColour)
                        Finally
                            dlg.Close()
                        End Try
                    End Sub)
        ' The dialog is closed inside Run, so the test waits outside it until the preview is
        ' hidden.
        CaptureTests.WaitUntil(Function() Not Program.Run(Function() dlg.Visible), "preview closed")
    End Sub

    <Fact>
    Public Sub ComputeTimeAndFreq_PickTheUnit()
        Program.Run(Sub()
                        Dim sc As Double = ModLA.myConfSC
                        Try
                            ModLA.myConfSC = 100000000                 ' 100 MHz: 10 ns a sample
                            ' A unit changes only once the value exceeds 1000 of it: 100 samples
                            ' stay 1000 ns, 250 become 2.5 μs, 100000000 stay 1000 ms and
                            ' 200000000 become 2 s.
                            Dim times = {0, 100, 250, -250, 100001, 100000000, 200000000}.Select(Function(n) ModLA.computeTime(n))
                            Assert.Equal({"0.0000ns", "1000.0000ns", "2.5000μs", "-2.5000μs", "1.0000ms", "1000.0000ms", "2.0000s"}, times)
                            ' Each is 1 / (n samples × 10 ns): 0.05 gives 2 GHz, 250 gives 2.5 μs,
                            ' which is 400 kHz, and 200000000 gives 2 s, which is 0.5 Hz.
                            Dim freqs = {0.05, 1, 250, 100000, 200000000}.Select(Function(n) ModLA.computeFreq(n))
                            Assert.Equal({"2.0GHz", "100.0MHz", "400.0KHz", "1.0KHz", "0.5Hz"}, freqs)
                            ModLA.myConfSC = 1000000                   ' 1 MHz: 1 µs a sample
                            ' 250 samples at 1 µs are 250 µs, and 1 / 250 µs = 4 kHz.
                            Assert.Equal({"250.0000μs", "4.0KHz"}, {ModLA.computeTime(250), ModLA.computeFreq(250)})
                        Finally
                            ' Restores the sample clock so tests that run later see the capture's
                            ' own rate.
                            ModLA.myConfSC = sc
                        End Try
                    End Sub)
    End Sub
End Class
