' Saves the program's current settings as a pair of files: an XSD schema and an XML data file,
' both produced from the shared DataSet dsConfig. SaveConfigDS empties dsConfig, then fills its
' tables one section at a time. The data comes from the passed configuration and hardware info,
' from module-level arrays such as lines, assignment, interprArr and selInterpreter, and from
' controls on frmLA. Each section has its own Try, so a failing section stores its error code,
' shows a message box and lets the later sections still run. Only after every section has been
' built are the schema and the data written, and the returned integer is 0 when no step failed.
Imports System
Imports System.IO
Imports Microsoft
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports Microsoft.office.Interop
Imports System.Data
Imports System.Drawing.Color

Partial Module ModLA
    '###############################################################################
    '###############################################################################

    Friend Function SaveConfigDS(ByVal fnXsd As String, ByVal fnXml As String, ByVal conf As LAdll.LA_Configuration, ByVal hwi As LAdll.LA_HWInfo) As Integer
        ' Funktion legt Inhalte (DataSet) in XSD und XML Dateien ab
        ' Rückgabe :  status (0=OK; sonst Fehlercode)
        Const fName As String = "modLA:SaveConfigDS "
        ' Both streams are opened before any table work and closed only in the final write step,
        ' so they stay open while the tables are being filled.
        Dim fsWriteXsd As FileStream
        Dim fsWriteXml As FileStream
        Dim status As Integer
        Dim myControl As Control
        Dim i As Integer, j As Integer, k As Integer
        ' There is one row variable per table. Each is reassigned by NewRow for every row, so no
        ' row object is reused between iterations.
        Dim drConfig, drTriggArr, drLines, drCVal1, drCVal2, drAssignment, drInterprArr, drselInterpreter As DataRow

        ' -1 means "no error yet". A failing section overwrites it with its own code, and a later
        ' failure replaces an earlier one. It becomes 0 only after both files are written, so -1
        ' itself is never returned.
        status = -1
        ' VB string comparison treats Nothing as equal to "", so a file name that is Nothing also
        ' yields 140.
        If fnXsd = "" Or fnXml = "" Then
            status = 140
            ' The jump skips stream creation and all table work. No file is touched, and dsConfig
            ' keeps whatever rows it already had.
            GoTo LEndFunction
        End If
        ' FileMode.Create truncates an existing file or creates a new one. From this point on the
        ' previous contents of both files are gone, whatever happens in the later steps.
        fsWriteXsd = New FileStream(fnXsd, FileMode.Create, FileAccess.Write)
        fsWriteXml = New FileStream(fnXml, FileMode.Create, FileAccess.Write)
        '******************************************************************************
        ' Configurationsdaten sichern
        '******************************************************************************
        Try

            ' DataSet.Clear removes the rows of every table in dsConfig but keeps the columns.
            ' Each save therefore starts from empty tables instead of adding to the rows of an
            ' earlier call.
            dsConfig.Clear()
            ' The row is built detached and added to dtConfig only as the last step of this block.
            ' Any exception in between, such as an unknown column name or an index out of range,
            ' leaves dtConfig without a row and sets 141.
            drConfig = dtConfig.NewRow()
            drConfig.Item("version") = myVersion
            drConfig.Item("confVersion") = conf.version
            ' The list selections are stored as SelectedIndex positions, not as the displayed
            ' texts; a list with nothing selected stores -1.
            drConfig.Item("deviceID") = frmLA.tsbDevice.SelectedIndex
            drConfig.Item("zoomState") = myZoom
            drConfig.Item("scalX") = myScalX
            drConfig.Item("screenLen") = myScreenLen
            drConfig.Item("scrollbarValue") = frmLA.HScrollBar1.Value
            drConfig.Item("largeChange") = frmLA.HScrollBar1.LargeChange
            drConfig.Item("pretrigger") = frmLA.tsbPreTrigger.SelectedIndex
            drConfig.Item("clockType") = conf.sample_intern_extern
            drConfig.Item("sampleClock") = frmLA.tsbTime.SelectedIndex
            drConfig.Item("triggPos") = myTriggPos
            drConfig.Item("trigg1Pos") = myTrigg1Pos
            drConfig.Item("trigg2Pos") = myTrigg2Pos
            drConfig.Item("trigg1active") = myTrigg1IsActive
            drConfig.Item("trigg2active") = myTrigg2IsActive
            drConfig.Item("ignoreTrigger") = conf.trigger_ignore
            drConfig.Item("helper1") = frmLA.clbHelper0.SelectedIndex
            drConfig.Item("helper2") = frmLA.clbHelper1.SelectedIndex
            drConfig.Item("selection1") = frmLA.clbTriggSel1.SelectedIndex
            drConfig.Item("selection2") = frmLA.clbTriggSel2.SelectedIndex
            ' The counter is stored as the raw text of the box, without parsing, so any text the
            ' user typed is saved as it is.
            drConfig.Item("counter") = frmLA.txtCounter.Text
            ' These limits come from the hwi argument rather than from the form, so the saved
            ' values are those of the hardware info passed by the caller.
            drConfig.Item("bytesPerSample") = hwi.bytes_per_sample
            drConfig.Item("samplesMax") = hwi.samples_max
            drConfig.Item("channelMax") = hwi.channel_max
            drConfig.Item("hwVersion") = hwi.version
            drConfig.Item("addressMask") = hwi.adress_mask
            ' sonstiges Allgemeines
            drConfig.Item("anzInterpreter") = anzInterpreter
            drConfig.Item("ires1") = frmLA.VScrollBar1.Value ' zuletzt selektierter Interpreter
            ' Apart from ires1, sres1 and dres1, the numbered ires, lres, sres and dres columns
            ' get 0 or an empty string, so every column of the row holds a value.
            drConfig.Item("ires2") = 0
            drConfig.Item("ires3") = 0
            drConfig.Item("ires4") = 0
            drConfig.Item("ires5") = 0
            drConfig.Item("lres1") = 0
            drConfig.Item("lres2") = 0
            drConfig.Item("lres3") = 0
            drConfig.Item("lres4") = 0
            drConfig.Item("lres5") = 0
            ' sres1 and dres1 take the str and sc fields of the timArr entry at the same index
            ' that is stored as sampleClock. With no selection the index is -1, the array access
            ' throws, and the whole dtConfig row is dropped with status 141.
            drConfig.Item("sres1") = timArr(frmLA.tsbTime.SelectedIndex).str
            drConfig.Item("sres2") = ""
            drConfig.Item("sres3") = ""
            drConfig.Item("sres4") = ""
            drConfig.Item("sres5") = ""
            drConfig.Item("dres1") = timArr(frmLA.tsbTime.SelectedIndex).sc
            drConfig.Item("dres2") = 0
            drConfig.Item("dres3") = 0
            drConfig.Item("dres4") = 0
            drConfig.Item("dres5") = 0
            dtConfig.Rows.Add(drConfig)

        Catch ex As Exception
            status = 141
            MsgBox("Fehler dtConfig: " & fName & ex.GetType.Name & " / " & ex.Message)
        End Try
        '******************************************************************************
        ' trigger array
        Try
            ' Exactly 32 rows with ids 0 to 31 are written, one per element of conf.triggArr. If
            ' that array is shorter, the access at the first missing index throws; the rows
            ' already added stay, and status becomes 142.
            For i = 0 To 31
                drTriggArr = dtTriggArr.NewRow
                drTriggArr.Item("id") = i
                drTriggArr.Item("value") = conf.triggArr(i)

                ' As in every table here except dtConfig, all twenty numbered ires, lres, sres and
                ' dres columns are filled with 0 or an empty string.
                drTriggArr.Item("ires1") = 0
                drTriggArr.Item("ires2") = 0
                drTriggArr.Item("ires3") = 0
                drTriggArr.Item("ires4") = 0
                drTriggArr.Item("ires5") = 0
                drTriggArr.Item("lres1") = 0
                drTriggArr.Item("lres2") = 0
                drTriggArr.Item("lres3") = 0
                drTriggArr.Item("lres4") = 0
                drTriggArr.Item("lres5") = 0
                drTriggArr.Item("sres1") = ""
                drTriggArr.Item("sres2") = ""
                drTriggArr.Item("sres3") = ""
                drTriggArr.Item("sres4") = ""
                drTriggArr.Item("sres5") = ""
                drTriggArr.Item("dres1") = 0
                drTriggArr.Item("dres2") = 0
                drTriggArr.Item("dres3") = 0
                drTriggArr.Item("dres4") = 0
                drTriggArr.Item("dres5") = 0

                dtTriggArr.Rows.Add(drTriggArr)
            Next
        Catch ex As Exception
            status = 142
            MsgBox("Fehler dtTriggArr: " & fName & ex.GetType.Name & " / " & ex.Message)
        End Try
        '******************************************************************************
        Try
            ' The loop runs to maxChannels, but only indices up to noOfChannelsDefault produce
            ' rows, so the table gets min(maxChannels, noOfChannelsDefault) + 1 rows. For example,
            ' with maxChannels 35 and noOfChannelsDefault 15 the rows have ids 0 to 15.
            For i = 0 To maxChannels
                If i <= noOfChannelsDefault Then
                    drLines = dtLines.NewRow
                    drLines.Item("id") = i
                    ' lines(i) supplies most of the fields. The trigger1 and trigger2 flags come
                    ' from the separate module arrays at the same index.
                    With lines(i)
                        drLines.Item("description") = .description
                        drLines.Item("signal") = .signal
                        drLines.Item("connected") = .connected
                        drLines.Item("trigger1") = trigger1(i)
                        drLines.Item("trigger2") = trigger2(i)
                        drLines.Item("multi") = .multi
                        drLines.Item("special") = .special
                        drLines.Item("type") = .type
                    End With

                    drLines.Item("ires1") = 0
                    drLines.Item("ires2") = 0
                    drLines.Item("ires3") = 0
                    drLines.Item("ires4") = 0
                    drLines.Item("ires5") = 0
                    drLines.Item("lres1") = 0
                    drLines.Item("lres2") = 0
                    drLines.Item("lres3") = 0
                    drLines.Item("lres4") = 0
                    drLines.Item("lres5") = 0
                    drLines.Item("sres1") = ""
                    drLines.Item("sres2") = ""
                    drLines.Item("sres3") = ""
                    drLines.Item("sres4") = ""
                    drLines.Item("sres5") = ""
                    drLines.Item("dres1") = 0
                    drLines.Item("dres2") = 0
                    drLines.Item("dres3") = 0
                    drLines.Item("dres4") = 0
                    drLines.Item("dres5") = 0
                    dtLines.Rows.Add(drLines)
                End If
            Next
        Catch ex As Exception
            ' 143 is also used by the assignment, interpreter and selection sections below, so the
            ' returned code does not tell these four sections apart.
            status = 143
            MsgBox("Fehler dtLines: " & fName & ex.GetType.Name & " / " & ex.Message)
        End Try
        '******************************************************************************
        ' Assignment neu fuellen
        Try
            ' This section uses the same bounds as the lines section, giving one assignment row
            ' per channel row with matching ids.
            For i = 0 To maxChannels
                If i <= noOfChannelsDefault Then
                    drAssignment = dtAssignment.NewRow
                    drAssignment.Item("id") = i

                    With drAssignment
                        ' Each column S0 to S36 is written only when noOfChannelsDefault reaches
                        ' that column's number. For example, noOfChannelsDefault 7 fills S0 to S7
                        ' in each of the 8 rows, and S8 onwards are not set by this code.
                        If noOfChannelsDefault >= 0 Then
                            ' Not binds tighter than And, so the test is (not special) and
                            ' connected. The stored assignment(i, k) is copied only for a
                            ' connected, non-special line; any other line gets False in every
                            ' column written.
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S0") = assignment(i, 0)
                            Else
                                .Item("S0") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 1 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S1") = assignment(i, 1)
                            Else
                                .Item("S1") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 2 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S2") = assignment(i, 2)
                            Else
                                .Item("S2") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 3 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S3") = assignment(i, 3)
                            Else
                                .Item("S3") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 4 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S4") = assignment(i, 4)
                            Else
                                .Item("S4") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 5 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S5") = assignment(i, 5)
                            Else
                                .Item("S5") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 6 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S6") = assignment(i, 6)
                            Else
                                .Item("S6") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 7 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S7") = assignment(i, 7)
                            Else
                                .Item("S7") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 8 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S8") = assignment(i, 8)
                            Else
                                .Item("S8") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 9 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S9") = assignment(i, 9)
                            Else
                                .Item("S9") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 10 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S10") = assignment(i, 10)
                            Else
                                .Item("S10") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 11 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S11") = assignment(i, 11)
                            Else
                                .Item("S11") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 12 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S12") = assignment(i, 12)
                            Else
                                .Item("S12") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 13 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S13") = assignment(i, 13)
                            Else
                                .Item("S13") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 14 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S14") = assignment(i, 14)
                            Else
                                .Item("S14") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 15 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S15") = assignment(i, 15)
                            Else
                                .Item("S15") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 16 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S16") = assignment(i, 16)
                            Else
                                .Item("S16") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 17 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S17") = assignment(i, 17)
                            Else
                                .Item("S17") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 18 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S18") = assignment(i, 18)
                            Else
                                .Item("S18") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 19 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S19") = assignment(i, 19)
                            Else
                                .Item("S19") = False
                            End If
                        End If
                        ' This column is gated by maxDev instead of a literal. S20 is therefore
                        ' written whenever noOfChannelsDefault >= maxDev, independently of the
                        ' thresholds 19 and 21 around it.
                        If noOfChannelsDefault >= maxDev Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S20") = assignment(i, 20)
                            Else
                                .Item("S20") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 21 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S21") = assignment(i, 21)
                            Else
                                .Item("S21") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 22 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S22") = assignment(i, 22)
                            Else
                                .Item("S22") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 23 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S23") = assignment(i, 23)
                            Else
                                .Item("S23") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 24 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S24") = assignment(i, 24)
                            Else
                                .Item("S24") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 25 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S25") = assignment(i, 25)
                            Else
                                .Item("S25") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 26 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S26") = assignment(i, 26)
                            Else
                                .Item("S26") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 27 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S27") = assignment(i, 27)
                            Else
                                .Item("S27") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 28 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S28") = assignment(i, 28)
                            Else
                                .Item("S28") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 29 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S29") = assignment(i, 29)
                            Else
                                .Item("S29") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 30 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S30") = assignment(i, 30)
                            Else
                                .Item("S30") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 31 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S31") = assignment(i, 31)
                            Else
                                .Item("S31") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 32 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S32") = assignment(i, 32)
                            Else
                                .Item("S32") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 33 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S33") = assignment(i, 33)
                            Else
                                .Item("S33") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 34 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S34") = assignment(i, 34)
                            Else
                                .Item("S34") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 35 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S35") = assignment(i, 35)
                            Else
                                .Item("S35") = False
                            End If
                        End If
                        If noOfChannelsDefault >= 36 Then
                            If Not lines(i).special And lines(i).connected Then
                                .Item("S36") = assignment(i, 36)
                            Else
                                .Item("S36") = False
                            End If
                        End If
                    End With
                    ' The row is added only after all its S columns are set. An exception on any
                    ' column drops the whole row and ends the loop, while earlier channel rows
                    ' stay.
                    dtAssignment.Rows.Add(drAssignment)
                End If
            Next
        Catch ex As Exception
            status = 143
            MsgBox("Fehler dtAssignment: " & fName & ex.GetType.Name & " / " & ex.Message)
        End Try
        '******************************************************************************
        Try
            ' One row is written per defined interpreter, with ids 0 to anzInterpreter - 1; with
            ' anzInterpreter 0 no row is written.
            For i = 0 To anzInterpreter - 1
                drInterprArr = dtInterprArr.NewRow
                drInterprArr("id") = i
                With interprArr(i)
                    drInterprArr("name") = .name
                    drInterprArr("no") = .no
                    drInterprArr("cntPar") = .cntPar
                End With
                ' Parameter columns are found by building their names from the parameter index, so
                ' parameter 2 goes to parType2 and parName2. The table needs a column for every
                ' index below cntPar, otherwise that interpreter's row is lost and status becomes
                ' 143.
                For j = 0 To interprArr(i).cntPar - 1
                    drInterprArr("parType" & j.ToString) = interprArr(i).par(j).type
                    drInterprArr("parName" & j.ToString) = interprArr(i).par(j).name
                    ' Every selection entry is visited, but only k = 0 to 9 are written, to
                    ' columns such as parSelection2_3 for parameter 2, entry 3. Entries from index
                    ' 10 onwards are not saved.
                    For k = 0 To interprArr(i).par(j).selection.GetLength(0) - 1
                        If k < 10 Then
                            drInterprArr("parSelection" & j.ToString & "_" & k.ToString) = interprArr(i).par(j).selection(k)
                        End If
                    Next
                Next
                ' The row is added after all its parameters are filled. An exception inside one
                ' interpreter discards that whole row and stops the loop, while earlier
                ' interpreters stay saved.
                dtInterprArr.Rows.Add(drInterprArr)
            Next
        Catch ex As Exception
            status = 143
            MsgBox("Fehler dtInterprArr: " & fName & ex.GetType.Name & " / " & ex.Message)
        End Try
        '******************************************************************************
        Try
            ' This loop is bounded by maxChannelsDefault rather than maxChannels like the other
            ' per-channel sections; again only indices up to noOfChannelsDefault are used.
            For i = 0 To maxChannelsDefault
                If i <= noOfChannelsDefault Then
                    drselInterpreter = dtselInterpreter.NewRow
                    drselInterpreter.Item("id") = i
                    drselInterpreter.Item("selName") = selInterpreter(i).selName
                    drselInterpreter.Item("selNo") = selInterpreter(i).selNo
                    drselInterpreter.Item("selIndex") = selInterpreter(i).selIndex
                    ' A row exists only for a channel whose selIndex is zero or more. Channels
                    ' without a selected interpreter are left out, so the ids can have gaps, for
                    ' example 0, 2, 5.
                    If selInterpreter(i).selIndex >= 0 Then
                        ' selIndex points into interprArr. That interpreter's cntPar decides how
                        ' many per-parameter columns are written, and so how many entries of the
                        ' channel's selChannel, selText and related arrays are read.
                        For j = 0 To interprArr(selInterpreter(i).selIndex).cntPar - 1
                            drselInterpreter.Item("selChannel" & j.ToString) = selInterpreter(i).selChannel(j)
                            drselInterpreter.Item("selChannelNo" & j.ToString) = selInterpreter(i).selChannelNo(j)
                            drselInterpreter.Item("selText" & j.ToString) = selInterpreter(i).selText(j)
                            drselInterpreter.Item("selTextNo" & j.ToString) = selInterpreter(i).selTextNo(j)
                            ' An empty free text is stored as 0 instead of an empty string, so in
                            ' the saved data an empty free text appears as 0.
                            If selInterpreter(i).selFreitext(j) <> "" Then
                                drselInterpreter.Item("selFreitext" & j.ToString) = selInterpreter(i).selFreitext(j)
                            Else
                                drselInterpreter.Item("selFreitext" & j.ToString) = 0
                            End If

                        Next
                        dtselInterpreter.Rows.Add(drselInterpreter)
                    End If
                End If
            Next
        Catch ex As Exception
            status = 143
            MsgBox("Fehler dtselInterpreter: " & fName & ex.GetType.Name & " / " & ex.Message)
        End Try
        '******************************************************************************
        With frmLA
            ' Unlike the sections above, this block has no outer Try. Each matching text box has
            ' its own Try, so a failing box sets 144 or 145, shows a message, and the scan
            ' continues with the next control.
            For i = 0 To maxChannels
                If i <= noOfChannelsDefault Then
                    ' For every channel index, all controls of TableLayoutPanel1 are scanned and
                    ' matched by name: tbC1_<i> feeds dtCVal1 and tbC2_<i> feeds dtCVal2. Controls
                    ' holds only direct children, so a box nested in another container is not
                    ' found and that channel gets no row.
                    For Each myControl In .TableLayoutPanel1.Controls
                        If TypeOf (myControl) Is TextBox Then
                            ' The name test is exact, so with i = 1 only a control named tbC1_1
                            ' matches, not tbC1_10. A channel without such a box simply has no row
                            ' in dtCVal1.
                            If myControl.Name = "tbC1_" & i.ToString Then
                                Try
                                    drCVal1 = dtCVal1.NewRow
                                    drCVal1.Item("id") = i
                                    ' The value is the box's raw text, stored unparsed, just as
                                    ' the counter is stored in dtConfig.
                                    drCVal1.Item("value") = myControl.Text

                                    drCVal1.Item("ires1") = 0
                                    drCVal1.Item("ires2") = 0
                                    drCVal1.Item("ires3") = 0
                                    drCVal1.Item("ires4") = 0
                                    drCVal1.Item("ires5") = 0
                                    drCVal1.Item("lres1") = 0
                                    drCVal1.Item("lres2") = 0
                                    drCVal1.Item("lres3") = 0
                                    drCVal1.Item("lres4") = 0
                                    drCVal1.Item("lres5") = 0
                                    drCVal1.Item("sres1") = ""
                                    drCVal1.Item("sres2") = ""
                                    drCVal1.Item("sres3") = ""
                                    drCVal1.Item("sres4") = ""
                                    drCVal1.Item("sres5") = ""
                                    drCVal1.Item("dres1") = 0
                                    drCVal1.Item("dres2") = 0
                                    drCVal1.Item("dres3") = 0
                                    drCVal1.Item("dres4") = 0
                                    drCVal1.Item("dres5") = 0
                                    dtCVal1.Rows.Add(drCVal1)
                                Catch ex As Exception
                                    status = 144
                                    MsgBox("Fehler dtCVal1: " & fName & ex.GetType.Name & " / " & ex.Message)
                                End Try
                            End If
                            ' This is checked independently of the tbC1 test above, so the two
                            ' tables are filled in the same pass over the controls.
                            If myControl.Name = "tbC2_" & i.ToString Then
                                Try
                                    drCVal2 = dtCVal2.NewRow
                                    drCVal2.Item("id") = i
                                    drCVal2.Item("value") = myControl.Text

                                    drCVal2.Item("ires1") = 0
                                    drCVal2.Item("ires2") = 0
                                    drCVal2.Item("ires3") = 0
                                    drCVal2.Item("ires4") = 0
                                    drCVal2.Item("ires5") = 0
                                    drCVal2.Item("lres1") = 0
                                    drCVal2.Item("lres2") = 0
                                    drCVal2.Item("lres3") = 0
                                    drCVal2.Item("lres4") = 0
                                    drCVal2.Item("lres5") = 0
                                    drCVal2.Item("sres1") = ""
                                    drCVal2.Item("sres2") = ""
                                    drCVal2.Item("sres3") = ""
                                    drCVal2.Item("sres4") = ""
                                    drCVal2.Item("sres5") = ""
                                    drCVal2.Item("dres1") = 0
                                    drCVal2.Item("dres2") = 0
                                    drCVal2.Item("dres3") = 0
                                    drCVal2.Item("dres4") = 0
                                    drCVal2.Item("dres5") = 0
                                    dtCVal2.Rows.Add(drCVal2)
                                Catch ex As Exception
                                    status = 145
                                    MsgBox("Fehler dtCVal2: " & fName & ex.GetType.Name & " / " & ex.Message)
                                End Try
                            End If
                        End If
                    Next
                End If
            Next
        End With
        ' The files are written even when a section above failed. They then hold only the rows
        ' added before each failure, and the function returns that section's code.
        Try
            ' xml file erstellen
            dsConfig.WriteXmlSchema(fsWriteXsd)
            ' The schema stream is flushed and closed before the data is written, so the XSD file
            ' is complete even if writing the XML fails afterwards.
            fsWriteXsd.Flush()
            fsWriteXsd.Close()
            ' DataSet.WriteXml with a Stream and no mode writes the data without an inline schema,
            ' so reading the saved state back with its column types needs the separate XSD file as
            ' well.
            dsConfig.WriteXml(fsWriteXml)
            fsWriteXml.Flush()
            fsWriteXml.Close()
            ' Reached only after both files have been written and closed; a failed table keeps its code.
            If status = -1 Then status = 0
        Catch ex As Exception
            ' If the schema write throws, the data file is never written and stays empty after the
            ' truncation at open. Closing a FileStream that is already closed does nothing, so
            ' both closes here hold whichever step failed.
            status = 146
            MsgBox("Fehler: " & fName & ex.GetType.Name & " / " & ex.Message)
            fsWriteXsd.Close()
            fsWriteXml.Close()
        End Try
LEndFunction:
        ' The function returns 0 on success, 140 for a missing file name, 141 to 145 for the last
        ' table section that failed, or 146 for a failed write.
        SaveConfigDS = status
    End Function

End Module
