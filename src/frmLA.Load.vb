' Prepares the logic-analyzer main window when it loads: it sizes panels, scroll bars and the
' channel column from the client area, resets the trigger and zoom controls, and fills the checked
' lists. It then creates the shared LA and Interpreter objects and checks the DLL version; a
' version below 100 ends the program. With FTDIok it enumerates devices, opens one, reads its
' timebases into timArr and tsbTime, and closes it again; otherwise it sets up a single test
' device and timebase. Last, it loads Default.la from the startup folder, or, if that file is
' missing, sets colours, channel names and trigger icons from the ModLA module state. Every call
' on myLA is wrapped in SyncLock myLA, so myLA must exist before the first lock.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System.IO
Imports System
Imports Microsoft.Office.Interop

Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

#Region "*****************************   Frmload   /  Form Load   ****************************************"
    ''' <summary>
    ''' Runs once on the form's Load event; errmsg carries the routine name into every message box
    ''' and ErrHandler call below, so each reported failure names this handler.
    ''' </summary>
    Private Sub frmLA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim j As Integer
        Dim Err_No As Integer
        Dim errmsg As String
        Dim paramInfo As String
        Dim index0 As Integer
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim anzParam As Integer
        Dim ret As Boolean
        Dim Err_Ret As Integer
        Dim initscalefactor As New SizeF(10, 10)

        errmsg = "frmLA: frmLA_Load"
        ' UserPaint with AllPaintingInWmPaint and OptimizedDoubleBuffer makes the form paint
        ' itself through one double-buffered pass, which cuts flicker, and ResizeRedraw repaints
        ' the whole form on every resize.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or _
                      ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        Call initHelp()
        ' ==== position elements ===
        Me.Width = Me.ClientSize.Width
        Me.Height = Me.ClientSize.Height
        ' Panel0 fills the client area from its designer top-left corner, with a 5-pixel margin on
        ' the right and bottom.
        Panel0.Width = Me.ClientSize.Width - Panel0.Left - 5
        Panel0.Height = Me.ClientSize.Height - Panel0.Top - 5
        ' Panel1 hangs off Panel0's new height, so Panel0 must be sized first. Example:
        ' Panel0.Height 700, Panel1.Top 50, HScrollBar1.Height 17 gives 700 - 50 - 17 - 42 - 40 =
        ' 551.
        Panel1.Height = Panel0.Height - Panel1.Top - HScrollBar1.Height - 42 - 40
        pbView.Height = Panel1.Height
        TabControl1.Left = Me.Left + 3
        TabControl1.Width = Me.ClientSize.Width - 20
        dgvChannels.Top = TabPage2.Top + 2
        dgvChannels.Left = TabPage2.Left + 2
        ' dgvChannels takes Panel1's width as it stands at this point, because Panel1.Width is
        ' only reassigned a few lines further down.
        dgvChannels.Width = Panel1.Width
        dgvChannels.Height = Panel1.Height
        Panel2.Width = TabPage1.Width
        ' Panel1 sits 2 pixels to the right of the channel column (TableLayoutPanel1) and
        ' stretches to 30 pixels short of the client edge.
        Panel1.Left = TableLayoutPanel1.Left + TableLayoutPanel1.Width + 2
        Panel1.Width = Me.ClientSize.Width - Panel1.Location.X - 30
        ' pbView is narrower than Panel1 by the vertical scroll bar's width, so VScrollBar1 can
        ' sit directly at its right edge (see the Left assignment below).
        pbView.Width = Me.ClientSize.Width - Panel1.Location.X - 30 - VScrollBar1.Width
        pbView.Left = 0
        pbView.Top = 0
        ' The channel column starts at Panel1's top so its rows line up with the traces; the
        ' header labels are placed 5 pixels above it, except labC1, which sits only 1 pixel
        ' higher.
        TableLayoutPanel1.Top = Panel1.Top
        labChannel.Top = TableLayoutPanel1.Top - labChannel.Height - 5
        labTR1.Top = TableLayoutPanel1.Top - labTR1.Height - 5
        labTR2.Top = TableLayoutPanel1.Top - labTR2.Height - 5
        labC1.Top = TableLayoutPanel1.Top - 1
        labC2.Top = TableLayoutPanel1.Top - labC2.Height - 5
        MenuStrip1.Left = TabControl1.Left
        ToolStrip1.Left = TabControl1.Left
        ' The menu strip goes at the top and the tool strip directly below it, both stretched to
        ' the client's right edge.
        MenuStrip1.Top = Me.Top + 3
        ToolStrip1.Top = Me.Top + MenuStrip1.Height + 3
        MenuStrip1.Width = Me.ClientSize.Width - MenuStrip1.Left
        ToolStrip1.Width = Me.ClientSize.Width - ToolStrip1.Left
        VScrollBar1.Left = pbView.Left + pbView.Width
        VScrollBar1.Top = Panel1.Top - 21
        ' The vertical bar is shortened by the horizontal bar's height so that the two bars do not
        ' overlap at the lower right corner.
        VScrollBar1.Height = Panel1.Height - HScrollBar1.Height
        VScrollBar1.Maximum = 35
        ' Channels above maxChannelsDefault, up to maximumNumberOfChannels, start disconnected; if
        ' maxChannelsDefault is already the maximum, the loop runs zero times.
        For i = (ModLA.maxChannelsDefault + 1) To ModLA.maximumNumberOfChannels
            lines(i).connected = False
        Next
        HScrollBar1.Left = Panel1.Location.X
        HScrollBar1.Width = pbView.Width
        ' The horizontal scroll bar sits directly under Panel1 and is as wide as pbView, so its
        ' positions line up with the drawn samples.
        HScrollBar1.Top = Panel1.Location.Y + Panel1.Height
        HScrollBar1.LargeChange = 50
        ' The scroll range is the sample buffer length; CInt raises OverflowException if maxDatLen
        ' exceeds the Integer range.
        HScrollBar1.Maximum = CInt(ModLA.maxDatLen)
        Panel3.Width = Panel1.Width
        Panel3.Height = Panel1.Height
        ' Called after Maximum and LargeChange are set, so the step computation sees the final
        ' scroll range.
        computeScrollsteps(HScrollBar1.Value)
        ' ==== position elements END ===
        Try
            ' The saved scroll position and both trigger positions start at zero; setting Value
            ' raises ValueChanged only if the value actually differs.
            ModLA.oldScrollValue = 0
            HScrollBar1.Value = HScrollBar1.Minimum
            ModLA.myTrigg1Pos = 0
            ModLA.myTrigg2Pos = 0
            ' Trigger marker labels are 5 pixels taller than the trace panel so that they span its
            ' full height.
            labTrigger1.Height = Panel1.Height + 5
            labTrigger2.Height = Panel1.Height + 5
            labTrigger.Height = Panel1.Height + 5
            txtTriggDiff.Text = CStr(0)
            txtTriggDiffFreq.Text = CStr(0)
            ' All trigger markers are hidden and both trigger flags are cleared, matching the zero
            ' difference shown in txtTriggDiff and txtTriggDiffFreq.
            labTrigger1.Visible = False
            labTrigger2.Visible = False
            labHTrigger1.Visible = False
            labHTrigger2.Visible = False
            labTrigger.Visible = False
            labLTrigger.Visible = False
            labHTrigger.Visible = False
            ModLA.myTrigg1IsActive = False
            ModLA.myTrigg2IsActive = False
            txtZoom.Text = myZoom.ToString
            tsbZoomMinus.Enabled = True
            tsbZoomPlus.Enabled = True
            tsbZoomMin.Enabled = True
            tsbZoomMax.Enabled = True
            miZoomMinus.Enabled = True
            miZoomPlus.Enabled = True
            miZoomMin.Enabled = True
            miZoomMax.Enabled = True
            ' The menu, toolbar and channel column are enabled explicitly, so the form starts
            ' usable whatever their designer state.
            MenuStrip1.Enabled = True
            ToolStrip1.Enabled = True
            TableLayoutPanel1.Enabled = True
        Catch ex As System.Exception
            ' Each Try block reports its own error and lets loading go on, so a failure here does
            ' not stop the blocks that follow.
            MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
        End Try

        Try
            txtCounter.Text = CStr(0)
            ' With CheckOnClick a single click toggles the check mark; CheckedListBox accepts only
            ' SelectionMode None or One, and One is used here.
            clbHelper0.CheckOnClick = True
            clbHelper0.SelectionMode = SelectionMode.One
            clbHelper1.CheckOnClick = True
            clbHelper1.SelectionMode = SelectionMode.One
            clbTriggSel1.CheckOnClick = True
            clbTriggSel1.SelectionMode = SelectionMode.One
            clbTriggSel2.CheckOnClick = True
            clbTriggSel2.SelectionMode = SelectionMode.One
        Catch ex As System.Exception
            MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
        End Try
        Try
            ' Items are only added to an empty list, so a list that is already filled gets no
            ' duplicates; T1 at index 0 starts checked.
            If (clbHelper0.Items.Count = 0) Then
                clbHelper0.Items.Add("T1", True) '0
                clbHelper0.Items.Add("NOT T1", False) '1
                clbHelper0.Items.Add("T2", False) '2
                clbHelper0.Items.Add("NOT T2", False) '3
                clbHelper0.Items.Add("T1 AND T2", False) '4
                clbHelper0.Items.Add("T1 OR T2", False) '5
            End If
        Catch ex As System.Exception
            MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
        End Try
        Try
            If (clbHelper1.Items.Count = 0) Then
                clbHelper1.Items.Add("T1", True) '0
                clbHelper1.Items.Add("NOT T1", False) '1
                clbHelper1.Items.Add("T2", False) '2
                clbHelper1.Items.Add("NOT T2", False) '3
                clbHelper1.Items.Add("T1 AND T2", False) '4
                clbHelper1.Items.Add("T1 OR T2", False) '5
            End If
        Catch ex As System.Exception
            MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
        End Try

        Try
            If (clbTriggSel1.Items.Count = 0) Then
                ' Entries come from the LAStrings resources, so the texts follow the resource
                ' culture; the first entry starts checked and the trailing numbers are the
                ' indices.
                clbTriggSel1.Items.Add(My.Resources.LAStrings.strHelper0, True) '0
                clbTriggSel1.Items.Add(My.Resources.LAStrings.strHelper1, False) '1
                clbTriggSel1.Items.Add(My.Resources.LAStrings.strH0andH1, False) '2
                clbTriggSel1.Items.Add(My.Resources.LAStrings.strH0orH1, False) '3
            End If
        Catch ex As System.Exception
            MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
        End Try
        Try
            If (clbTriggSel2.Items.Count = 0) Then
                ' Two entries are added, and the first (index 0) is checked by default.
                clbTriggSel2.Items.Add(My.Resources.LAStrings.strWhenValid, True) '0
                clbTriggSel2.Items.Add(My.Resources.LAStrings.strValidFor, False) '1
            End If
        Catch ex As System.Exception
            MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
        End Try

        ' ======= InterpreterVersion ======
        Err_No = -1
        ' A fresh LA object is created on every load; every SyncLock myLA below throws
        ' ArgumentNullException if this assignment has not run.
        myLA = New LA
        ' The interpreter lives on frmAssignment2, and only its version string is kept in ModLA.
        frmAssignment2.myInterpreter = New Interpreter
        ModLA.InterpreterVersion = frmAssignment2.myInterpreter.getInterpreterVersion()
        ' ======= Version Nummer ausgeben ============
        SyncLock myLA
            ' getDLLVersion returns the version as a number; a result below 100 counts as failure.
            Err_No = myLA.getDLLVersion()
        End SyncLock
        ' ======= Version Nummer ausgeben END ============

        If (Err_No < 100) Then
            Err_No = 570
            Call ErrHandler(Err_No, errmsg, False, "")
            ' Exit Sub follows Application.Exit, so none of the device or project setup runs after
            ' a version failure.
            Application.Exit()
            Exit Sub
        Else
            ModLA.dllVersion = Err_No.ToString
            ' XXXXXXXXXXXXXXXXXXXX Laden Defaultprojeckt ab HIER XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX
            Try
                ' Pretrigger is forced to 0, and the toolbar combo follows it; if the combo has no
                ' items, SelectedIndex 0 throws and the Catch below reports it.
                LA.myLAConf.pretrigger = 0
                tsbPreTrigger.SelectedIndex = CInt(LA.myLAConf.pretrigger)
            Catch ex As Exception
                MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
            End Try

            'Call Triggerbit searchen in triggArr und festlegen
            Call ResetTrigger()
            '=============================
            Err_No = -1
            paramInfo = ""
            tsbDevice.SelectedIndex = -1
            ' FTDIok chooses between real hardware enumeration and a single simulated device.
            If FTDIok Then
                ' ====== devices refreshen ========
                SyncLock myLA
                    ' Device enumeration runs under the lock because it works on the shared myLA
                    ' object.
                    ret = myLA.refreshDevices(False)
                End SyncLock
                ' ======= devices refreshen e n d e ====================
            Else
                ' In test mode the only device is written to devArr(1) and added as the single
                ' combo item, which is then selected.
                LA.anzDev = 1
                tsbDevice.Items.Add("Testmode1")
                ModLA.devArr(1).name = "Testmode1"
                ModLA.devArr(1).value = 101
                tsbDevice.SelectedIndex = 0
            End If

            If FTDIok Then
                ' in regulärer Version
                SyncLock (myLA)
                    ' Sampling source is set to 0 before open, so the device opens with that
                    ' setting.
                    LA.myLAConf.sample_intern_extern = 0
                End SyncLock
                Err_No = -1
                Err_No = myLA.open()
                ' Only a failed open together with a nonzero devArr(0).value ends the program; a
                ' failed open with devArr(0).value = 0 goes on to the parameter query.
                If (Err_No <> 0) And (ModLA.devArr(0).value <> 0) Then
                    Application.Exit()
                ElseIf (Err_No = 0) And (ModLA.devArr(0).value = 0) Then
                    ' alles ok
                End If
                Err_No = -1
                paramInfo = ""
                ' The index is cleared before the items, so the timebase combo is empty and
                ' unselected until the loop refills it.
                tsbTime.SelectedIndex = -1
                tsbTime.Items.Clear()

                SyncLock myLA
                    ' This first query returns the number of timebases; the count must lie between
                    ' 1 and maxTimes to be accepted.
                    anzParam = myLA.getParams(0, 0, 0, paramInfo, 0)   'Device/Parameter infos
                    If (anzParam = 0) Then
                        Err_No = 571 ' 571 "Timer sind nicht vorhanden: "
                        Call ErrHandler(Err_No, errmsg, False, "")
                        Application.Exit()
                    ElseIf (anzParam > maxTimes) Then
                        Err_No = 572 ' 572 "PROGRAMMIERFEHLER"
                        Call ErrHandler(Err_No, errmsg, False, "")
                        Application.Exit()
                    Else
                        For i = 0 To anzParam - 1
                            timArr(i).str = ""
                            ' For each index, getParams fills paramInfo, given a length of 100,
                            ' and returns the scale value; a return of zero or less, or one in the
                            ' range 2610 to 2613, is reported as 573.
                            Err_No = myLA.getParams(0, 1, i, paramInfo, 100)   'Device/Parameter infos
                            If (Err_No <= 0) Or (Err_No >= 2610 And Err_No <= 2613) Then
                                Err_No = 573 ' "PROGRAMMIERFEHLER"
                                Call ErrHandler(Err_No, errmsg, False, "")
                                Application.Exit()
                            End If
                            timArr(i).sc = Err_No
                            ' The name in paramInfo ends at the first ChrW(0). Example: "1 MS/s"
                            ' followed by ChrW(0) gives index0 = 6 and the name "1 MS/s"; an empty
                            ' name (index0 0) or a missing terminator (-1) gives error 574.
                            index0 = paramInfo.IndexOf(ChrW(0))
                            If (index0 >= 1) Then
                                timArr(i).str = paramInfo.Substring(0, index0)
                            Else
                                Err_No = 574
                                Call ErrHandler(Err_No, errmsg, False, "")
                                Application.Exit()
                            End If
                            ' The frequency is the reciprocal of the scale value; for example, sc
                            ' = 1000 gives freq = 0.001.
                            timArr(i).freq = 1.0 / timArr(i).sc
                            tsbTime.Items.Add(timArr(i).str)
                        Next
                        ' The first timebase is preselected, so tsbTime and timArr(0) start out
                        ' matching.
                        tsbTime.SelectedIndex = 0
                    End If
                End SyncLock
            Else   'Test
                ' The simulated timebase follows the same rule as the hardware path: freq is 1 /
                ' sc, here 1 / 1000000000 = 0.000000001.
                LA.myLAConf.sample_intern_extern = 0
                timArr(1).freq = 0.000000001
                timArr(1).sc = 1000000000
                timArr(1).str = "1 GS/sec - 1ns"
                tsbTime.Items.Add("1 GS/sec - 1 ns")
                tsbTime.SelectedIndex = 0
            End If

            Err_No = -1
            SyncLock myLA
                Try
                    ' In VB, New UInteger(32) {} has upper bound 32, so the trigger array has 33
                    ' elements, indices 0 to 32, all zero.
                    LA.myLAConf.triggArr = New UInteger(32) {}
                Catch ex As Exception
                    Err_No = 575
                    Call ErrHandler(Err_No, errmsg, False, "")
                    Application.Exit()
                End Try
            End SyncLock

            SyncLock myLA
                Try
                Catch ex As Exception
                    Err_No = 576
                    Call ErrHandler(Err_No, errmsg, False, "")
                    Application.Exit()
                End Try
                Try
                Catch ex As Exception
                    Err_No = 577
                    Call ErrHandler(Err_No, errmsg, False, "")
                    Application.Exit()
                End Try
            End SyncLock

            SyncLock myLA
                ' The device is closed again once initialization is done; the return value is only
                ' stored in Err_No.
                Err_No = myLA.close()
            End SyncLock

        End If
        ' XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX
        ' Laden Defaultprojeckt JETZT  XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX
        basics.isSaved = True
        ' alle Datein öffnen...
        s3 = Application.StartupPath & "\Default.la"
        If (s3 <> "") And (My.Computer.FileSystem.FileExists(s3) = True) Then ' File exists
            ' Derived names: "...\Default.la" gives "...\Default.conf", and then ".xsd" and ".xml"
            ' beside it. LastIndexOf takes the last match, so a ".la" earlier in the startup path
            ' does not cut the name.
            s2 = s3.Substring(0, s3.LastIndexOf(".la")) & ".conf"
            ' OpenConfigDS is given the schema (.xsd) and data (.xml) paths together with the
            ' shared configuration objects, so the whole load runs under the lock.
            SyncLock (myLA)
                s1 = s2.Substring(0, s2.LastIndexOf(".conf")) & ".xsd"
                s3 = s2.Substring(0, s2.LastIndexOf(".conf")) & ".xml"
                Err_Ret = OpenConfigDS(s1, s3, LA.myLAConf, LA.myHWInfo, ModLA.oldScrollValue)
                ' load deviceconfig *.conf
                If (Err_Ret <> 0) Then
                    Err_No = 751
                    Call ErrHandler(Err_No, errmsg, False, "")
                End If
            End SyncLock
            ' The configuration time is taken from ModLA.myTime after the load, and both trigger
            ' flags start cleared again.
            ModLA.myConfTime = ModLA.myTime
            ModLA.myTrigg1IsActive = False
            ModLA.myTrigg2IsActive = False
            ' The visible screen length is the trace box width in pixels.
            basics.myScreenLen = pbView.Width
            Dim myControl As Control
            ' Controls in the channel column that reach past a limit tied to the scroll bar bottom
            ' are hidden. Example: HScrollBar1 Top 650 and Height 17, Panel0.Top 60 give a limit
            ' of 587; a box at Top 570 with Height 20 ends at 590 and is hidden.
            For Each myControl In TableLayoutPanel1.Controls
                If (TypeOf (myControl) Is TextBox) Then
                    Dim part As String
                    ' The channel number follows the 5-character prefix, so "tbCh_12" gives "12"
                    ' and j = 12; j changes only when that suffix is numeric.
                    part = myControl.Name.Substring(5)
                    If (IsNumeric(part) = True) Then
                        j = CInt(part)
                    End If
                    If (myControl.Name.Substring(0, 5) = "tbC1_") Then
                        myControl.Text = ""
                        If (myControl.Top + myControl.Height >= HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20) Then
                            myControl.Visible = False
                        End If
                    End If
                    If (myControl.Name.Substring(0, 5) = "tbC2_") Then
                        myControl.Text = ""
                        If (myControl.Top + myControl.Height >= HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20) Then
                            myControl.Visible = False
                        End If
                    End If
                    If (myControl.Name.Substring(0, 5) = "tbCh_") Then
                        If (myControl.Top + myControl.Height >= HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20) Then
                            myControl.Visible = False
                            ' Only hidden channel rows with number at or above noOfChannelsDefault
                            ' are marked disconnected; lower rows stay connected even when hidden.
                            If (j >= ModLA.noOfChannelsDefault) Then
                                lines(j).connected = False
                            End If
                        End If
                    End If
                End If
                If (TypeOf (myControl) Is PictureBox) Then
                    Dim part As String
                    ' Picture boxes have a 6-character prefix, so "pbTR1_7" gives j = 7.
                    part = myControl.Name.Substring(6)
                    If (IsNumeric(part) = True) Then
                        j = CInt(part)
                    End If
                    If (myControl.Name.Substring(0, 6) = "pbTR1_") Then
                        If (myControl.Top + myControl.Height >= HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20) Then
                            myControl.Visible = False
                        End If
                    End If
                    If (myControl.Name.Substring(0, 6) = "pbTR2_") Then
                        If (myControl.Top + myControl.Height >= HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20) Then
                            myControl.Visible = False
                        End If
                    End If
                End If
            Next

            ' The restored position is capped at the scroll maximum before Value is set. Example:
            ' a saved 5000 with Maximum 4000 becomes 4000.
            If (ModLA.oldScrollValue > HScrollBar1.Maximum) Then ModLA.oldScrollValue = HScrollBar1.Maximum
            HScrollBar1.Value = ModLA.oldScrollValue
            SyncLock (myLA)
                ' Data is redrawn from the restored scroll position under the lock on myLA.
                myLA.refreshData(HScrollBar1.Value)
            End SyncLock
        Else
            ' Without Default.la, the colour code "bl" gives a black view and any other value a
            ' white one, and the two menu checks mirror that choice.
            If (ModLA.myColour = "bl") Then
                pbView.BackColor = Color.Black
                BackgroundViewWhiteToolStripMenuItem.Checked = False
                BackgroundViewBlackToolStripMenuItem.Checked = True
            Else
                pbView.BackColor = Color.White
                BackgroundViewBlackToolStripMenuItem.Checked = False
                BackgroundViewWhiteToolStripMenuItem.Checked = True
            End If
            Try
                ' Channel row i gets its description only when noOfChannelsDefault >= i and
                ' lines(i).connected; for example, noOfChannelsDefault = 7 allows rows 0 to 7,
                ' eight rows in all.
                If (ModLA.noOfChannelsDefault >= 0) Then
                    If (lines(0).connected = True) Then
                        tbCh_0.Text = ModLA.lines(0).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 1) Then
                    If (lines(1).connected = True) Then
                        tbCh_1.Text = ModLA.lines(1).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 2) Then
                    If (lines(2).connected = True) Then
                        tbCh_2.Text = ModLA.lines(2).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 3) Then
                    If (lines(3).connected = True) Then
                        tbCh_3.Text = ModLA.lines(3).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 4) Then
                    If (lines(4).connected = True) Then
                        tbCh_4.Text = ModLA.lines(4).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 5) Then
                    If (lines(5).connected = True) Then
                        tbCh_5.Text = ModLA.lines(5).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 6) Then
                    If (lines(6).connected = True) Then
                        tbCh_6.Text = ModLA.lines(6).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 7) Then
                    If (lines(7).connected = True) Then
                        tbCh_7.Text = ModLA.lines(7).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 8) Then
                    If (lines(8).connected = True) Then
                        tbCh_8.Text = ModLA.lines(8).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 9) Then
                    If (lines(9).connected = True) Then
                        tbCh_9.Text = ModLA.lines(9).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 10) Then
                    If (lines(10).connected = True) Then
                        tbCh_10.Text = ModLA.lines(10).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 11) Then
                    If (lines(11).connected = True) Then
                        tbCh_11.Text = ModLA.lines(11).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 12) Then
                    If (lines(12).connected = True) Then
                        tbCh_12.Text = ModLA.lines(12).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 13) Then
                    If (lines(13).connected = True) Then
                        tbCh_13.Text = ModLA.lines(13).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 14) Then
                    If (lines(14).connected = True) Then
                        tbCh_14.Text = ModLA.lines(14).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 15) Then
                    If (lines(15).connected = True) Then
                        tbCh_15.Text = ModLA.lines(15).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 16) Then
                    If (lines(16).connected = True) Then
                        tbCh_16.Text = ModLA.lines(16).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 17) Then
                    If (lines(17).connected = True) Then
                        tbCh_17.Text = ModLA.lines(17).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 18) Then
                    If (lines(18).connected = True) Then
                        tbCh_18.Text = ModLA.lines(18).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 19) Then
                    If (lines(19).connected = True) Then
                        tbCh_19.Text = ModLA.lines(19).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 20) Then
                    If (lines(20).connected = True) Then
                        tbCh_20.Text = ModLA.lines(20).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 21) Then
                    If (lines(21).connected = True) Then
                        tbCh_21.Text = ModLA.lines(21).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 22) Then
                    If (lines(22).connected = True) Then
                        tbCh_22.Text = ModLA.lines(22).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 23) Then
                    If (lines(23).connected = True) Then
                        tbCh_23.Text = ModLA.lines(23).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 24) Then
                    If (lines(24).connected = True) Then
                        tbCh_24.Text = ModLA.lines(24).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 25) Then
                    If (lines(25).connected = True) Then
                        tbCh_25.Text = ModLA.lines(25).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 26) Then
                    If (lines(26).connected = True) Then
                        tbCh_26.Text = ModLA.lines(26).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 27) Then
                    If (lines(27).connected = True) Then
                        tbCh_27.Text = ModLA.lines(27).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 28) Then
                    If (lines(28).connected = True) Then
                        tbCh_28.Text = ModLA.lines(28).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 29) Then
                    If (lines(29).connected = True) Then
                        tbCh_29.Text = ModLA.lines(29).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 30) Then
                    If (lines(30).connected = True) Then
                        tbCh_30.Text = ModLA.lines(30).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 31) Then
                    If (lines(31).connected = True) Then
                        tbCh_31.Text = ModLA.lines(31).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 32) Then
                    If (lines(32).connected = True) Then
                        tbCh_32.Text = ModLA.lines(32).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 33) Then
                    If (lines(33).connected = True) Then
                        tbCh_33.Text = ModLA.lines(33).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 34) Then
                    If (lines(34).connected = True) Then
                        tbCh_34.Text = ModLA.lines(34).description
                    End If
                End If
                If (ModLA.noOfChannelsDefault >= 35) Then
                    If (lines(35).connected = True) Then
                        tbCh_35.Text = ModLA.lines(35).description
                    End If
                End If
            Catch ex As System.Exception
                ' One exception anywhere in the row assignments skips every row after it, because
                ' all the rows share this single Try.
                MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
            End Try
            Dim pic As System.Drawing.Bitmap = Nothing

            Try
                ' For each channel 0 to maxChannels, the trigger-1 letter picks an icon, and any
                ' letter not listed falls back to KEIN.
                For i = 0 To ModLA.maxChannels
                    ' TRIGGER 1
                    pic = My.Resources.KEIN
                    Select Case ModLA.trigger1(i)
                        Case "U"c
                            pic = My.Resources.UntenBlau
                        Case "O"c
                            pic = My.Resources.ObenBlau
                        Case "B"c
                            pic = My.Resources.BeideBlau
                        Case "S"c
                            pic = My.Resources.SteigBlau
                        Case "F"c
                            pic = My.Resources.FallBlau
                        Case "X"c
                            pic = My.Resources.EgalBlau
                    End Select
                    Dim myControl As Control
                    ' The whole column is searched for the picture box named "pbTR1_" plus the
                    ' channel number; if no box has that name, the channel gets no image.
                    For Each myControl In TableLayoutPanel1.Controls
                        If (myControl.Name = "pbTR1_" & i.ToString()) Then
                            Dim mypic As PictureBox = CType(myControl, PictureBox)
                            mypic.Image = pic
                        End If
                    Next
                Next
            Catch ex As System.Exception
                MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
            End Try

            pic = Nothing
            Try
                For i = 0 To ModLA.maxChannels
                    ' TRIGGER 2    
                    pic = My.Resources.KEIN
                    ' Same letter-to-icon mapping as trigger 1, using the second icon set and the
                    ' boxes named "pbTR2_" plus the channel number.
                    Select Case ModLA.trigger2(i)
                        Case "U"c
                            pic = My.Resources.UntenRot
                        Case "O"c
                            pic = My.Resources.ObenRot
                        Case "B"c
                            pic = My.Resources.BeideRot
                        Case "S"c
                            pic = My.Resources.SteigRot
                        Case "F"c
                            pic = My.Resources.FallRot
                        Case "X"c
                            pic = My.Resources.EgalRot
                    End Select
                    Dim myControl As Control
                    For Each myControl In TableLayoutPanel1.Controls
                        If (myControl.Name = "pbTR2_" & i.ToString()) Then
                            Dim mypic As PictureBox = CType(myControl, PictureBox)
                            mypic.Image = pic
                        End If
                    Next
                Next
            Catch ex As System.Exception
                MsgBox("Fehler: " & errmsg & ex.GetType.Name & " / " & ex.Message)
            End Try
        End If

        ' Refresh forces an immediate repaint of the trace box with the final layout and data, in
        ' both branches.
        pbView.Refresh()

    End Sub
#End Region
End Class
