' Restores a saved setup from a schema file and an XML data file in two phases. First the shared
' dataset dsConfig is emptied and reloaded, then each of its tables (dtConfig, dtTriggArr,
' dtLines, dtAssignment, dtselInterpreter, dtCVal1, dtCVal2) is walked row by row into the
' by-reference conf, hwi and scrollValue and into shared module arrays such as lines, trigger1,
' trigger2, assignment, selInterpreter, cval1 and cval2. Every row is read inside its own Try, so
' one bad row sets the result code without stopping later rows or tables. Only if nothing failed
' does the second phase push the loaded values into frmLA's scroll bars, list boxes, trigger
' pictures and compare boxes.
Option Strict Off
Option Explicit On

Partial Module ModLA

    ''' <summary>
    ''' Loads a saved setup from an XSD schema and an XML data file into conf, hwi, the module state
    ''' and frmLA. Returns 0 on success, 151 if reading the files or any table row failed, 156 if
    ''' setting the trigger images failed and 154 if filling the compare boxes failed. 156 and 154
    ''' can only happen when errNo was still 0, and 154 replaces 156 when both occur.
    ''' </summary>
    Friend Function OpenCurrentConfigDS(ByVal fnXsd As String, ByVal fnXml As String, ByRef conf As LAdll.LA_Configuration, ByRef hwi As LAdll.LA_HWInfo, ByRef scrollValue As Long) As Integer
        ' Both streams are opened before any Try, so a missing or locked file raises its exception
        ' here and it leaves the function to the caller rather than becoming code 151.
        Dim fsXsd As New IO.FileStream(fnXsd, IO.FileMode.Open, IO.FileAccess.Read)
        Dim fsXml As New IO.FileStream(fnXml, IO.FileMode.Open, IO.FileAccess.Read)
        Dim myName As String = "modLA:OpenConfigDS "
        Dim MystrEntry As String = ""
        Dim dr As DataRow
        ' errNo starts at 0 and is the only result; every catch block below overwrites it, so the
        ' caller learns only that some step failed, not which row.
        Dim errNo, i, j, devNo As Integer
        Dim ver As String
        Dim myLargeChange As Long
        Dim isBus As Boolean
        Dim gefBus As Boolean

        ' Channels without a row in dtCVal1 or dtCVal2 end up with empty compare values, and
        ' those without a row in dtAssignment or dtselInterpreter with the values of the start.
        For i = 0 To maxChannels
            cval1(i) = ""
            cval2(i) = ""
            resetSelection(i)
        Next

        ' ReadXml adds rows to tables that already hold data, so the tables are emptied first;
        ' otherwise rows from an earlier load would be read again and could override the new ones.
        dtConfig.Clear()
        dtTriggArr.Clear()
        dtLines.Clear()
        dtCVal1.Clear()
        dtCVal2.Clear()
        dtAssignment.Clear()
        dtselInterpreter.Clear()

        ' Daten einlesen
        Try
            ' The schema is read before the data so that ReadXml can type the columns; if either
            ' call throws, errNo is 151 but the table loops below still run on whatever the
            ' dataset holds.
            dsConfig.ReadXmlSchema(fsXsd)
            fsXsd.Close()
            dsConfig.ReadXml(fsXml)
            fsXml.Close()
        Catch ex As Exception
            errNo = 151
            MsgBox("Fehler: " & myName & ex.GetType().Name & " / " & ex.Message)
            fsXsd.Close()
            fsXml.Close()
        End Try

        ' Each table variable is pointed again at the dataset's table of the same name before its
        ' loop, so the loop reads exactly what ReadXml filled.
        dtConfig = dsConfig.Tables("dtConfig")
        ' When dtConfig holds several rows, ver ends with the value of the last one; a missing
        ' version gives an empty string.
        For Each dr In dtConfig.Rows
            If Not dr("version") Is DBNull.Value Then
                ver = dr("Version")
            Else
                ver = ""
            End If
        Next

        ' Each dtConfig row overwrites the same module state, so the last row wins. A failure
        ' part-way through a row keeps the fields already assigned from that row and leaves the
        ' later ones at their earlier values.
        For Each dr In dtConfig.Rows
            Try
                ' Device, time and vertical scroll controls are changed here, inside the row loop,
                ' before errNo is checked; an index the combo box does not hold throws and aborts
                ' the rest of this row.
                frmLA.tsbDevice.SelectedIndex = dr("deviceId")
                devNo = frmLA.tsbDevice.SelectedIndex
                myZoom = dr("zoomstate")
                ' Capping first means a stored value above maxZoomState is replaced by
                ' maxZoomState before the allowed-value test; if maxZoomState is not one of the
                ' listed values the rounding below still applies to it.
                If myZoom > maxZoomState Then myZoom = maxZoomState
                ' The allowed zoom values are the powers of two from 2^-9 (0.001953125) up to 2^7
                ' (128); any value in the list is kept unchanged and no message is raised.
                If Not (myZoom = 1.0 Or myZoom = 2 Or myZoom = 4 Or myZoom = 8 Or myZoom = 16 Or myZoom = 32 Or myZoom = 64 Or myZoom = 128 Or _
                            myZoom = 0.5 Or myZoom = 0.25 Or myZoom = 0.125 Or myZoom = 0.0625 Or myZoom = 0.03125 Or myZoom = 0.015625 Or _
                            myZoom = 0.0078125 Or myZoom = 0.00390625 Or myZoom = 0.001953125) Then
                    ' Each test below only matches the open interval between two neighbouring
                    ' allowed values, so at most one of them fires and the value is rounded down
                    ' to the next lower power of two. For example 5 matches only the 8-to-4 test
                    ' and becomes 4, 0.3 becomes 0.25, and 0, negative values or 0.001 fall
                    ' through to 0.001953125.
                    If myZoom > maxZoomState Then myZoom = maxZoomState
                    If myZoom < 128 And myZoom > 64 Then myZoom = 64
                    If myZoom < 64 And myZoom > 32 Then myZoom = 32
                    If myZoom < 32 And myZoom > 16 Then myZoom = 16
                    If myZoom < 16 And myZoom > 8 Then myZoom = 8
                    If myZoom < 8 And myZoom > 4 Then myZoom = 4
                    If myZoom < 4 And myZoom > 2 Then myZoom = 2
                    If myZoom < 2 And myZoom > 1 Then myZoom = 1
                    If myZoom < 1 And myZoom > 0.5 Then myZoom = 0.5
                    If myZoom < 0.5 And myZoom > 0.25 Then myZoom = 0.25
                    If myZoom < 0.25 And myZoom > 0.125 Then myZoom = 0.125
                    If myZoom < 0.125 And myZoom > 0.0625 Then myZoom = 0.0625
                    If myZoom < 0.0625 And myZoom > 0.03125 Then myZoom = 0.03125
                    If myZoom < 0.03125 And myZoom > 0.015625 Then myZoom = 0.015625
                    If myZoom < 0.015625 And myZoom > 0.0078125 Then myZoom = 0.0078125
                    If myZoom < 0.0078125 And myZoom > 0.00390625 Then myZoom = 0.00390625
                    If myZoom < 0.00390625 And myZoom > 0.001953125 Then myZoom = 0.001953125
                    If myZoom < 0.001953125 Then myZoom = 0.001953125
                    ' Reports 158 after the zoom was rounded; errNo is not changed, so loading goes
                    ' on.
                    ErrHandler(158, myName, False, "")
                End If
                myScalX = dr("scalx")
                If Not dr("screenLen") Is DBNull.Value Then
                    ' A stored screen length larger than maxScreenLen is capped to it; a missing
                    ' one becomes 0.
                    myScreenLen = dr("screenLen")
                    If myScreenLen > maxScreenLen Then
                        myScreenLen = maxScreenLen
                    End If
                Else
                    myScreenLen = 0
                End If
                ' scrollValue is not checked here; it is handed back to the caller and compared
                ' with the horizontal scroll bar's maximum only in the display phase.
                scrollValue = dr("scrollbarValue")
                If Not dr("largeChange") Is DBNull.Value Then
                    myLargeChange = dr("largeChange")
                Else : myLargeChange = 50
                End If
                conf.pretrigger = dr("pretrigger")
                conf.sample_intern_extern = dr("clocktype")
                ' The sample clock is an index into timArr, so it must be below anzParam;
                ' otherwise index 0 is used, the user is told to check the clock, and
                ' conf.sample_clock is taken from timArr(0).
                If dr("sampleClock") < anzParam Then
                    frmLA.tsbTime.SelectedIndex = dr("sampleClock")
                    myTime = dr("sampleClock")
                    conf.sample_clock = timArr(myTime).sc
                Else
                    frmLA.tsbTime.SelectedIndex = 0
                    MsgBox(My.Resources.LAStrings.strCheckSampleClock)
                    myTime = 0
                    conf.sample_clock = timArr(myTime).sc
                End If
                myTriggPos = dr("triggPos")
                If Not dr("trigg1Pos") Is DBNull.Value Then
                    myTrigg1Pos = dr("trigg1Pos")
                Else : myTrigg1Pos = 0
                End If
                If Not dr("trigg2Pos") Is DBNull.Value Then
                    myTrigg2Pos = dr("trigg2Pos")
                Else : myTrigg2Pos = 0
                End If
                If Not dr("trigg1active") Is DBNull.Value Then
                    myTrigg1IsActive = dr("trigg1active")
                Else : myTrigg1IsActive = False
                End If
                If Not dr("trigg2active") Is DBNull.Value Then
                    myTrigg2IsActive = dr("trigg2active")
                Else : myTrigg2IsActive = False
                End If
                If Not dr("ignoreTrigger") Is DBNull.Value Then
                    conf.trigger_ignore = dr("ignoreTrigger")
                Else : conf.trigger_ignore = 0
                End If
                ' Missing or negative helper and selection values become 0, so the later
                ' SelectedIndex assignments on clbHelper0, clbHelper1, clbTriggSel1 and
                ' clbTriggSel2 always receive an index of at least 0.
                If Not dr("helper1") Is DBNull.Value AndAlso dr("helper1") >= 0 Then
                    conf.trigger_Helper0 = dr("helper1")
                Else : conf.trigger_Helper0 = 0
                End If
                If Not dr("helper2") Is DBNull.Value AndAlso dr("helper2") >= 0 Then
                    conf.trigger_Helper1 = dr("helper2")
                Else : conf.trigger_Helper1 = 0
                End If
                If Not dr("selection1") Is DBNull.Value AndAlso dr("selection1") >= 0 Then
                    conf.trigger_Selection0 = dr("selection1")
                Else : conf.trigger_Selection0 = 0
                End If
                If Not dr("selection2") Is DBNull.Value AndAlso dr("selection2") >= 0 Then
                    conf.trigger_Selection1 = dr("selection2")
                Else : conf.trigger_Selection1 = 0
                End If
                If Not dr("counter") Is DBNull.Value Then
                    conf.trigger_Counter0 = dr("counter")
                Else : conf.trigger_Counter0 = 0
                End If
                If Not dr("ires1") Is DBNull.Value Then
                    ' Setting a scroll bar Value outside Minimum to Maximum throws, so the stored
                    ' value is range-checked first. The check uses the Maximum the bar had before
                    ' this load, because VScrollBar1.Maximum is only changed from hwi.channel_max
                    ' in the display phase.
                    If dr("ires1") <= maxChannelsDefault Then
                        If dr("ires1") >= frmLA.VScrollBar1.Minimum And dr("ires1") <= frmLA.VScrollBar1.Maximum Then
                            frmLA.VScrollBar1.Value = dr("ires1")
                        Else
                            frmLA.VScrollBar1.Value = frmLA.VScrollBar1.Minimum
                        End If
                    Else
                        frmLA.VScrollBar1.Value = frmLA.VScrollBar1.Minimum
                    End If
                Else
                    ' Unlike the other two branches, a missing ires1 sets 0 directly instead of
                    ' VScrollBar1.Minimum.
                    frmLA.VScrollBar1.Value = 0
                End If
                ' When dres1 is missing, the warning is shown and myConfSC is reset to 0, so the
                ' sample clock from timArr is used.
                If Not dr("dres1") Is DBNull.Value Then
                    ' A nonzero myConfSC later replaces conf.sample_clock and fills tsbFreq with
                    ' myConfSCStr; with 0 the clock chosen from timArr stays in conf.
                    myConfSC = dr("dres1")
                Else
                    myConfSC = 0
                    MsgBox("Achtung: Gemessene Frequenz nicht in der Datei vorhanden! Interpreter-Daten können ggf. nicht angezeigt werden.")
                End If
                ' When sres1 is missing myConfSCStr is not touched and keeps whatever text it held
                ' before this load.
                If Not dr("sres1") Is DBNull.Value Then
                    myConfSCStr = dr("sres1")
                End If
                ' The hardware fields have no DBNull check, so a missing value throws, skips the
                ' rest of the row including anzInterpreter, and sets errNo to 151.
                hwi.bytes_per_sample = dr("bytesPerSample")
                hwi.samples_max = dr("samplesMax")
                hwi.channel_max = dr("channelMax")
                hwi.version = dr("hwVersion")
                hwi.adress_mask = dr("addressMask")
                If Not dr("anzInterpreter") Is DBNull.Value Then
                    anzInterpreter = dr("anzInterpreter")
                Else
                    anzInterpreter = 0
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtConfig: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try
        Next

        ' Each row's id is used directly as the index into conf.triggArr; an id outside the array
        ' throws and is reported as 151 for that row only.
        dtTriggArr = dsConfig.Tables("dtTriggArr")
        For Each dr In dtTriggArr.Rows
            Try
                i = dr("id")
                If Not dr("value") Is DBNull.Value Then
                    conf.triggArr(i) = dr("value")
                Else
                    conf.triggArr(i) = 0
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtTriggArr: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try
        Next

        ' isBus is reset before the loop and becomes True as soon as any line is marked multi; it
        ' is read after the interpreter table.
        dtLines = dsConfig.Tables("dtLines")
        isBus = False
        For Each dr In dtLines.Rows
            Try
                i = dr("id")
                ' Rows whose id is above noOfChannelsDefault are skipped silently; the same id
                ' limit is applied in the assignment, interpreter and compare-value tables.
                If i <= noOfChannelsDefault Then
                    If Not dr("description") Is DBNull.Value Then
                        lines(i).description = dr("description")
                    Else
                        lines(i).description = ""
                    End If
                    If Not dr("multi") Is DBNull.Value Then
                        lines(i).multi = dr("multi")
                    Else
                        lines(i).multi = False
                    End If
                    If lines(i).multi Then
                        isBus = True
                    End If
                    If Not dr("signal") Is DBNull.Value Then
                        If lines(i).multi Then
                            lines(i).signal = i
                        Else
                            lines(i).signal = dr("signal")
                        End If
                    Else
                        lines(i).signal = 0
                    End If
                    If Not dr("trigger1") Is DBNull.Value Then
                        ' A missing trigger character defaults to "B", which the display phase
                        ' shows as the BeideBlau or BeideRot image.
                        trigger1(i) = dr("trigger1")
                    Else
                        trigger1(i) = "B"c
                    End If
                    If Not dr("trigger2") Is DBNull.Value Then
                        trigger2(i) = dr("trigger2")
                    Else
                        trigger2(i) = "B"c
                    End If
                    If Not dr("connected") Is DBNull.Value Then
                        lines(i).connected = dr("connected")
                    Else
                        lines(i).connected = False
                    End If
                    If Not dr("special") Is DBNull.Value Then
                        lines(i).special = dr("special")
                    Else
                        lines(i).special = False
                    End If
                    If Not dr("type") Is DBNull.Value Then
                        lines(i).type = dr("type")
                    Else
                        lines(i).type = 0
                    End If
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtLines: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try
        Next

        ' Each row fills one row of the two-dimensional assignment array from columns named S0, S1
        ' and so on; channels that have no row keep the start assignment set by resetSelection.
        dtAssignment = dsConfig.Tables("dtAssignment")
        MystrEntry = ""
        For Each dr In dtAssignment.Rows
            Try
                i = dr("id")
                If i <= noOfChannelsDefault Then
                    ' Expects columns S0 to S{maxChannelsDefault}. A missing column raises an
                    ' exception, so the rest of that row is not assigned and errNo becomes 151.
                    For j = 0 To maxChannelsDefault
                        MystrEntry = "S" & j.ToString
                        If Not dr(MystrEntry) Is DBNull.Value Then
                            assignment(i, j) = dr(MystrEntry)
                        Else
                            assignment(i, j) = False
                        End If
                    Next
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtAssignment: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try
        Next

        ' gefBus is cleared before the loop so that only interpreter names from this file count
        ' for the bus warning.
        dtselInterpreter = dsConfig.Tables("dtselInterpreter")
        gefBus = False
        For Each dr In dtselInterpreter.Rows
            Try
                i = dr("id")
                If i <= noOfChannelsDefault Then
                    If Not dr("selName") Is DBNull.Value Then
                        selInterpreter(i).selName = dr("selName")
                    Else
                        selInterpreter(i).selName = ""
                    End If
                    ' Marks that at least one interpreter for a bus was selected; used together
                    ' with isBus below.
                    If selInterpreter(i).selName.Contains("BUS") Then
                        gefBus = True
                    End If
                    If Not dr("selNo") Is DBNull.Value Then
                        selInterpreter(i).selNo = dr("selNo")
                    Else
                        selInterpreter(i).selNo = 0
                    End If
                    If Not dr("selIndex") Is DBNull.Value Then
                        selInterpreter(i).selIndex = dr("selIndex")
                    Else
                        selInterpreter(i).selIndex = 0
                    End If
                    ' Ten slots, 0 to 9, are read per interpreter, the same count resetSelection
                    ' clears; each field comes from a column whose name ends in the slot number,
                    ' such as selChannel3 or selTextNo3.
                    For j = 0 To 9
                        MystrEntry = "selChannel" & j.ToString
                        If Not dr(MystrEntry) Is DBNull.Value Then
                            selInterpreter(i).selChannel(j) = dr(MystrEntry)
                        Else
                            selInterpreter(i).selChannel(j) = ""
                        End If
                        MystrEntry = "selChannelNo" & j.ToString
                        If Not dr(MystrEntry) Is DBNull.Value Then
                            selInterpreter(i).selChannelNo(j) = dr(MystrEntry)
                        Else
                            selInterpreter(i).selChannelNo(j) = 0
                        End If
                        MystrEntry = "selText" & j.ToString
                        If Not dr(MystrEntry) Is DBNull.Value Then
                            selInterpreter(i).selText(j) = dr(MystrEntry)
                        Else
                            selInterpreter(i).selText(j) = ""
                        End If
                        MystrEntry = "selTextNo" & j.ToString
                        If Not dr(MystrEntry) Is DBNull.Value Then
                            selInterpreter(i).selTextNo(j) = dr(MystrEntry)
                        Else
                            selInterpreter(i).selTextNo(j) = 0
                        End If
                        MystrEntry = "selFreitext" & j.ToString
                        If Not dr(MystrEntry) Is DBNull.Value Then
                            selInterpreter(i).selFreitext(j) = dr(MystrEntry)
                        Else
                            selInterpreter(i).selFreitext(j) = 0
                        End If
                    Next
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtselInterpreter: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try
        Next
        ' The check uses Contains, which is case-sensitive, so only names holding the upper-case
        ' text BUS count as a bus interpreter. Example: one multi line and no interpreter name
        ' with BUS shows the warning, but loading goes on and errNo is unchanged.
        If isBus And Not gefBus Then
            MsgBox("Warnung: Bus-Daten in der Datei sind nicht aktuell. Bitte den Bus-Interpreter in der Kanalzuweisung auswählen.")
        End If
        ' Both compare tables are pointed at before either loop; each id fills the matching slot
        ' of cval1 or cval2, and a null value gives an empty string.
        dtCVal1 = dsConfig.Tables("dtCVal1")
        dtCVal2 = dsConfig.Tables("dtCVal2")
        For Each dr In dtCVal1.Rows
            Try
                i = dr("id")
                If i <= noOfChannelsDefault Then
                    If Not dr("value") Is DBNull.Value Then
                        cval1(i) = dr("value")
                    Else
                        cval1(i) = ""
                    End If
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtCVal1: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try
        Next
        For Each dr In dtCVal2.Rows
            Try
                i = dr("id")
                If i <= noOfChannelsDefault Then
                    If Not dr("value") Is DBNull.Value Then
                        cval2(i) = dr("value")
                    Else
                        cval2(i) = ""
                    End If
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtCVal2: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try
        Next

        ' The form is only updated when every file read and table row succeeded. tsbDevice,
        ' tsbTime and VScrollBar1.Value have already been changed inside the dtConfig loop, so
        ' they keep the loaded values even when errNo is nonzero.
        If errNo = 0 Then
            ' From here on only controls and conf are written; the zoom text shows the rounded
            ' value, for example 4 when the file held 5.
            frmLA.txtZoom.Text = myZoom.ToString
            ' The horizontal bar's range is set from the hardware sample count read in dtConfig.
            frmLA.HScrollBar1.Maximum = hwi.samples_max
            frmLA.HScrollBar1.LargeChange = myLargeChange
            ' When the saved position lies beyond samples_max the user is warned and the maximum
            ' is raised to that position, so the value the caller receives through scrollValue
            ' still fits the bar.
            If scrollValue > frmLA.HScrollBar1.Maximum Then
                MsgBox(My.Resources.LAStrings.strWarn1)
                frmLA.HScrollBar1.Maximum = scrollValue
            End If
            If myConfSC <> 0 Then
                frmLA.tsbFreq.Text = myConfSCStr
                conf.sample_clock = myConfSC
            Else
                frmLA.tsbFreq.Text = ""
            End If

            ' The vertical bar runs from its minimum up to channel_max minus 1; with channel_max
            ' 36 its maximum becomes 35.
            frmLA.VScrollBar1.Maximum = hwi.channel_max - 1
            frmLA.clbHelper0.SelectedIndex = conf.trigger_Helper0
            frmLA.clbHelper1.SelectedIndex = conf.trigger_Helper1
            frmLA.clbTriggSel1.SelectedIndex = conf.trigger_Selection0
            frmLA.clbTriggSel2.SelectedIndex = conf.trigger_Selection1
            frmLA.txtCounter.Text = conf.trigger_Counter0
            ' For each channel every control in TableLayoutPanel1 is searched by name; controls
            ' are shown for connected lines and hidden for the others.
            For i = 0 To maxChannels
                For Each x As Control In frmLA.TableLayoutPanel1.Controls
                    ' Description boxes are named by their row on screen, not by the channel, so
                    ' the scroll offset is subtracted. With VScrollBar1.Value 4, channel 6 fills
                    ' tbCh_2, and channels below 4 build names with a minus sign that match no
                    ' control.
                    If x.Name = "tbCh_" & (i - frmLA.VScrollBar1.Value).ToString Then
                        x.Text = lines(i).description
                        If lines(i).connected Then
                            x.Visible = True
                        Else
                            x.Visible = False
                        End If
                    End If
                    ' Compare boxes and trigger pictures, unlike the description boxes, use the
                    ' channel number itself in their names.
                    If x.Name = "tbC1_" & i.ToString Then
                        If lines(i).connected Then
                            x.Visible = True
                        Else
                            x.Visible = False
                        End If
                    End If
                    If x.Name = "tbC2_" & i.ToString Then
                        If lines(i).connected Then
                            x.Visible = True
                        Else
                            x.Visible = False
                        End If
                    End If
                    If x.Name = "pbTR1_" & i.ToString Then
                        If lines(i).connected Then
                            x.Visible = True
                        Else
                            x.Visible = False
                        End If
                    End If
                    If x.Name = "pbTR2_" & i.ToString Then
                        If lines(i).connected Then
                            x.Visible = True
                        Else
                            x.Visible = False
                        End If
                    End If
                Next
            Next

            ' When FTDIok is False the time combo box keeps the index set in the dtConfig loop,
            ' while myTime is forced to 1.
            If FTDIok Then
                frmLA.tsbTime.SelectedIndex = myTime
            Else
                myTime = 1
            End If
            ' conf.pretrigger, read unchecked from the file, is used directly as the list index;
            ' an index the box does not hold throws and is not caught by any handler in this
            ' function.
            frmLA.tsbPreTrigger.SelectedIndex = conf.pretrigger
            Try
                Dim myGrafik As Bitmap = Nothing
                For i = 0 To maxChannels
                    ' Each picture starts as KEIN, so any trigger character other than U, O, B, S,
                    ' F or X shows that image; trigger 1 uses the blue set and trigger 2 the red
                    ' set.
                    myGrafik = My.Resources.KEIN
                    Select Case trigger1(i)
                        Case "U"c : myGrafik = My.Resources.UntenBlau
                        Case "O"c : myGrafik = My.Resources.ObenBlau
                        Case "B"c : myGrafik = My.Resources.BeideBlau
                        Case "S"c : myGrafik = My.Resources.SteigBlau
                        Case "F"c : myGrafik = My.Resources.FallBlau
                        Case "X"c : myGrafik = My.Resources.EgalBlau
                    End Select
                    For Each x As Control In frmLA.TableLayoutPanel1.Controls
                        If x.Name = "pbTR1_" & i.ToString() Then
                            ' CType throws if a control with this name is not a PictureBox; that
                            ' ends the whole image loop and gives code 156.
                            Dim myPb As PictureBox = CType(x, PictureBox)
                            myPb.Image = myGrafik
                        End If
                    Next
                    myGrafik = My.Resources.KEIN
                    Select Case trigger2(i)
                        Case "U"c : myGrafik = My.Resources.UntenRot
                        Case "O"c : myGrafik = My.Resources.ObenRot
                        Case "B"c : myGrafik = My.Resources.BeideRot
                        Case "S"c : myGrafik = My.Resources.SteigRot
                        Case "F"c : myGrafik = My.Resources.FallRot
                        Case "X"c : myGrafik = My.Resources.EgalRot
                    End Select
                    For Each x As Control In frmLA.TableLayoutPanel1.Controls
                        If x.Name = "pbTR2_" & i.ToString() Then
                            Dim myPb As PictureBox = CType(x, PictureBox)
                            myPb.Image = myGrafik
                        End If
                    Next
                Next
            Catch ex As Exception
                errNo = 156
                MsgBox("Fehler: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try

            Try
                ' The boxes are addressed as named form fields, so only channels 0 to 35 have a
                ' case; any channel above 35 in the loop is passed over without a compare value
                ' being shown.
                For i = 0 To maxChannels
                    Select Case i
                        Case 0
                            frmLA.tbC1_0.Text = cval1(i)
                            frmLA.tbC2_0.Text = cval2(i)
                        Case 1
                            frmLA.tbC1_1.Text = cval1(i)
                            frmLA.tbC2_1.Text = cval2(i)
                        Case 2
                            frmLA.tbC1_2.Text = cval1(i)
                            frmLA.tbC2_2.Text = cval2(i)
                        Case 3
                            frmLA.tbC1_3.Text = cval1(i)
                            frmLA.tbC2_3.Text = cval2(i)
                        Case 4
                            frmLA.tbC1_4.Text = cval1(i)
                            frmLA.tbC2_4.Text = cval2(i)
                        Case 5
                            frmLA.tbC1_5.Text = cval1(i)
                            frmLA.tbC2_5.Text = cval2(i)
                        Case 6
                            frmLA.tbC1_6.Text = cval1(i)
                            frmLA.tbC2_6.Text = cval2(i)
                        Case 7
                            frmLA.tbC1_7.Text = cval1(i)
                            frmLA.tbC2_7.Text = cval2(i)
                        Case 8
                            frmLA.tbC1_8.Text = cval1(i)
                            frmLA.tbC2_8.Text = cval2(i)
                        Case 9
                            frmLA.tbC1_9.Text = cval1(i)
                            frmLA.tbC2_9.Text = cval2(i)
                        Case 10
                            frmLA.tbC1_10.Text = cval1(i)
                            frmLA.tbC2_10.Text = cval2(i)
                        Case 11
                            frmLA.tbC1_11.Text = cval1(i)
                            frmLA.tbC2_11.Text = cval2(i)
                        Case 12
                            frmLA.tbC1_12.Text = cval1(i)
                            frmLA.tbC2_12.Text = cval2(i)
                        Case 13
                            frmLA.tbC1_13.Text = cval1(i)
                            frmLA.tbC2_13.Text = cval2(i)
                        Case 14
                            frmLA.tbC1_14.Text = cval1(i)
                            frmLA.tbC2_14.Text = cval2(i)
                        Case 15
                            frmLA.tbC1_15.Text = cval1(i)
                            frmLA.tbC2_15.Text = cval2(i)
                        Case 16
                            frmLA.tbC1_16.Text = cval1(i)
                            frmLA.tbC2_16.Text = cval2(i)
                        Case 17
                            frmLA.tbC1_17.Text = cval1(i)
                            frmLA.tbC2_17.Text = cval2(i)
                        Case 18
                            frmLA.tbC1_18.Text = cval1(i)
                            frmLA.tbC2_18.Text = cval2(i)
                        Case 19
                            frmLA.tbC1_19.Text = cval1(i)
                            frmLA.tbC2_19.Text = cval2(i)
                        Case 20
                            frmLA.tbC1_20.Text = cval1(i)
                            frmLA.tbC2_20.Text = cval2(i)
                        Case 21
                            frmLA.tbC1_21.Text = cval1(i)
                            frmLA.tbC2_21.Text = cval2(i)
                        Case 22
                            frmLA.tbC1_22.Text = cval1(i)
                            frmLA.tbC2_22.Text = cval2(i)
                        Case 23
                            frmLA.tbC1_23.Text = cval1(i)
                            frmLA.tbC2_23.Text = cval2(i)
                        Case 24
                            frmLA.tbC1_24.Text = cval1(i)
                            frmLA.tbC2_24.Text = cval2(i)
                        Case 25
                            frmLA.tbC1_25.Text = cval1(i)
                            frmLA.tbC2_25.Text = cval2(i)
                        Case 26
                            frmLA.tbC1_26.Text = cval1(i)
                            frmLA.tbC2_26.Text = cval2(i)
                        Case 27
                            frmLA.tbC1_27.Text = cval1(i)
                            frmLA.tbC2_27.Text = cval2(i)
                        Case 28
                            frmLA.tbC1_28.Text = cval1(i)
                            frmLA.tbC2_28.Text = cval2(i)
                        Case 29
                            frmLA.tbC1_29.Text = cval1(i)
                            frmLA.tbC2_29.Text = cval2(i)
                        Case 30
                            frmLA.tbC1_30.Text = cval1(i)
                            frmLA.tbC2_30.Text = cval2(i)
                        Case 31
                            frmLA.tbC1_31.Text = cval1(i)
                            frmLA.tbC2_31.Text = cval2(i)
                        Case 32
                            frmLA.tbC1_32.Text = cval1(i)
                            frmLA.tbC2_32.Text = cval2(i)
                        Case 33
                            frmLA.tbC1_33.Text = cval1(i)
                            frmLA.tbC2_33.Text = cval2(i)
                        Case 34
                            frmLA.tbC1_34.Text = cval1(i)
                            frmLA.tbC2_34.Text = cval2(i)
                        Case 35
                            frmLA.tbC1_35.Text = cval1(i)
                            frmLA.tbC2_35.Text = cval2(i)
                    End Select
                Next
            Catch ex As Exception
                errNo = 154
                MsgBox("Fehler: " & myName & ex.GetType().Name & " / " & ex.Message)
            End Try
        End If

        ' errNo is 0 only when the files were read, every table row was taken over, and both
        ' display steps succeeded.
        OpenCurrentConfigDS = errNo
    End Function

    ''' <summary>Gives channel i the assignment and interpreter selection of the start.</summary>
    Private Sub resetSelection(ByVal i As Integer)
        ' Rebuilds channel i's row of assignment as the identity: for i = 3 only assignment(3,3)
        ' is True and every other entry in that row is False.
        For j As Integer = 0 To maxChannels
            assignment(i, j) = (i = j)
        Next
        selInterpreter(i).selName = ""
        selInterpreter(i).selNo = 0
        ' selIndex starts at -1 here, whereas the loader gives 0 when a saved row lacks the
        ' selIndex value.
        selInterpreter(i).selIndex = -1
        For j As Integer = 0 To 9
            ' Every channel slot starts at the first entry of channelList, while the loader writes
            ' an empty string when a saved slot is null.
            selInterpreter(i).selChannel(j) = channelList(0)
            selInterpreter(i).selChannelNo(j) = 0
            selInterpreter(i).selText(j) = ""
            selInterpreter(i).selTextNo(j) = 0
            selInterpreter(i).selFreitext(j) = ""
        Next
    End Sub

End Module
