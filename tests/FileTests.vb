''' <summary>
''' Drives the main window's file menu and toolbar to check that a capture and its settings survive
''' save and open, that damaged or missing settings are refused without touching the current state,
''' that New loads a default file kept beside the program, that the Excel export matches the Table
''' tab, and that closing with an unsaved capture asks first. Each file step posts a click, lets
''' Program.ChooseFile answer the dialog it opens, and then reads state back through Program.Run.
''' All tests share one temporary folder, Dir.
''' </summary>
Public Class FileTests
    ''' <summary>
    ''' A new GUID on each run keeps runs apart; every test calls CreateDirectory on it first, which
    ''' does nothing when the folder is already there.
    ''' </summary>
    Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "la_files_" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' Posts the Save As click and then answers SaveFileDialog1 with fn, always in this order.
    ''' </summary>
    Private Shared Sub SaveAs(ByVal fn As String)
        Program.Post(Sub() Program.Window.miSaveAs.PerformClick())
        Program.ChooseFile(Program.Window.SaveFileDialog1, fn)
    End Sub

    ''' <summary>
    ''' Same pairing as SaveAs, for Open and OpenFileDialog1.
    ''' </summary>
    Private Shared Sub Open(ByVal fn As String)
        Program.Post(Sub() Program.Window.miOpen.PerformClick())
        Program.ChooseFile(Program.Window.OpenFileDialog1, fn)
    End Sub

    ''' <summary>
    ''' Joins the pre-trigger index, clock index and trigger position with slashes, so one string
    ''' equality compares all three; pre-trigger 1, clock 0 and position p give "1/0/p".
    ''' </summary>
    Private Shared Function Settings() As String
        Return Program.Run(Function() Program.Window.tsbPreTrigger.SelectedIndex & "/" & Program.Window.tsbTime.SelectedIndex & "/" & ModLA.myTriggPos)
    End Function

    <Fact>
    Public Sub SaveAsThenOpen_RestoresCaptureAndSettings()
        Directory.CreateDirectory(Dir)
        ' Kept so the end of the round trips can check that none of them added a message.
        Dim before As Integer = Program.Messages.Count
        Program.Run(Sub() Program.Window.tsbPreTrigger.SelectedIndex = 1)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        Dim a = Program.Buffer(), aSettings = Settings()
        SaveAs(Path.Combine(Dir, "a.la"))
        Program.Run(Sub()
                        Program.Window.tsbPreTrigger.SelectedIndex = 5
                        Program.Window.tsbTime.SelectedIndex = 4
                    End Sub)
        Program.Capture(Function() Program.Window.tsbModeSingle)
        Dim b = Program.Buffer(), bSettings = Settings()
        SaveAs(Path.Combine(Dir, "b.la"))
        ' The two captures and their settings must differ, or restoring each file on Open would
        ' prove nothing.
        Assert.NotEqual(a, b)
        Assert.NotEqual(aSettings, bSettings)
        ' An interpreter chosen for a line that has none in the file is not kept.
        Program.Run(Sub()
                        ModLA.selInterpreter(30).selName = "UART"
                        ModLA.selInterpreter(30).selNo = 2
                        ModLA.selInterpreter(30).selIndex = 1
                    End Sub)
        Open(Path.Combine(Dir, "a.la"))
        Assert.Equal(a, Program.Buffer())
        Assert.Equal(aSettings, Settings())
        Assert.Equal({0, -1}, Program.Run(Function() {ModLA.selInterpreter(30).selNo, ModLA.selInterpreter(30).selIndex}))
        Open(Path.Combine(Dir, "b.la"))
        Assert.Equal(b, Program.Buffer())
        Assert.Equal(bSettings, Settings())
        ' Save (toolbar) writes a new capture to the opened file; Open (toolbar) reads it back.
        Program.Run(Sub() Program.Window.tsbPreTrigger.SelectedIndex = 2)
        Program.Capture(Function() Program.Window.tsbModeSingle)
        Dim c = Program.Buffer(), cSettings = Settings()
        ' tsbSave writes to the file opened last, b.la, which is why b.la is then read back
        ' through the toolbar Open and must hold capture c.
        Program.Run(Sub() Program.Window.tsbSave.PerformClick())
        Open(Path.Combine(Dir, "a.la"))
        Program.Post(Sub() Program.Window.tsbOpen.PerformClick())
        Program.ChooseFile(Program.Window.OpenFileDialog1, Path.Combine(Dir, "b.la"))
        Assert.Equal(c, Program.Buffer())
        Assert.Equal(cSettings, Settings())
        Assert.Equal(before, Program.Messages.Count)
        ' A .la whose settings (.xml) are missing is refused and the capture stays.
        File.Copy(Path.Combine(Dir, "a.la"), Path.Combine(Dir, "c.la"))
        Open(Path.Combine(Dir, "c.la"))
        Assert.StartsWith("Error 761", Program.Messages.Last())
        Assert.Equal(b, Program.Buffer())
        ' A folder whose name holds ".la" keeps the settings beside the data file.
        Directory.CreateDirectory(Path.Combine(Dir, "d.la1"))
        SaveAs(Path.Combine(Dir, "d.la1", "d.la"))
        Assert.True(File.Exists(Path.Combine(Dir, "d.la1", "d.xml")))
        Open(Path.Combine(Dir, "d.la1", "d.la"))
        Assert.Equal(b, Program.Buffer())
        ' Leaves the first pre-trigger and clock selected for the tests that follow.
        Program.Run(Sub()
                        Program.Window.tsbPreTrigger.SelectedIndex = 0
                        Program.Window.tsbTime.SelectedIndex = 0
                    End Sub)
    End Sub

    <Fact>
    Public Sub Open_SettingsWithoutMeasuredClockOrCutShort()
        Directory.CreateDirectory(Dir)
        ' The settings file is the data file's name with .xml in place of .la.
        Dim fn As String = Path.Combine(Dir, "old.la"), xml As String = Path.Combine(Dir, "old.xml")
        Program.Run(Sub() Program.Window.tsbTime.SelectedIndex = 4)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        SaveAs(fn)
        Dim text As String = File.ReadAllText(xml)
        ' A capture at clock 0 makes the clock before the open differ from the file's clock 4.
        Program.Run(Sub() Program.Window.tsbTime.SelectedIndex = 0)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        ' Settings of an older version, without the measured clock (dres1 of dtConfig): their own
        ' clock is used, not the one of the capture before.
        File.WriteAllText(xml, New Text.RegularExpressions.Regex("<dres1>[^<]*</dres1>").Replace(text, "", 1))
        Open(fn)
        Program.Run(Sub()
                        Assert.Equal(4, Program.Window.tsbTime.SelectedIndex)
                        Assert.Equal(ModLA.timArr(4).sc, Global.LA.LA.myLAConf.sample_clock)
                        ' With no measured clock in the settings, no frequency is shown.
                        Assert.Equal("", Program.Window.tsbFreq.Text)
                        Program.Window.tsbTime.SelectedIndex = 0
                    End Sub)
        ' Settings cut short after their first table are refused, and nothing of them is taken.
        File.WriteAllText(xml, text.Substring(0, text.IndexOf("</dtConfig>") + 11))
        Open(fn)
        Assert.StartsWith("Error 761", Program.Messages.Last())
        ' Still the clock index set just before, so nothing from the cut settings was applied.
        Assert.Equal(0, Program.Run(Function() Program.Window.tsbTime.SelectedIndex))
    End Sub

    <Fact>
    Public Sub New_LoadsDefaultSettingsBesideTheProgram()
        Directory.CreateDirectory(Dir)
        ' StartupPath is read on the window's thread through Run.
        Dim defaultLa As String = Path.Combine(Program.Run(Function() Application.StartupPath), "Default.la")
        Try
            Program.Run(Sub() Program.Window.tsbPreTrigger.SelectedIndex = 3)
            Program.Capture(Function() Program.Window.tsbTriggerIgnore)
            SaveAs(defaultLa)
            Program.Run(Sub()
                            Program.Window.tsbPreTrigger.SelectedIndex = 6
                            ' New loads Default.la, so pre-trigger goes from 6 back to the 3 that
                            ' was saved.
                            Program.Window.miNew.PerformClick()
                            Assert.Equal(3, Program.Window.tsbPreTrigger.SelectedIndex)
                            Program.Window.tsbPreTrigger.SelectedIndex = 0
                        End Sub)
        Finally
            ' All three files are deleted even when an assert fails, so no later New finds this
            ' default.
            For Each ext In {".la", ".xsd", ".xml"}
                File.Delete(Path.ChangeExtension(defaultLa, ext))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ExportExcel_WritesTheCapturedList()
        Directory.CreateDirectory(Dir)
        Dim fn As String = Path.Combine(Dir, "list.xls")
        ' The rows of the Table tab, opened and left again.
        Dim table = Function() Program.Run(Function()
                                               ' Opening the Table tab and pumping messages lets
                                               ' the grid fill before returning to the Signals tab;
                                               ' the rows are then read with cells joined by tabs
                                               ' and the new-row placeholder skipped.
                                               Program.Window.TabControl1.SelectedTab = Program.Window.TabPage2
                                               Application.DoEvents()
                                               Program.Window.TabControl1.SelectedTab = Program.Window.TabPage1
                                               Return Program.Window.dgvChannels.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
                                                      Select(Function(r) String.Join(vbTab, r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))).ToList()
                                           End Function)
        ' An earlier capture at another clock was seen in the Table tab; the export follows a new
        ' capture at once, with the Signals tab shown.
        Program.Run(Sub() Program.Window.tsbTime.SelectedIndex = 4)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        ' The grid as seen after the clock 4 capture.
        Dim old = table()
        Program.Run(Sub() Program.Window.tsbTime.SelectedIndex = 0)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        ' The export runs while the Signals tab is shown, straight after the clock 0 capture.
        Program.Post(Sub() Program.Window.miXLSToolStrip.PerformClick())
        Program.ChooseFile(Program.Window.SaveFileDialog1, fn)
        Assert.False(Program.Run(Function() basics.isSaved))        ' the capture itself is not saved
        Dim grid = table()
        ' The grid now differs from the earlier one, so the Table tab follows the newest capture.
        Assert.NotEqual(old, grid)
        Dim lines() As String = File.ReadAllLines(fn)
        Assert.Equal("Time" & vbTab & "CH0" & vbTab & "CH1", String.Join(vbTab, lines(0).Split(ControlChars.Tab).Take(3)))
        ' Time sits at index 0 and channels at 1 to 36, so index 36 holds the last channel, X3.
        Assert.Equal("X3", lines(0).Split(ControlChars.Tab)(36))
        Assert.True(grid.Count >= 2)
        ' The data rows follow the header in the same order and text as the grid rows.
        Assert.Equal(grid, lines.Skip(1).Take(grid.Count))
        Assert.Contains("1", grid(1).Split(ControlChars.Tab).Skip(1))
    End Sub

    <Fact>
    Public Sub Close_WithUnsavedCapture_AsksAndCancelKeepsTheWindow()
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        Dim before As Integer = Program.Messages.Count
        ' Cancel answers the save question; the Finally sets OK back so later dialogs are not
        ' cancelled even if the click throws.
        Program.Answer = DialogResult.Cancel
        Try
            Program.Run(Sub() Program.Window.miExit.PerformClick())
        Finally
            Program.Answer = DialogResult.OK
        End Try
        ' Exactly one message: the question itself.
        Assert.Equal(before + 1, Program.Messages.Count)
        Assert.True(Program.Run(Function() Program.Window.Visible AndAlso Not basics.isSaved))
        ' Yes, but the data file can't be written (a folder took its name): the window stays.
        Directory.CreateDirectory(Dir)
        Dim fn As String = Path.Combine(Dir, "gone.la")
        ' Saving once gives the capture a file name; replacing that file with a folder makes the
        ' next write to it fail.
        SaveAs(fn)
        File.Delete(fn)
        Directory.CreateDirectory(fn)
        Program.Capture(Function() Program.Window.tsbTriggerIgnore)
        ' Yes asks for a save before closing.
        Program.Answer = DialogResult.Yes
        Try
            Program.Run(Sub() Program.Window.miExit.PerformClick())
        Finally
            Program.Answer = DialogResult.OK
            Directory.Delete(fn)
        End Try
        ' The failed write reports Error 560, and the window stays open with the capture still
        ' unsaved.
        Assert.StartsWith("Error 560", Program.Messages.Last())
        Assert.True(Program.Run(Function() Program.Window.Visible AndAlso Not basics.isSaved))
    End Sub
End Class
