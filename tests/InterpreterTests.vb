Imports Dev = LA.LA

''' <summary>Decoders as the program joins them: class Interpreter, LA.interpreterData and refreshData.</summary>
Public Class InterpreterTests

    ''' <summary>Opens and cancels Extras > Channel assignment, whose Load reads the interpreters.</summary>
    Private Shared Sub ReadInterpreters()
        ' Post queues the click and returns at once. With Run, Invoke would not come back until
        ' the modal dialog closed, so the test could never press Cancel.
        Program.Post(Sub() Program.Window.miChannelAssignment.PerformClick())
        Dim dlg As frmAssignment2 = Program.WaitFor(Of frmAssignment2)()
        ' Only the reading done while the dialog loads matters here, so the dialog is dismissed at
        ' once. WaitClosed then keeps the next step from running before the dialog has gone.
        Program.Run(Sub() dlg.btnCancel.PerformClick())
        Program.WaitClosed(dlg)
    End Sub

    ''' <summary>Sets an interpreter on a special line and restarts the decoders as the settings dialog does.</summary>
    Private Shared Sub SetInterpreter(ByVal line As Integer, ByVal selNo As Integer, ByVal channels() As Integer, ByVal choices() As Integer, ByVal texts() As String)
        ' ClearInterpreter switches decoding off by clearing just this flag and restarting, so
        ' this flag is what ties the decoder to the line.
        ModLA.lines(line).special = True
        ModLA.selInterpreter(line).selNo = selNo
        ' channels, choices and texts are parallel arrays with one slot per parameter of the
        ' chosen interpreter, in the order the assignment dialog reads them. choices and texts
        ' must be at least as long as channels.
        For j As Integer = 0 To channels.Length - 1
            ModLA.selInterpreter(line).selChannelNo(j) = channels(j)
            ModLA.selInterpreter(line).selTextNo(j) = choices(j)
            ModLA.selInterpreter(line).selFreitext(j) = texts(j)
        Next
        ' Callers wrap SetInterpreter in Program.Run, so this runs on the UI thread. A nonzero
        ' result fails the test before any capture.
        Assert.Equal(0, Program.Forms.frmConfigCh.restartInterpreter())
    End Sub

    ''' <summary>
    ''' Unlike SetInterpreter, this wraps itself in Run. Tests call it only after copying the
    ''' records out, because restarting the decoders replaces them.
    ''' </summary>
    Private Shared Sub ClearInterpreter(ByVal line As Integer)
        Program.Run(Sub()
                        ModLA.lines(line).special = False
                        Program.Forms.frmConfigCh.restartInterpreter()
                    End Sub)
    End Sub

    Private Shared Function Records(ByVal line As Integer) As List(Of Global.LA.LAexpdll.LA_IPInfo)
        ' Only the first anzIpInfo entries are valid records. ToList runs inside Run so the lazy
        ' Where is enumerated on the UI thread rather than after Run returns.
        Return Program.Run(Function() Dev.ipInfo.Take(CInt(Dev.anzIpInfo)).Where(Function(r) r.ipChannel = line).ToList())
    End Function

    <Fact>
    Public Sub AssignmentDialog_ReadsNamesAndParameters()
        ' The interpreter table in ModLA is filled only by the dialog's Load, so each test reads
        ' it before choosing an interpreter.
        ReadInterpreters()
        Program.Run(Sub()
                        Assert.Equal(2, ModLA.anzInterpreter)
                        Dim bus = ModLA.interprArr(0), uart = ModLA.interprArr(1)
                        Assert.Equal("BUS parallel", bus.name)
                        Assert.Equal(4, bus.cntPar)
                        Assert.Equal({"LSB", "MSB", "Strobe", "Format"}, bus.par.Take(4).Select(Function(p) p.name))
                        Assert.Equal({1, 1, 3, 2}, bus.par.Take(4).Select(Function(p) p.type))
                        ' Index 0 of each selection ("none" for Strobe, "hex" for Format) is what
                        ' choice 0 in SetInterpreter picks in the bus test.
                        Assert.Equal({"none", "rising", "falling"}, bus.par(2).selection)
                        Assert.Equal({"hex", "dec", "bin"}, bus.par(3).selection)
                        Assert.Equal("UART", uart.name)
                        Assert.Equal({1, 4, 2}, uart.par.Take(uart.cntPar).Select(Function(p) p.type))
                    End Sub)
    End Sub

    ''' <summary>
    ''' Builds a number from channels 0 to 7 of one sample, channel k giving bit k. For example,
    ''' channels 0 and 2 high give 1 + 4 = 5. The function name doubles as the sum, which starts at
    ''' 0.
    ''' </summary>
    Private Shared Function Counter(ByVal sample As Long) As Integer
        For k As Integer = 0 To 7
            Counter += Program.Level(sample, k) << k
        Next
    End Function

    <Fact>
    Public Sub Bus_ValuesFollowTheCounter()
        ReadInterpreters()
        ' LSB on channel 0 and MSB on channel 7 span the same eight channels that Counter reads.
        ' Format choice 0 is "hex", which is why ipValue is parsed in base 16 below.
        Program.Run(Sub() SetInterpreter(20, 1, {0, 7, 8, 0}, {0, 0, 0, 0}, {"", "", "", ""}))
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        Dim recs = Records(20)
        ' Records has already copied the list, so clearing the decoder here cannot change what is
        ' checked.
        ClearInterpreter(20)
        Assert.NotEmpty(recs)
        For Each r In recs
            Assert.Equal(Counter(r.nStart), Convert.ToInt32(r.ipValue, 16))
            ' The last sample of a record is nStart + nLength - 1; for nStart 100 and nLength 5
            ' that is sample 104. Equal counters at both ends show that each record covers one
            ' unchanged bus value.
            Assert.Equal(Counter(r.nStart), Counter(r.nStart + r.nLength - 1))
        Next
    End Sub

    <Fact>
    Public Sub Uart_DecodesTheSentTextAtItsFrames()
        ReadInterpreters()
        Program.Run(Sub()
                        Program.Window.tsbTime.SelectedIndex = 3     ' 1 MHz: 104 samples a bit at 9600 baud
                        SetInterpreter(21, 2, {9, 0, 0}, {0, 0, 0}, {"", "9600", ""})
                    End Sub)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        Dim all = Program.Run(Function()
                                  Dim n As UInt32
                                  Dim info() As Global.LA.LAexpdll.LA_IPInfo = {}
                                  ' Asks the decoder for its records over the whole buffer, from
                                  ' sample 0 to samples_max, while Records(21) below holds only
                                  ' those kept for the current view.
                                  Program.Forms.frmAssignment2.myInterpreter.getInterpreterData(n, info, 0, CUInt(Dev.myHWInfo.samples_max))
                                  Return info.Take(CInt(n)).Where(Function(r) r.ipChannel = 21).ToList()
                              End Function)
        Dim window = Records(21)
        Dim tMin As Long = Program.Run(Function() Dev.tMin)
        ' tMin and the view's end (tMin plus screen length / zoom, in samples) are read before the
        ' decoder and time base are reset.
        Dim tEnd As Long = Program.Run(Function() CLng(Dev.tMin + basics.myScreenLen / ModLA.myZoom))
        ClearInterpreter(21)
        Program.Run(Sub() Program.Window.tsbTime.SelectedIndex = 0)

        Dim frames = all.Where(Function(r) r.ipValue <> "INVALID").ToList()
        ' At 1 MHz this is about 104.17 samples a bit, so a 10-bit frame is about 1041.7 samples.
        Dim bitLen As Double = 1000000.0 / 9600
        Dim text As New Text.StringBuilder
        For Each r In frames
            ' A record can cover several equal characters in a row. For example, nLength 2083 /
            ' 1041.7 rounds to 2, as for the two l's of "Hello", and the check allows ±2 samples
            ' around 2 × 1041.7.
            Dim chars As Integer = CInt(Math.Round(r.nLength / (10 * bitLen)))
            Assert.InRange(r.nLength, chars * 10 * bitLen - 2, chars * 10 * bitLen + 2)
            Assert.Equal(0, Program.Level(r.nStart, 9))          ' start bit
            Assert.Equal(1, Program.Level(r.nStart - 2, 9))      ' idle or stop bit before it
            ' The character is appended chars times, so a record holding repeated letters still
            ' yields the full text.
            text.Append(ChrW(Convert.ToInt32(r.ipValue, 16)), chars)
        Next
        Assert.Contains("Hello", text.ToString)
        ' The view's window holds only the records that overlap it.
        Assert.NotEmpty(window)
        ' Fewer records in the view's list than in the whole capture shows that Records is not the
        ' full list.
        Assert.True(window.Count < all.Count)
        ' A record overlaps the view when it starts before the view's end and its end lies after
        ' tMin.
        Assert.All(window, Sub(r) Assert.True(r.nStart < tEnd AndAlso r.nStart + r.nLength > tMin))
    End Sub

    <Fact>
    Public Sub ListTab_ShowsTheDecodedValuesOfTheView()
        ReadInterpreters()
        Program.Run(Sub()
                        Program.Window.tsbTime.SelectedIndex = 4     ' 500 kHz: a character is shorter than the view
                        SetInterpreter(21, 2, {9, 0, 0}, {0, 0, 0}, {"", "9600", ""})
                    End Sub)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        Program.Run(Sub()
                        Dim w = Program.Window
                        ' Scrolling to 3000 makes tMin nonzero, so a row index (nStart - tMin)
                        ' differs from the sample number.
                        w.HScrollBar1.Value = 3000                      ' the view starts past the capture's start
                        Try
                            w.TabControl1.SelectedTab = w.TabPage2
                            Dim rows = w.dgvChannels.Rows
                            ' Each record in the view, the one running past its end too, stands in the
                            ' row of its first sample.
                            Dim shown = Records(21).Where(Function(r) r.nStart >= Dev.tMin).ToList()
                            ' At least one record must run past tMax, the case where the list
                            ' still has to show a value that does not end inside the view.
                            Assert.Contains(shown, Function(r) r.nStart + r.nLength > Dev.tMax)
                            For Each r In shown
                                Assert.Equal(r.ipValue, rows(CInt(r.nStart - Dev.tMin)).Cells(22).Value)
                            Next
                            ' A record that ends at the view's end: in its row, and at an M1 marker on it.
                            Dim last = shown.Last(Function(r) r.nLength < basics.myScreenLen)
                            w.TabControl1.SelectedTab = w.TabPage1
                            ' Scrolls so the view ends at the record's last sample. For example, a
                            ' record at 5000 with length 1500 and myScreenLen 1000 gives a scroll
                            ' value of 5500, after which tMax is expected to be 6500. nLength <
                            ' myScreenLen keeps its start inside the view.
                            w.HScrollBar1.Value = CInt(last.nStart + last.nLength - basics.myScreenLen)
                            w.TabControl1.SelectedTab = w.TabPage2
                            Assert.Equal(last.nStart + last.nLength, Dev.tMax)
                            Assert.Equal(last.ipValue, rows(CInt(last.nStart - Dev.tMin)).Cells(22).Value)
                            CaptureTests.Mouse(w.pbView, "OnMouseDown", MouseButtons.Left, CInt(last.nStart - Dev.tMin))
                            Assert.Equal(last.ipValue, w.TableLayoutPanel1.Controls("tbC1_21").Text)
                        Finally
                            ' The tests share one running program, so the tab, marker, scroll and
                            ' time base are put back even when an assertion fails.
                            w.TabControl1.SelectedTab = w.TabPage1
                            ModLA.myTrigg1IsActive = False
                            ModLA.myTrigg1Pos = 0
                            w.HScrollBar1.Value = 0
                            w.tsbTime.SelectedIndex = 0
                        End Try
                    End Sub)
        ' Runs after the Run block so the decoder is removed once the list checks are done.
        ClearInterpreter(21)
    End Sub
End Class
