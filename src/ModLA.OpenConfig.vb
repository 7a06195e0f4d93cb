' Restores a saved analyzer setup into the caller's conf, hwi and scrollValue (all passed by
' reference), into module-wide state such as lines, trigger1, trigger2 and the trigger positions,
' and into the controls of frmLA. OpenConfig reads a line-oriented text file whose fields must
' appear in one fixed order, and reports each failing stage as a numeric code plus a message box.
' Only when that read reaches code 0 does it push channel names and trigger images into the
' controls of frmLA.TableLayoutPanel1. Open0905131 takes the same kinds of values from the tables
' dtConfig and dsConfig, which must already be filled, and it has no Try of its own, so its
' exceptions reach the caller.
Partial Module ModLA

    ''' <summary>
    ''' Returns 0 on full success, 150 for an empty or missing file name, 157 for a version
    ''' mismatch, 151 to 155 for a failing read or close stage, and 156 when setting the trigger
    ''' images fails. A later failing stage overwrites the code of an earlier one.
    ''' </summary>
    Friend Function OpenConfig(ByVal fn As String, ByRef conf As LAdll.LA_Configuration, _
                        ByRef hwi As LAdll.LA_HWInfo, ByRef scrollValue As Long) As Integer
        Dim fIn As IO.StreamReader = Nothing

        Dim strModProc As String
        Dim runfehler As Integer
        Dim i As Integer

        strModProc = "modLA:OpenConfig "

        ' -1 means no outcome yet. Every stage that fails replaces it, so a -1 still present after
        ' the reads shows that no stage failed.
        runfehler = -1

        Dim myLine As String
        myLine = ""

        ' On this path no reader is opened and nothing is read or shown, so the function returns
        ' 150 with all state unchanged.
        If fn = "" Or My.Computer.FileSystem.FileExists(fn) = False Then
            runfehler = 150
        Else
            fIn = New IO.StreamReader(fn)

            Try
                myLine = fIn.ReadLine
            Catch ex As Exception
                runfehler = 151
                MsgBox("Fehler: " + strModProc + ex.GetType.Name + " / " + ex.Message)
            End Try

            ' Spaces at either end are ignored on both sides. On a mismatch the reader is closed
            ' before any field is assigned, so conf, hwi and the shared variables keep their
            ' previous values.
            If Trim(myLine) <> Trim(myVersion) Then
                runfehler = 157
                ErrHandler(runfehler, strModProc, False, "")
                OpenConfig = runfehler
                fIn.Close()
                Exit Function
            End If

            ' These are the 20 header lines that follow the version line, in a fixed order. Each
            ' string is converted implicitly to the type of its target. A line that fails to
            ' convert skips the rest of this block, so the next block starts reading at the wrong
            ' line.
            Try
                conf.version = fIn.ReadLine
                myTM = fIn.ReadLine
                myZoom = fIn.ReadLine
                scrollValue = fIn.ReadLine
                conf.pretrigger = fIn.ReadLine
                myTime = fIn.ReadLine

                myTriggPos = fIn.ReadLine
                myTrigg1Pos = fIn.ReadLine
                myTrigg2Pos = fIn.ReadLine

                conf.trigger_ignore = fIn.ReadLine
                conf.trigger_Helper0 = fIn.ReadLine
                conf.trigger_Helper1 = fIn.ReadLine
                conf.trigger_Selection0 = fIn.ReadLine
                conf.trigger_Selection1 = fIn.ReadLine
                conf.trigger_Counter0 = fIn.ReadLine

                hwi.bytes_per_sample = fIn.ReadLine
                hwi.samples_max = fIn.ReadLine
                hwi.channel_max = fIn.ReadLine
                hwi.version = fIn.ReadLine
                hwi.adress_mask = fIn.ReadLine
            Catch ex As Exception
                runfehler = 151
                MsgBox("Fehler: " + strModProc + ex.GetType.Name + " / " + ex.Message)
            End Try


            Try
                ' Reads 32 lines into indices 0 to 31, so conf.triggArr must hold at least 32
                ' elements.
                For i = 0 To 31
                    conf.triggArr(i) = fIn.ReadLine
                Next i
            Catch ex As Exception
                runfehler = 152
                MsgBox("Fehler: " + strModProc + ex.GetType.Name + " / " + ex.Message)
            End Try

            Try
                ' Each channel takes four lines in this order, 4 * (maxChannels + 1) lines in all.
                ' For example, maxChannels = 7 would consume 32 lines.
                For i = 0 To maxChannels
                    lines(i).description = fIn.ReadLine
                    lines(i).signal = fIn.ReadLine
                    trigger1(i) = fIn.ReadLine
                    trigger2(i) = fIn.ReadLine
                Next
            Catch ex As Exception
                runfehler = 153
                MsgBox("Fehler: " + strModProc + ex.GetType.Name + " / " + ex.Message)
            End Try

            Try
                ' Reads 72 lines as pairs for indices 0 to 35 and writes them straight into the
                ' form. Like the blocks above, these values stay in place even when a later stage
                ' fails, so a failed load can leave a mix of old and new settings.
                frmLA.tbC1_0.Text = fIn.ReadLine
                frmLA.tbC2_0.Text = fIn.ReadLine
                frmLA.tbC1_1.Text = fIn.ReadLine
                frmLA.tbC2_1.Text = fIn.ReadLine
                frmLA.tbC1_2.Text = fIn.ReadLine
                frmLA.tbC2_2.Text = fIn.ReadLine
                frmLA.tbC1_3.Text = fIn.ReadLine
                frmLA.tbC2_3.Text = fIn.ReadLine
                frmLA.tbC1_4.Text = fIn.ReadLine
                frmLA.tbC2_4.Text = fIn.ReadLine
                frmLA.tbC1_5.Text = fIn.ReadLine
                frmLA.tbC2_5.Text = fIn.ReadLine
                frmLA.tbC1_6.Text = fIn.ReadLine
                frmLA.tbC2_6.Text = fIn.ReadLine
                frmLA.tbC1_7.Text = fIn.ReadLine
                frmLA.tbC2_7.Text = fIn.ReadLine
                frmLA.tbC1_8.Text = fIn.ReadLine
                frmLA.tbC2_8.Text = fIn.ReadLine
                frmLA.tbC1_9.Text = fIn.ReadLine
                frmLA.tbC2_9.Text = fIn.ReadLine
                frmLA.tbC1_10.Text = fIn.ReadLine
                frmLA.tbC2_10.Text = fIn.ReadLine
                frmLA.tbC1_11.Text = fIn.ReadLine
                frmLA.tbC2_11.Text = fIn.ReadLine
                frmLA.tbC1_12.Text = fIn.ReadLine
                frmLA.tbC2_12.Text = fIn.ReadLine
                frmLA.tbC1_13.Text = fIn.ReadLine
                frmLA.tbC2_13.Text = fIn.ReadLine
                frmLA.tbC1_14.Text = fIn.ReadLine
                frmLA.tbC2_14.Text = fIn.ReadLine
                frmLA.tbC1_15.Text = fIn.ReadLine
                frmLA.tbC2_15.Text = fIn.ReadLine
                frmLA.tbC1_16.Text = fIn.ReadLine
                frmLA.tbC2_16.Text = fIn.ReadLine
                frmLA.tbC1_17.Text = fIn.ReadLine
                frmLA.tbC2_17.Text = fIn.ReadLine
                frmLA.tbC1_18.Text = fIn.ReadLine
                frmLA.tbC2_18.Text = fIn.ReadLine
                frmLA.tbC1_19.Text = fIn.ReadLine
                frmLA.tbC2_19.Text = fIn.ReadLine
                frmLA.tbC1_20.Text = fIn.ReadLine
                frmLA.tbC2_20.Text = fIn.ReadLine
                frmLA.tbC1_21.Text = fIn.ReadLine
                frmLA.tbC2_21.Text = fIn.ReadLine
                frmLA.tbC1_22.Text = fIn.ReadLine
                frmLA.tbC2_22.Text = fIn.ReadLine
                frmLA.tbC1_23.Text = fIn.ReadLine
                frmLA.tbC2_23.Text = fIn.ReadLine
                frmLA.tbC1_24.Text = fIn.ReadLine
                frmLA.tbC2_24.Text = fIn.ReadLine
                frmLA.tbC1_25.Text = fIn.ReadLine
                frmLA.tbC2_25.Text = fIn.ReadLine
                frmLA.tbC1_26.Text = fIn.ReadLine
                frmLA.tbC2_26.Text = fIn.ReadLine
                frmLA.tbC1_27.Text = fIn.ReadLine
                frmLA.tbC2_27.Text = fIn.ReadLine
                frmLA.tbC1_28.Text = fIn.ReadLine
                frmLA.tbC2_28.Text = fIn.ReadLine
                frmLA.tbC1_29.Text = fIn.ReadLine
                frmLA.tbC2_29.Text = fIn.ReadLine
                frmLA.tbC1_30.Text = fIn.ReadLine
                frmLA.tbC2_30.Text = fIn.ReadLine
                frmLA.tbC1_31.Text = fIn.ReadLine
                frmLA.tbC2_31.Text = fIn.ReadLine
                frmLA.tbC1_32.Text = fIn.ReadLine
                frmLA.tbC2_32.Text = fIn.ReadLine
                frmLA.tbC1_33.Text = fIn.ReadLine
                frmLA.tbC2_33.Text = fIn.ReadLine
                frmLA.tbC1_34.Text = fIn.ReadLine
                frmLA.tbC2_34.Text = fIn.ReadLine
                frmLA.tbC1_35.Text = fIn.ReadLine
                frmLA.tbC2_35.Text = fIn.ReadLine

            Catch ex As Exception
                runfehler = 154
                MsgBox("Fehler: " + strModProc + ex.GetType.Name + " / " + ex.Message)
            End Try

            Try
                ' Closing has its own Try. A failure here gives 155 and also prevents the result
                ' from becoming 0.
                fIn.Close()
                ' This is the only place the result becomes 0; a code 151 to 154 set above stays.
                If runfehler = -1 Then runfehler = 0
            Catch ex As Exception
                runfehler = 155
                MsgBox("Fehler: " + strModProc + ex.GetType.Name + " / " + ex.Message)
            End Try

        End If



        ' Channel names and trigger images are pushed to the form only after every read stage
        ' succeeded.
        If runfehler = 0 Then

            For i = 0 To maxChannels
                Dim ctl As Control
                ' Controls are found by scanning for the name tbCh_ plus the index. A channel with
                ' no matching control is simply skipped.
                For Each ctl In frmLA.TableLayoutPanel1.Controls
                    If (ctl.Name = "tbCh_" + i.ToString) Then
                        ctl.Text = lines(i).description
                    End If
                Next

            Next

            ' Without FTDIok the loaded sample time is discarded: myTime becomes 1 and the combo
            ' box is not touched.
            If FTDIok Then
                frmLA.tsbTime.SelectedIndex = myTime
            Else
                myTime = 1
            End If


            Try

                Dim myPic As Bitmap = Nothing

                For i = 0 To maxChannels

                    ' Each pass starts from KEIN, so any code other than U, O, B, S, F or X shows
                    ' that image. trigger1 maps to the first image set and trigger2 to the second.
                    myPic = My.Resources.KEIN
                    Select Case trigger1(i)
                        Case "U"c
                            myPic = My.Resources.UntenBlau
                        Case "O"c
                            myPic = My.Resources.ObenBlau
                        Case "B"c
                            myPic = My.Resources.BeideBlau
                        Case "S"c
                            myPic = My.Resources.SteigBlau
                        Case "F"c
                            myPic = My.Resources.FallBlau
                        Case "X"c
                            myPic = My.Resources.EgalBlau
                    End Select

                    Dim ctl As Control
                    For Each ctl In frmLA.TableLayoutPanel1.Controls
                        If (ctl.Name = "pbTR1_" + i.ToString) Then
                            ' This is an implicit cast. A control with this name that is not a
                            ' PictureBox throws, which yields 156 and leaves the remaining
                            ' channels unchanged.
                            Dim ctlPB As PictureBox = ctl
                            ctlPB.Image = myPic
                        End If
                    Next

                    myPic = My.Resources.KEIN
                    Select Case trigger2(i)
                        Case "U"c
                            myPic = My.Resources.UntenRot
                        Case "O"c
                            myPic = My.Resources.ObenRot
                        Case "B"c
                            myPic = My.Resources.BeideRot
                        Case "S"c
                            myPic = My.Resources.SteigRot
                        Case "F"c
                            myPic = My.Resources.FallRot
                        Case "X"c
                            myPic = My.Resources.EgalRot
                    End Select

                    For Each ctl In frmLA.TableLayoutPanel1.Controls
                        If (ctl.Name = "pbTR2_" + i.ToString) Then
                            Dim ctlPB As PictureBox = ctl
                            ctlPB.Image = myPic
                        End If
                    Next
                Next
            Catch ex As Exception
                runfehler = 156
                MsgBox("Fehler: " + strModProc + ex.GetType.Name + " / " + ex.Message)
            End Try

        End If


        Return runfehler

    End Function

    ''' <summary>
    ''' dtConfig and the tables dtTriggArr, dtLines, dtCVal1 and dtCVal2 in dsConfig must be loaded
    ''' before this call. A missing column or a failed conversion throws out to the caller.
    ''' </summary>
    Private Function Open0905131(ByVal vers As String, ByVal fnXsd As String, ByVal fnXml As String, _
                                   ByRef conf As LAdll.LA_Configuration, ByRef hwi As LAdll.LA_HWInfo, ByRef scrollValue As Long) As Integer

        Dim i As Integer

        Dim retError As Integer = 0

        ' Each row overwrites the same targets, so with several rows the last one wins. With no
        ' rows, conf, hwi and scrollValue keep their old values.
        For Each dRowC As DataRow In dtConfig.Rows

            frmLA.tsbDevice.SelectedIndex = dRowC.Item("deviceId")
            myZoom = dRowC.Item("zoomstate")
            myScalX = dRowC.Item("scalx")

            ' screenLen may be DBNull, and in that case myScreenLen is set to Nothing rather than
            ' converting the null.
            If dRowC.Item("screenLen") IsNot DBNull.Value Then
                myScreenLen = dRowC.Item("screenLen")
            Else
                myScreenLen = Nothing
            End If


            scrollValue = dRowC.Item("scrollbarValue")
            conf.pretrigger = dRowC.Item("pretrigger")
            conf.sample_intern_extern = dRowC.Item("clocktype")
            ' Unlike OpenConfig, the sample clock is applied to both the combo box and myTime with
            ' no FTDIok check.
            frmLA.tsbTime.SelectedIndex = dRowC.Item("sampleClock")
            myTime = dRowC.Item("sampleClock")


            myTriggPos = dRowC.Item("triggPos")


            myTrigg1Pos = dRowC.Item("trigg1Pos")
            myTrigg2Pos = dRowC.Item("trigg2Pos")


            ' Both trigger activity flags are cleared whatever the stored data holds.
            myTrigg1IsActive = False
            myTrigg2IsActive = False


            conf.trigger_ignore = dRowC.Item("ignoreTrigger")
            conf.trigger_Helper0 = dRowC.Item("helper1")
            conf.trigger_Helper1 = dRowC.Item("helper2")
            conf.trigger_Selection0 = dRowC.Item("selection1")
            conf.trigger_Selection1 = dRowC.Item("selection2")
            conf.trigger_Counter0 = dRowC.Item("counter")

            hwi.bytes_per_sample = dRowC.Item("bytesPerSample")
            hwi.samples_max = dRowC.Item("samplesMax")
            hwi.channel_max = dRowC.Item("channelMax")
            hwi.version = dRowC.Item("hwVersion")
            hwi.adress_mask = dRowC.Item("addressMask")
        Next

        dtTriggArr = dsConfig.Tables("dtTriggArr")
        For Each dRowC As DataRow In dtTriggArr.Rows
            ' The id column is the array index, so rows may come in any order. Indices with no row
            ' keep their previous values, and an id outside the array bounds throws.
            i = dRowC.Item("id")
            If dRowC.Item("value") IsNot DBNull.Value Then
                ' A DBNull value becomes 0, so conf.triggArr never receives a database null.
                conf.triggArr(i) = dRowC.Item("value")
            Else
                conf.triggArr(i) = 0
            End If
        Next


        dtLines = dsConfig.Tables("dtLines")
        For Each dRowC As DataRow In dtLines.Rows
            i = dRowC.Item("id")
            lines(i).description = dRowC.Item("description")
            lines(i).signal = dRowC.Item("signal")
            trigger1(i) = dRowC.Item("trigger1")
            trigger2(i) = dRowC.Item("trigger2")
            ' multi, special and type are reset to fixed defaults, while connected comes from the
            ' row.
            lines(i).multi = False
            lines(i).connected = dRowC.Item("connected")
            lines(i).special = False
            lines(i).type = ""
        Next


        dtCVal1 = dsConfig.Tables("dtCVal1")
        dtCVal2 = dsConfig.Tables("dtCVal2")

        For Each dRowC1 As DataRow In dtCVal1.Rows
            i = dRowC1.Item("id")
            If dRowC1.Item("value") IsNot DBNull.Value Then
                ' A DBNull value becomes an empty string. As with the trigger array, the id column
                ' selects the element.
                cval1(i) = dRowC1.Item("value")
            Else
                cval1(i) = ""
            End If
        Next

        For Each dRowC2 As DataRow In dtCVal2.Rows
            i = dRowC2.Item("id")
            If dRowC2.Item("value") IsNot DBNull.Value Then
                cval2(i) = dRowC2.Item("value")
            Else
                cval2(i) = ""
            End If
        Next

        ' retError is never changed, so any return from this function is 0. Failures only surface
        ' as exceptions.
        Return retError

    End Function


End Module
