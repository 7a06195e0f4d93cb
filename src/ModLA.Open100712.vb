' Reads a saved analyzer setup from an XSD schema file and an XML data file into the DataSet
' dsConfig, then copies its tables into module state, into the caller's conf and hwi structures
' and into the controls of frmLA. The steps run in a fixed order. First the per-channel arrays are
' reset and the DataTables cleared. Then the schema is read before the data, and the tables
' dtConfig, dtTriggArr, dtLines, dtAssignment, dtselInterpreter, dtCVal1 and dtCVal2 are read in
' turn, each row inside its own Try, so a bad row only shows a message and sets errNo to 151 while
' loading goes on. Only when errNo is still 0 are the loaded values shown on the form. The return
' value is errNo: 0 on success, 151 for load errors, 156 or 154 for display errors.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO

Partial Module ModLA

    ' Konfiguration vom 12.07.08
    Friend Function Open100712(ByVal fnXsd As String, ByVal fnXml As String, ByRef conf As LAdll.LA_Configuration, ByRef hwi As LAdll.LA_HWInfo, ByRef scrollValue As Long) As Integer

        ' Holds the trigger icon chosen for one channel before it is put into the matching
        ' PictureBox.
        Dim selbm As Bitmap

        ' Declared but not read or written anywhere in this function.
        Dim myStr As String
        ' Holds the column name built from a prefix and an index, such as "S3" or "selText7", for
        ' the dtAssignment and dtselInterpreter rows.
        Dim tmpStr As String

        ' i is the channel index, taken either from a row's "id" column or from the display loops;
        ' j indexes the columns within a row.
        Dim i, j As Integer
        ' Set when any interpreter name contains "BUS"; it is compared with isBus after both
        ' tables are read.
        Dim gefBus As Boolean
        ' Set when any loaded line has multi set, which means the file holds bus channels.
        Dim isBus As Boolean
        ' Page step for the horizontal scrollbar; it is kept locally and only applied if the whole
        ' load succeeds.
        Dim largeChange As Long        ' für Scrollbar
        ' Stays 0 unless some Catch block sets it, so it decides both whether the form is updated
        ' and what the function returns.
        Dim errNo As Integer
        ' Holds the device index after it is read back from the device combo box.
        Dim devNo As Integer

        ' Reused as the loop variable for every table below.
        Dim dr As DataRow

        ' Prefix put in front of every error message so the source of the message can be seen.
        Dim myErrStr As String



        ' Stream for the XML data file.
        Dim streamX As FileStream
        ' Stream for the XSD schema file.
        Dim stream As FileStream

        ' Both files are opened outside any Try, so a missing or locked file raises its exception
        ' to the caller before any state has been reset.
        stream = New FileStream(fnXsd, FileMode.Open, FileAccess.Read)
        streamX = New FileStream(fnXml, FileMode.Open, FileAccess.Read)

        ' Passed to ErrHandler and joined into every MsgBox text below.
        myErrStr = "modLA:Open100712 "

        tmpStr = ""

        ' zuerst alles initialisieren
        For i = 0 To maxChannels    ' eigentlich maxChannelsDefault, zu wenig
            ' cval1, cval2, assignment and selInterpreter are reset; entries in lines, trigger1 and
            ' trigger2 for ids absent from the file keep their previous values.
            cval1(i) = ""
            ' Both label arrays are emptied for every index from 0 to maxChannels, so channels
            ' that the file does not mention show no label text afterwards.
            cval2(i) = ""
            ' resetSelection is called with each channel index in the same loop.
            resetSelection(i)
        Next


        ' Liste der Konfiguration
        dtConfig.Clear()

        ' Liste des Trigger-Status
        dtTriggArr.Clear()

        ' Liste der Kanäle (Line)
        dtLines.Clear()

        ' Liste der Kanal-Namen
        dtCVal1.Clear()
        ' After an earlier call these variables point at dsConfig's own tables, which are assigned
        ' further below. Clearing them here empties those tables before ReadXml adds this file's
        ' rows, so rows from an earlier file do not add up.
        dtCVal2.Clear()
        dtAssignment.Clear()
        dtselInterpreter.Clear()


        ' The schema has to be read before the data so that ReadXml fills tables with the declared
        ' columns and types.
        Try
            ' lesen der Strukturinformationen aus der Datei
            dsConfig.ReadXmlSchema(stream)
            ' The schema stream is closed right after use; in the Catch both streams are closed
            ' again.
            stream.Close()

            ' fülle das Dataset mit den Daten
            dsConfig.ReadXml(streamX)
            ' A parse error in either file moves control to the Catch, which sets errNo to 151.
            ' The table loops below still run on whatever dsConfig holds at that point.
            streamX.Close()
        Catch ex As Exception
            ' Code 151 marks any failure while reading the file or one of its tables.
            errNo = 151
            MsgBox("Fehler: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            stream.Close()
            streamX.Close()
        End Try

        ' Takes the table object from the DataSet again, because ReadXmlSchema and ReadXml fill
        ' dsConfig's tables and not the objects that were cleared above.
        dtConfig = dsConfig.Tables("dtConfig")


        'Versionsnummer

        Dim ver As String
        ' When several rows are present, ver ends up with the value of the last row.
        For Each dr In dtConfig.Rows
            If dr("version") IsNot DBNull.Value Then
                ver = dr("Version")
            Else : ver = ""
            End If
        Next

        'dtConfig Einstellungen
        For Each dr In dtConfig.Rows
            ' Every dtConfig row is applied in turn, so with more than one row the last row wins.
            ' If any statement throws, the rest of that row is skipped: the fields after the
            ' failing column keep their earlier values and errNo becomes 151.
            Try
                ' Device
                frmLA.tsbDevice.SelectedIndex = dr("deviceId")
                ' The device number is read back from the combo box, so it is the index the box
                ' actually accepted.
                devNo = frmLA.tsbDevice.SelectedIndex


                ' Zoom
                myZoom = dr("zoomstate")
                ' A stored zoom above the allowed maximum is first lowered to maxZoomState.
                If myZoom > maxZoomState Then
                    myZoom = maxZoomState
                End If
                ' Only powers of two from 1/512 to 128 are accepted as they are; any other value
                ' is snapped by the chain below.
                If Not (myZoom = 1 Or myZoom = 2 Or myZoom = 4 Or myZoom = 8 Or myZoom = 16 Or myZoom = 32 Or myZoom = 64 Or myZoom = 128 Or _
            myZoom = 0.5 Or myZoom = 0.25 Or myZoom = 0.125 Or myZoom = 0.0625 Or myZoom = 0.03125 Or myZoom = 0.015625 Or myZoom = 0.0078125 Or _
             myZoom = 0.00390625 Or myZoom = 0.001953125) Then
                    ' Each test catches one open interval between two neighbouring powers of two
                    ' and moves the value down to the lower bound. For example 20 lies between 16
                    ' and 32 and becomes 16, and 0.3 lies between 0.25 and 0.5 and becomes 0.25.
                    If myZoom > maxZoomState Then myZoom = maxZoomState
                    If myZoom < 128 And myZoom > 64 Then myZoom = 64
                    If myZoom < 64 And myZoom > 32 Then myZoom = 32
                    If myZoom < 32 And myZoom > 16 Then myZoom = 16
                    If myZoom < 16 And myZoom > 8 Then myZoom = 8
                    If myZoom < 8 And myZoom > 4 Then myZoom = 4
                    If myZoom < 4 And myZoom > 2 Then myZoom = 2
                    ' Values between 1 and 2 become 1; from here on the same pattern covers the
                    ' fractional steps.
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
                    ' Anything below the smallest step, including 0 and negative values, becomes
                    ' 0.001953125, which is 1/512.
                    If myZoom < 0.001953125 Then myZoom = 0.001953125
                    ' Reports code 158 after snapping. errNo is not passed to ErrHandler, so a
                    ' corrected zoom does not make the load fail.
                    ErrHandler(158, myErrStr, False, "")
                End If

                ' Half Scale
                myScalX = dr("scalx")

                ' Screen len Scrollbar
                If dr("screenLen") IsNot DBNull.Value Then
                    ' The stored screen length is limited to maxScreenLen.
                    myScreenLen = dr("screenLen")
                    If myScreenLen > maxScreenLen Then myScreenLen = maxScreenLen
                Else
                    ' When the column is empty, 0 is used.
                    myScreenLen = 0
                End If


                ' Scroll Bar Value
                scrollValue = dr("scrollbarValue")

                ' When the column is empty, a page step of 50 is used instead.
                If dr("largeChange") IsNot DBNull.Value Then
                    largeChange = dr("largeChange")
                Else
                    largeChange = 50
                End If


                ' pretrigger and clocktype have no DBNull check, so an empty value throws and
                ' skips the rest of this row.
                conf.pretrigger = dr("pretrigger")

                conf.sample_intern_extern = dr("clocktype")

                ' The stored sample-clock index is used only when it is smaller than anzParam; it
                ' picks both the combo entry and the timArr entry whose sc value goes into conf.
                If dr("sampleClock") < anzParam Then

                    ' Selecting the combo entry comes first; if this throws, myTime and
                    ' conf.sample_clock are not set for this row.
                    frmLA.tsbTime.SelectedIndex = dr("sampleClock")
                    myTime = dr("sampleClock")
                    conf.sample_clock = timArr(myTime).sc
                Else
                    ' When the index is out of range, entry 0 is used, and the message asks the
                    ' user to check the sample clock.
                    frmLA.tsbTime.SelectedIndex = 0
                    MsgBox(My.Resources.LAStrings.strCheckSampleClock)
                    myTime = 0
                    conf.sample_clock = timArr(myTime).sc
                End If

                ' Trigger Value
                myTriggPos = dr("triggPos")
                ' Each optional trigger column below falls back to 0 or False when it is empty, so
                ' older files without these columns still load.
                If dr("trigg1Pos") IsNot DBNull.Value Then
                    myTrigg1Pos = dr("trigg1Pos")
                Else
                    myTrigg1Pos = 0
                End If
                If dr("trigg2Pos") IsNot DBNull.Value Then
                    myTrigg2Pos = dr("trigg2Pos")
                Else
                    myTrigg2Pos = 0
                End If
                If dr("trigg1active") IsNot DBNull.Value Then
                    myTrigg1IsActive = dr("trigg1active")
                Else
                    myTrigg1IsActive = False
                End If
                If dr("trigg2active") IsNot DBNull.Value Then
                    myTrigg2IsActive = dr("trigg2active")
                Else
                    myTrigg2IsActive = False
                End If
                If dr("ignoreTrigger") IsNot DBNull.Value Then
                    conf.trigger_ignore = dr("ignoreTrigger")
                Else
                    conf.trigger_ignore = 0
                End If
                ' helper1 and helper2 map to trigger_Helper0 and trigger_Helper1; selection1 and
                ' selection2 map the same way, shifted down by one.
                If dr("helper1") IsNot DBNull.Value Then
                    conf.trigger_Helper0 = dr("helper1")
                Else
                    conf.trigger_Helper0 = 0
                End If
                If dr("helper2") IsNot DBNull.Value Then
                    conf.trigger_Helper1 = dr("helper2")
                Else
                    conf.trigger_Helper1 = 0
                End If
                If dr("selection1") IsNot DBNull.Value Then
                    conf.trigger_Selection0 = dr("selection1")
                Else
                    conf.trigger_Selection0 = 0
                End If
                If dr("selection2") IsNot DBNull.Value Then
                    conf.trigger_Selection1 = dr("selection2")
                Else
                    conf.trigger_Selection1 = 0
                End If
                If dr("counter") IsNot DBNull.Value Then
                    conf.trigger_Counter0 = dr("counter")
                Else
                    conf.trigger_Counter0 = 0
                End If

                ' Vertikalen Scroll Bar setzen
                If dr("ires1") IsNot DBNull.Value Then
                    ' The stored vertical position is used only if it is at most
                    ' maxChannelsDefault and inside the scrollbar's current Minimum and Maximum.
                    ' Otherwise the Minimum is used. The range is the one the bar has before this
                    ' load, because its Maximum is set from hwi.channel_max only later.
                    If dr("ires1") <= maxChannelsDefault Then
                        ' maxChannelsDefault, da zu klein
                        If (dr("ires1") >= frmLA.VScrollBar1.Minimum) And (dr("ires1") <= frmLA.VScrollBar1.Maximum) Then
                            frmLA.VScrollBar1.Value = dr("ires1")
                        Else
                            frmLA.VScrollBar1.Value = frmLA.VScrollBar1.Minimum
                        End If
                    Else
                        frmLA.VScrollBar1.Value = frmLA.VScrollBar1.Minimum
                    End If
                Else
                    ' When the column is empty, the position is set to 0 directly, not to Minimum.
                    frmLA.VScrollBar1.Value = 0
                End If


                ' myConfSC
                If dr("dres1") IsNot DBNull.Value Then
                    ' An empty dres1 resets myConfSC, so the sample clock from timArr is used.
                    myConfSC = dr("dres1")
                Else
                    ' 0 means no stored clock value. Later, in the display part, a nonzero
                    ' myConfSC replaces conf.sample_clock and fills the frequency box with
                    ' myConfSCStr.
                    myConfSC = 0
                End If

                ' myConfSCStr
                If dr("sres1") IsNot DBNull.Value Then
                    ' When sres1 is empty, myConfSCStr keeps whatever value it had before this
                    ' call.
                    myConfSCStr = dr("sres1")
                End If

                ' hardware info

                hwi.bytes_per_sample = CUInt((dr("bytesPerSample")))
                ' The hardware fields have no DBNull check; an empty or non-numeric value fails
                ' the CUInt conversion, which moves to the Catch and skips anzInterpreter.
                hwi.samples_max = CUInt((dr("samplesMax")))
                hwi.channel_max = CUInt((dr("channelMax")))
                hwi.version = CUInt((dr("hwVersion")))
                hwi.adress_mask = CUInt((dr("addressMask")))

                ' Anzahl Interpreter HWI
                If dr("anzInterpreter") IsNot DBNull.Value Then
                    ' When the column is empty, the interpreter count is 0.
                    anzInterpreter = CInt((dr("anzInterpreter")))
                Else
                    anzInterpreter = 0
                End If

            Catch ex As Exception
                ' The error is reported per row, so a file with several bad rows shows several
                ' messages.
                errNo = 151
                MsgBox("Fehler dtConfig: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try

        Next dr

        ' Trigger Status auslesen und setzen
        dtTriggArr = dsConfig.Tables("dtTriggArr")
        ' Each row's id is used as a direct index into conf.triggArr; an id outside the array
        ' throws and only that row is reported.
        For Each dr In dtTriggArr.Rows
            Try
                i = dr("id")
                If dr("value") IsNot DBNull.Value Then
                    ' When the value is empty, that trigger entry becomes 0.
                    conf.triggArr(i) = dr("value")
                Else
                    conf.triggArr(i) = 0
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtTriggArr: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try


        Next dr

        ' Lines Infos auslesen und setzen
        dtLines = dsConfig.Tables("dtLines")
        ' Reset before the loop; any multi line in the file sets it.
        isBus = False
        For Each dr In dtLines.Rows
            Try
                ' The id decides which entry of lines, trigger1 and trigger2 the row fills.
                i = dr("id")

                ' Rows with an id above noOfChannelsDefault are skipped without a message.
                If i <= noOfChannelsDefault Then
                    ' maxChannelsDefault, da zu klein

                    ' Beschreibung setzen
                    If dr("description") IsNot DBNull.Value Then
                        lines(i).description = dr("description")
                    Else
                        lines(i).description = ""
                    End If

                    If dr("multi") IsNot DBNull.Value Then
                        lines(i).multi = dr("multi")
                    Else
                        lines(i).multi = False
                    End If
                    ' One bus line anywhere in the file is enough to require a bus interpreter;
                    ' see the warning after dtselInterpreter.
                    If lines(i).multi Then
                        isBus = True
                    End If

                    If dr("signal") IsNot DBNull.Value Then
                        ' A bus line ignores the stored signal and takes its own index. For
                        ' example the row with id 5 gets signal 5. A plain line keeps the stored
                        ' value.
                        If lines(i).multi Then
                            lines(i).signal = i
                        Else
                            lines(i).signal = dr("signal")
                        End If
                    Else
                        ' An empty signal becomes 0 whether or not the line is a bus line.
                        lines(i).signal = 0
                    End If

                    If dr("trigger1") IsNot DBNull.Value Then
                        trigger1(i) = dr("trigger1")
                    Else
                        ' An empty trigger column becomes "B", which shows the BeideBlau or
                        ' BeideRot icon later.
                        trigger1(i) = "B"c
                    End If
                    If dr("trigger2") IsNot DBNull.Value Then
                        trigger2(i) = dr("trigger2")
                    Else
                        trigger2(i) = "B"c
                    End If

                    ' connected, special und type
                    If (dr("connected") IsNot DBNull.Value) Then
                        ' connected decides later whether the line's label, value boxes and
                        ' trigger pictures are visible.
                        lines(i).connected = dr("connected")
                    Else
                        lines(i).connected = False
                    End If

                    If dr("special") IsNot DBNull.Value Then
                        lines(i).special = dr("special")
                    Else
                        lines(i).special = False
                    End If

                    If (dr("type") IsNot DBNull.Value) Then
                        lines(i).type = dr("type")
                    Else
                        lines(i).type = 0 'Kein Colum Value
                    End If

                End If

            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtLines: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try

        Next dr


        ' Assignment auslesen und setzen
        dtAssignment = dsConfig.Tables("dtAssignment")


        ' The column names are built per index: the row with id i reads the columns S0 up to
        ' S{maxChannelsDefault} into assignment(i, j).
        tmpStr = ""
        For Each dr In dtAssignment.Rows
            Try
                i = dr("id")
                If i <= noOfChannelsDefault Then
                    ' maxChannelsDefault, da zu klein

                    For j = 0 To maxChannelsDefault
                        tmpStr = "S" & j.ToString
                        If dr(tmpStr) IsNot DBNull.Value Then
                            ' Any column that is missing from the table throws in the DataRow
                            ' indexer; the Catch then skips the remaining S columns of that row,
                            ' which keep their earlier values.
                            assignment(i, j) = dr(tmpStr)
                        Else
                            assignment(i, j) = False
                        End If
                    Next
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtAssignment: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try
        Next dr

        ' selInterpreter auslesen und setzen
        dtselInterpreter = dsConfig.Tables("dtselInterpreter")
        ' Reset before the loop; any interpreter name containing "BUS" sets it.
        gefBus = False
        For Each dr In dtselInterpreter.Rows
            Try
                ' As in the other tables, the id is the channel index, and rows above
                ' noOfChannelsDefault are ignored.
                i = dr("id")
                If i <= noOfChannelsDefault Then

                    ' The name defaults to "" so that the Contains check below never runs on
                    ' Nothing.
                    If dr("selName") IsNot DBNull.Value Then
                        selInterpreter(i).selName = dr("selName")
                    Else
                        selInterpreter(i).selName = ""
                    End If

                    ' selName auf "BUS" untersuchen
                    If selInterpreter(i).selName.Contains("BUS") Then gefBus = True

                    ' selNo and selIndex default to 0 when empty.
                    If dr("selNo") IsNot DBNull.Value Then
                        selInterpreter(i).selNo = dr("selNo")
                    Else
                        selInterpreter(i).selNo = 0
                    End If

                    If dr("selIndex") IsNot DBNull.Value Then
                        selInterpreter(i).selIndex = dr("selIndex")
                    Else
                        selInterpreter(i).selIndex = 0
                    End If

                    ' Each interpreter has ten slots, 0 to 9. For each slot, four columns named
                    ' with the slot number are read, such as selChannel3, selChannelNo3, selText3
                    ' and selTextNo3.
                    For j = 0 To 9

                        tmpStr = "selChannel" & j.ToString
                        ' Empty text columns become "" and empty number columns become 0; a
                        ' missing column throws and ends this row.
                        If dr(tmpStr) IsNot DBNull.Value Then
                            selInterpreter(i).selChannel(j) = dr(tmpStr)
                        Else
                            selInterpreter(i).selChannel(j) = ""
                        End If

                        tmpStr = "selChannelNo" & j.ToString
                        If dr(tmpStr) IsNot DBNull.Value Then
                            selInterpreter(i).selChannelNo(j) = dr(tmpStr)
                        Else
                            selInterpreter(i).selChannelNo(j) = 0
                        End If

                        tmpStr = "selText" & j.ToString
                        If dr(tmpStr) IsNot DBNull.Value Then
                            selInterpreter(i).selText(j) = dr(tmpStr)
                        Else
                            selInterpreter(i).selText(j) = ""
                        End If

                        tmpStr = "selTextNo" & j.ToString
                        If dr(tmpStr) IsNot DBNull.Value Then
                            selInterpreter(i).selTextNo(j) = dr(tmpStr)
                        Else
                            selInterpreter(i).selTextNo(j) = 0
                        End If
                    Next
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtselInterpreter: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try
        Next dr

        ' Warns when the file has bus lines but no interpreter name containing "BUS", which is a
        ' case-sensitive match. The load still counts as successful.
        If isBus And Not gefBus Then
            MsgBox("Warnung: Bus-Daten in der Datei sind nicht aktuell. Bitte den Bus-Interpreter in der Kanalzuweisung auswählen.")
        End If

        ' Lines Infos auslesen und setzen
        dtCVal1 = dsConfig.Tables("dtCVal1")
        ' Both tables are fetched before either is read; each table maps an id to one label
        ' string.
        dtCVal2 = dsConfig.Tables("dtCVal2")
        ' cval1 holds the text shown later in the tbC1_ boxes.
        For Each dr In dtCVal1.Rows
            Try
                i = dr("id")
                If i <= noOfChannelsDefault Then
                    ' maxChannelsDefault, da zu klein
                    If dr("value") IsNot DBNull.Value Then
                        ' Ids above noOfChannelsDefault are skipped, so their entries stay at the
                        ' "" set when the arrays were reset at the start.
                        cval1(i) = dr("value")
                    Else
                        cval1(i) = ""
                    End If
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtCVal1: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try
        Next dr
        ' cval2 fills the tbC2_ boxes in the same way.
        For Each dr In dtCVal2.Rows
            Try
                i = dr("id")
                If i <= noOfChannelsDefault Then
                    ' maxChannelsDefault, da zu klein
                    If dr("value") IsNot DBNull.Value Then
                        ' An empty value gives "", the same as the start state.
                        cval2(i) = dr("value")
                    Else
                        cval2(i) = ""
                    End If
                End If
            Catch ex As Exception
                errNo = 151
                MsgBox("Fehler dtCVal2: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try
        Next dr

        ' wenn alles korrekt geladen
        If errNo = 0 Then

            ' speichern der Zoom Ausgabe
            frmLA.txtZoom.Text = myZoom.ToString


            ' Horizontalen Scroll Bar setzen

            frmLA.HScrollBar1.Maximum = hwi.samples_max
            ' maximaler Wert, damit die Kanäle im Anzeige vorhanden sind

            frmLA.HScrollBar1.LargeChange = largeChange
            ' Maximallänge letzer Position, 50% noch nicht überprüft
            If scrollValue > frmLA.HScrollBar1.Maximum Then
                ' If the saved scroll position is beyond the sample count, the user is warned and
                ' the maximum is raised to that position, so a later assignment of scrollValue to
                ' the bar stays inside its range.
                MsgBox(My.Resources.LAStrings.strWarn1)
                frmLA.HScrollBar1.Maximum = scrollValue
            End If


            ' myConfSC in LA anzeigen
            If myConfSC <> 0 Then
                ' The stored clock overrides the value taken from timArr. For example, a myConfSC
                ' of 1000 sets conf.sample_clock to 1000 whatever sampleClock held.
                frmLA.tsbFreq.Text = myConfSCStr
                conf.sample_clock = CUInt(myConfSC)
            Else
                ' Without a stored clock, the frequency box is emptied and conf.sample_clock keeps
                ' the timArr value.
                frmLA.tsbFreq.Text = ""
            End If

            ' labels einsetzen gemäss Scroll-Bar
            frmLA.VScrollBar1.Maximum = hwi.channel_max - 1

            ' labels einsetzen und some Vars
            For i = 0 To maxChannels
                ' Every control in the panel is compared against all five name patterns for each
                ' channel.
                For Each t As Control In frmLA.TableLayoutPanel1.Controls
                    ' The description labels are numbered by screen row, not by channel. With
                    ' VScrollBar1.Value at 4, channel 6 goes into tbCh_2.
                    If (t.Name = "tbCh_" & (i - frmLA.VScrollBar1.Value).ToString) Then
                        t.Text = lines(i).description
                        If (lines(i).connected = True) Then
                            t.Visible = True
                        Else
                            t.Visible = False
                        End If

                    End If
                    ' The value boxes and trigger pictures are numbered by channel index, with no
                    ' scroll offset.
                    If t.Name = "tbC1_" & i.ToString Then
                        If lines(i).connected Then
                            t.Visible = True
                        Else
                            t.Visible = False
                        End If
                    End If
                    If t.Name = "tbC2_" & i.ToString Then
                        If lines(i).connected Then
                            t.Visible = True
                        Else
                            t.Visible = False
                        End If
                    End If
                    If t.Name = "pbTR1_" & i.ToString Then
                        If lines(i).connected Then
                            t.Visible = True
                        Else
                            t.Visible = False
                        End If
                    End If
                    If t.Name = "pbTR2_" & i.ToString Then
                        If lines(i).connected Then
                            t.Visible = True
                        Else
                            t.Visible = False
                        End If
                    End If
                Next
            Next

            ' setzen der Zeitinfo nur, wenn FTDI ok
            If FTDIok Then
                ' The time combo is set only when FTDIok is set.
                frmLA.tsbTime.SelectedIndex = myTime
            Else
                ' Otherwise myTime is forced to 1 and the combo is left alone; conf.sample_clock
                ' is not recomputed from timArr here.
                myTime = 1
            End If
            ' pretrigger
            frmLA.tsbPreTrigger.SelectedIndex = conf.pretrigger

            ' Trigger setzen
            Try
                ' The trigger icons are chosen from the characters in trigger1 and trigger2: blue
                ' images for trigger 1 and red for trigger 2.
                selbm = Nothing

                For i = 0 To maxChannels
                    ' Reset for each channel, so a character that matches no Case shows the KEIN
                    ' image.
                    selbm = My.Resources.Resources.KEIN
                    Select Case trigger1(i)
                        Case "U"c
                            selbm = My.Resources.Resources.UntenBlau
                        Case "O"c
                            selbm = My.Resources.Resources.ObenBlau
                        Case "B"c
                            selbm = My.Resources.Resources.BeideBlau
                        Case "S"c
                            selbm = My.Resources.Resources.SteigBlau
                        Case "F"c
                            selbm = My.Resources.Resources.FallBlau
                        Case "X"c
                            selbm = My.Resources.Resources.EgalBlau
                    End Select
                    For Each t As Control In frmLA.TableLayoutPanel1.Controls
                        If t.Name = "pbTR1_" & i.ToString Then
                            ' CType throws if a control with this name is not a PictureBox. The
                            ' Catch then sets 156, and the remaining channels keep their old
                            ' images.
                            Dim myPB As PictureBox = CType(t, PictureBox)
                            myPB.Image = selbm
                        End If
                    Next

                    selbm = My.Resources.Resources.KEIN
                    Select Case trigger2(i)
                        Case "U"c
                            selbm = My.Resources.Resources.UntenRot
                        Case "O"c
                            selbm = My.Resources.Resources.ObenRot
                        Case "B"c
                            selbm = My.Resources.Resources.BeideRot
                        Case "S"c
                            selbm = My.Resources.Resources.SteigRot
                        Case "F"c
                            selbm = My.Resources.Resources.FallRot
                        Case "X"c
                            selbm = My.Resources.Resources.EgalRot
                    End Select
                    For Each t As Control In frmLA.TableLayoutPanel1.Controls
                        If t.Name = "pbTR2_" & i.ToString Then
                            Dim myPB As PictureBox = CType(t, PictureBox)
                            myPB.Image = selbm
                        End If
                    Next
                Next



            Catch ex As Exception
                ' Code 156 marks a failure while setting trigger images; the label step below
                ' still runs.
                errNo = 156
                MsgBox("Fehler: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try


            ' label eintragen
            Try

                ' The loop runs to maxChannels, but only indexes 0 to 35 have a Case. A higher
                ' index matches no case and writes no text.
                For i = 0 To maxChannels
                    Select Case i
                        Case 0
                            ' Each channel's two text boxes are named fields on the form, so they
                            ' are set one by one by index.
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
                ' Code 154 marks a failure while writing the channel labels.
                errNo = 154
                MsgBox("Fehler: " & myErrStr & ex.GetType.Name & " / " & ex.Message)
            End Try

        End If
        ' Returns 0 only when every table and both display steps ran without an exception.
        Open100712 = errNo
    End Function


End Module
