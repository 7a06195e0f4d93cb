Imports Dev = LA.LA

''' <summary>Channel assignment and interpreter settings driven through their dialogs.</summary>
Public Class InterpreterDialogTests

    ''' <summary>
    ''' Posts the menu click and returns the frmAssignment2 that WaitFor finds; Close then clicks a
    ''' button and waits until it is gone, so each OpenAssignment works on a new dialog.
    ''' </summary>
    Private Shared Function OpenAssignment() As frmAssignment2
        Program.Post(Sub() Program.Window.miChannelAssignment.PerformClick())
        Return Program.WaitFor(Of frmAssignment2)()
    End Function

    ''' <summary>
    ''' The button comes as a function so it is read inside Run, on the window's thread, at click
    ''' time.
    ''' </summary>
    Private Shared Sub Close(ByVal dlg As frmAssignment2, ByVal button As Func(Of Button))
        Program.Run(Sub() button().PerformClick())
        Program.WaitClosed(dlg)
    End Sub

    ''' <summary>Marks a line special in the assignment dialog and fills the interpreter dialog it opens.</summary>
    Private Shared Sub SetSpecial(ByVal dlg As frmAssignment2, ByVal line As Integer, ByVal settings As Action(Of frmConfigCh))
        Program.Post(Sub() CType(dlg.TableLayoutPanel1.Controls("cbS" & line), CheckBox).Checked = True)
        Dim cfg As frmConfigCh = Program.WaitFor(Of frmConfigCh)()
        Program.Run(Sub()
                        ' The caller's settings are applied on the window's thread before OK
                        ' closes the dialog.
                        settings(cfg)
                        cfg.btnOK.PerformClick()
                    End Sub)
        Program.WaitClosed(cfg)
    End Sub

    ''' <summary>
    ''' Asks the assignment dialog's interpreter for its records over the samples 0 to samples_max,
    ''' keeps the first n, filters them to one line and writes each as value and start, such as
    ''' "0x48@1200".
    ''' </summary>
    Private Shared Function Decoded(ByVal line As Integer) As List(Of String)
        Return Program.Run(Function()
                               Dim n As UInt32
                               Dim info() As Global.LA.LAexpdll.LA_IPInfo = {}
                               Program.Forms.frmAssignment2.myInterpreter.getInterpreterData(n, info, 0, CUInt(Dev.myHWInfo.samples_max))
                               Return info.Take(CInt(n)).Where(Function(r) r.ipChannel = line).Select(Function(r) r.ipValue & "@" & r.nStart).ToList()
                           End Function)
    End Function

    <Fact>
    Public Sub Assignment_ChannelToAnotherSignalAndBack()
        ' The first pass moves channel 5 to signal 9; the second moves it back to 5.
        For Each signal In {9, 5}
            Dim dlg = OpenAssignment()
            Program.Run(Sub()
                            Dim combo = CType(dlg.TableLayoutPanel1.Controls("cboCh5"), ComboBox)
                            ' Choosing 12 first and then the signal checks that only the final
                            ' choice is marked in assignment.
                            combo.SelectedIndex = 12
                            combo.SelectedIndex = signal
                            Assert.False(ModLA.assignment(5, 12))     ' only the last choice is marked
                        End Sub)
            Close(dlg, Function() dlg.btnOK)
            Program.Run(Sub()
                            Assert.Equal(signal, ModLA.lines(5).signal)
                            Assert.True(ModLA.assignment(5, signal))
                            ' After the second pass assignment(5, 9) is False, so the earlier
                            ' choice was cleared.
                            Assert.Equal(signal = 9, ModLA.assignment(5, 9))
                        End Sub)
        Next
    End Sub

    <Fact>
    Public Sub SpecialThenCancelInInterpreterSettings_LineShowsItsSignal()
        Dim dlg = OpenAssignment()
        Program.Post(Sub() CType(dlg.TableLayoutPanel1.Controls("cbS12"), CheckBox).Checked = True)
        Dim cfg As frmConfigCh = Program.WaitFor(Of frmConfigCh)()
        ' No answers the question whether changes should be saved when the interpreter dialog is
        ' cancelled.
        Program.Answer = DialogResult.No          ' should changes be saved? No
        Try
            Program.Run(Sub() cfg.btnCancel.PerformClick())
            Program.WaitClosed(cfg)
        Finally
            Program.Answer = DialogResult.OK
        End Try
        Close(dlg, Function() dlg.btnOK)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        Program.Run(Sub()
                        ' The view draws the runs of a connected line that is neither multi nor special.
                        Assert.False(ModLA.lines(12).multi OrElse ModLA.lines(12).special)
                        Assert.True(ModLA.lines(12).connected)
                        ' Some run with positive length belongs to a channel whose line shows
                        ' signal 12.
                        Assert.Contains(Dev.logiData.Take(CInt(Dev.anzLogiData)), Function(r) ModLA.lines(r.channel).signal = 12 AndAlso r.len > 0)
                    End Sub)
    End Sub

    <Fact>
    Public Sub BusLineUncheckedAsSpecial_KeepsItsRecordsDrawn()
        Dim before As Integer = Program.Messages.Count
        Dim dlg = OpenAssignment()
        SetSpecial(dlg, 20, Sub(cfg)
                                cfg.cboType.SelectedIndex = 0        ' BUS parallel marks the line multi
                                cfg.cboCh0.SelectedIndex = 0
                                cfg.cboCh1.SelectedIndex = 7
                                cfg.cboAuswahl2.SelectedIndex = 0
                                cfg.cboAuswahl3.SelectedIndex = 0
                            End Sub)
        Close(dlg, Function() dlg.btnOK)
        dlg = OpenAssignment()
        ' A second visit to the dialog only clears special, leaving the multi flag that BUS set.
        Program.Run(Sub() CType(dlg.TableLayoutPanel1.Controls("cbS20"), CheckBox).Checked = False)
        Close(dlg, Function() dlg.btnOK)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        Program.Run(Sub()
                        Assert.True(ModLA.lines(20).multi AndAlso Not ModLA.lines(20).special)
                        Assert.Contains(Dev.ipInfo.Take(CInt(Dev.anzIpInfo)), Function(r) r.ipChannel = 20)
                        ' Painting the view must not report an error from paintSpecial; afterwards
                        ' multi is cleared and the interpreter restarted so later tests start
                        ' plain.
                        Program.Window.pbView.Refresh()
                        ModLA.lines(20).multi = False
                        Program.Forms.frmConfigCh.restartInterpreter()
                    End Sub)
        Assert.DoesNotContain(Program.Messages.Skip(before), Function(m) m.Contains("paintSpecial"))
    End Sub

    <Fact>
    Public Sub BusAndUart_SetInTheDialogs_DecodeDrawAndSurviveSaveOpen()
        Dim before As Integer = Program.Messages.Count
        ' A folder of its own, apart from the one FileTests uses.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "la_ip_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Program.Run(Sub() Program.Window.tsbTime.SelectedIndex = 3)     ' 1 MHz
        Dim dlg = OpenAssignment()
        SetSpecial(dlg, 20, Sub(cfg)
                                cfg.cboType.SelectedIndex = 0        ' BUS parallel: CH0..CH7, no strobe, hex
                                cfg.cboCh0.SelectedIndex = 0
                                cfg.cboCh1.SelectedIndex = 7
                                cfg.cboCh2.SelectedIndex = 8
                                cfg.cboAuswahl2.SelectedIndex = 0
                                cfg.cboAuswahl3.SelectedIndex = 0
                            End Sub)
        SetSpecial(dlg, 21, Sub(cfg)
                                cfg.cboType.SelectedIndex = 1        ' UART on CH9, no parity
                                cfg.cboCh0.SelectedIndex = 9
                                cfg.txtBox1.Text = ""                ' cleared and retyped: no error yet
                                cfg.txtBox1.Text = "-"
                                cfg.txtBox1.Text = "fast"            ' not a number: the default baud rate
                                cfg.cboAuswahl2.SelectedIndex = 0
                            End Sub)
        Close(dlg, Function() dlg.btnOK)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)

        Program.Run(Sub()
                        Assert.True(ModLA.lines(20).special)
                        Assert.Equal("UART", ModLA.lines(21).type)
                        ' The view's special lines get their records.
                        Assert.Contains(Dev.ipInfo.Take(CInt(Dev.anzIpInfo)), Function(r) r.ipChannel = 20)
                        Assert.Contains(Dev.ipInfo.Take(CInt(Dev.anzIpInfo)), Function(r) r.ipChannel = 21)
                    End Sub)
        ' Decoded before saving, to compare with what the reopened file gives.
        Dim bus = Decoded(20), uart = Decoded(21)
        Assert.True(bus.Count > 100)
        ' Keeps the records whose value starts with "0x", parses the hex before "@" and turns each
        ' into a character, so "0x48@..." gives "H".
        Dim text = String.Concat(uart.Where(Function(r) r.StartsWith("0x")).Select(Function(r) ChrW(Convert.ToInt32(r.Split("@"c)(0), 16))))
        Assert.Contains("Helo", text)      ' "ll" is one record

        Dim fn As String = Path.Combine(dir, "ip.la")
        Program.Post(Sub() Program.Window.miSaveAs.PerformClick())
        Program.ChooseFile(Program.Window.SaveFileDialog1, fn)
        dlg = OpenAssignment()
        Close(dlg, Function() dlg.btnCancel)         ' cancel clears the special lines
        Assert.False(Program.Run(Function() ModLA.lines(20).special OrElse ModLA.lines(21).special))
        Program.Post(Sub() Program.Window.miOpen.PerformClick())
        Program.ChooseFile(Program.Window.OpenFileDialog1, fn)
        ' Opening the file restores both interpreters, so decoding gives the same records as
        ' before the save.
        Assert.Equal(bus, Decoded(20))
        Assert.Equal(uart, Decoded(21))
        ' The text box refused "fast" (and the decoder took its default); no error otherwise.
        Dim said = Program.Messages.Skip(before).ToList()
        ' The refused "fast" gave exactly one strErr573 message.
        Assert.Single(said, Global.LA.My.Resources.LAStrings.strErr573)
        ' No other message in English or German starts as an error.
        Assert.DoesNotContain(said, Function(m) m.StartsWith("Error") OrElse m.StartsWith("Fehler"))

        dlg = OpenAssignment()
        Close(dlg, Function() dlg.btnCancel)
        ' Special again after the cancel: the parity list has no entry selected; OK keeps its choice.
        dlg = OpenAssignment()
        SetSpecial(dlg, 21, Sub(cfg)
                                cfg.cboType.SelectedIndex = 1
                                cfg.cboCh0.SelectedIndex = 9
                            End Sub)
        ' The type is UART as soon as the interpreter dialog closes with OK, before the assignment
        ' dialog is cancelled.
        Assert.Equal("UART", Program.Run(Function() ModLA.lines(21).type))
        Close(dlg, Function() dlg.btnCancel)
        Program.Run(Sub()
                        ' Restarts the interpreter and selects the first clock, so later tests
                        ' start from these.
                        Program.Forms.frmConfigCh.restartInterpreter()
                        Program.Window.tsbTime.SelectedIndex = 0
                    End Sub)
    End Sub
End Class
