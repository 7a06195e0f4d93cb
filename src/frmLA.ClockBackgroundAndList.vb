' Handles the analyzer form's clock source switch, view background colour, device rescan and the
' channel table shown on the second tab. The external clock handler writes the clock mode into the
' shared configuration, reopens the device and reloads its list of sample rates into timArr and
' the tsbTime combobox. The two colour handlers recolour pbView and store the choice in COL.txt in
' the startup folder. Entering the tab builds one placeholder row per visible sample, then
' overwrites cells from LA.logiData runs and from LA.ipInfo decoded values. Every call on myLA in
' this part runs inside SyncLock myLA.
Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

#Region "Properties"

#End Region

#Region "Menus"

    Private Sub ExternalClockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExternalClockToolStripMenuItem.Click
        '-----------------------------------------------------------
        'Clock setting
        '-----------------------------------------------------------
        Dim myRet As Integer
        Dim myFunct As String = "InternalClockToolStripMenuItem_Click: frmLA"

        ' The internal item is unchecked only when the external item ends up checked, so the two
        ' act as a pair; this happens before the FTDIok test, so the menu state changes even when
        ' the device is not usable.
        If ExternalClockToolStripMenuItem.Checked Then
            InternalClockToolStripMenuItem.Checked = False
        End If

        If Not FTDIok Then Return
        LA.OutputDebugString("ExternalClockToolStripMenuItem_Click")

        Dim j As Integer
        Dim i As Integer
        Dim myReturn As Integer
        Dim s As String

        ' The mode flag is changed under the lock on myLA, and the device is then closed and
        ' reopened so that it runs in the new clock mode.
        SyncLock myLA
            LA.myLAConf.sample_intern_extern = 1
        End SyncLock
        myLA.close()

        myReturn = -1
        myReturn = myLA.open()
        ' The application exits only when open fails and devArr(0).value is nonzero; a failed open
        ' with a zero value carries on.
        If myReturn <> 0 And devArr(0).value <> 0 Then
            Application.Exit()
            Return
        End If

        ToolStripLabel2.Text = My.Resources.LAStrings.strClock
        myReturn = -1
        s = ""

        '----------------------------------
        'Delete combobox with frequencies
        '----------------------------------
        tsbTime.SelectedIndex = -1
        ' The combobox and every timArr entry from 0 to maxTimes are cleared, so no rate from the
        ' previous clock mode stays listed.
        tsbTime.Items.Clear()
        For i = 0 To maxTimes
            timArr(i).freq = 0
            timArr(i).sc = 0
            timArr(i).str = ""
        Next

        SyncLock myLA

            ' The first query returns the number of rate entries; zero, or a count above maxTimes,
            ' ends the application because the table cannot be filled.
            myRet = myLA.getParams(1, 0, 0, s, 0)
            If myRet = 0 Then
                myReturn = 571
                ErrHandler(myReturn, myFunct, False, "")
                Application.Exit()
                Return
            ElseIf myRet > maxTimes Then
                myReturn = 572
                ErrHandler(myReturn, myFunct, False, "")
                Application.Exit()
                Return
            End If

            For i = 0 To myRet - 1
                timArr(i).str = ""
                ' Each entry query returns the value stored in sc and fills s with text; a result
                ' of zero or less, or one from 2610 to 2613, counts as failure.
                myReturn = myLA.getParams(1, 1, i, s, 100)
                If myReturn <= 0 Or (myReturn >= 2610 And myReturn <= 2613) Then
                    myReturn = 573
                    ErrHandler(myReturn, myFunct, False, "")
                    Application.Exit()
                    Return
                End If
                timArr(i).sc = myReturn
                ' The label is the text before the first null char, and j must be at least 1; for
                ' example "1 MHz" followed by ChrW(0) gives j = 5 and the label "1 MHz", while a
                ' leading null or no null at all ends the application.
                j = s.IndexOf(ChrW(0)) 'Trennungsnull
                If j >= 1 Then
                    timArr(i).str = s.Substring(0, j)
                Else
                    myReturn = 574
                    ErrHandler(myReturn, myFunct, False, "")
                    Application.Exit()
                    Return
                End If
                ' freq = 1 marks the entry as filled; entries past myRet keep freq = 0 from the
                ' reset above.
                timArr(i).freq = 1
                '---------------------------------
                'Combobox mit Frequenzen (anzeigen)
                '---------------------------------
                tsbTime.Items.Add(timArr(i).str)
            Next
            ' Index 0 always exists here because the count check above guarantees at least one
            ' entry.
            tsbTime.SelectedIndex = 0

        End SyncLock

    End Sub

    Private Sub BackgroundViewBlackToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackgroundViewBlackToolStripMenuItem.Click
        '--------------
        'Farbe setzen
        '--------------
        Dim myOrg As String
        Dim myFunct As String = "BackgroundViewBlackToolStripMenuItem_Click"

        LA.OutputDebugString("InternalClockToolStripMenuItem_Click")

        ' The previous colour is kept so that pbView is repainted and the file rewritten only when
        ' the choice actually changes.
        myOrg = myColour

        If BackgroundViewBlackToolStripMenuItem.Checked = True Then
            BackgroundViewWhiteToolStripMenuItem.Checked = False
            myColour = "bl"
        End If

        If myColour <> myOrg Then
            pbView.BackColor = Color.Black
            pbView.Refresh()
            '-----------------
            'Datei neu schreiben
            '-----------------
            Dim myIniFile As String = Application.StartupPath & "\COL.txt"
            Dim myRet As Integer

            If myIniFile <> "" Then
                myRet = 0
                ' The file is overwritten, not appended, so it holds only the two-letter code "bl"
                ' or "wh".
                My.Computer.FileSystem.WriteAllText(myIniFile, myColour, False)
                If myRet <> 0 Then
                    myRet = 1010
                    ErrHandler(myRet, myFunct, False, "")
                End If
            Else
                myRet = 1011
                ErrHandler(myRet, myFunct, False, "")
            End If
        End If

    End Sub

    Private Sub BackgroundViewWhiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackgroundViewWhiteToolStripMenuItem.Click
        '--------------
        'Farbe setzen
        '--------------
        Dim myOrg As String
        Dim myFunct As String = "BackgroundViewWhiteToolStripMenuItem_Click"

        LA.OutputDebugString("BackgroundViewWhiteToolStripMenuIte_Click")

        ' Same flow as the black handler: the file and the view change only when the code differs
        ' from the stored one.
        myOrg = myColour

        If BackgroundViewWhiteToolStripMenuItem.Checked = True Then
            BackgroundViewBlackToolStripMenuItem.Checked = False
            myColour = "wh"
        End If

        If myColour <> myOrg Then
            pbView.BackColor = Color.White
            pbView.Refresh()
            '---------------------------
            'Rewrite COL-file
            '---------------------------
            Dim myIniFile As String = Application.StartupPath & "\COL.txt"
            Dim myRet As Integer

            If myIniFile <> "" Then
                myRet = 0
                My.Computer.FileSystem.WriteAllText(myIniFile, myColour, False)
                If myRet <> 0 Then
                    myRet = 1010
                    ErrHandler(myRet, myFunct, False, "")
                End If
            Else
                myRet = 1011
                ErrHandler(myRet, myFunct, False, "")
            End If
        End If

    End Sub


#End Region

#Region "Buttons"

    Private Sub tsbRefreshDevice_Click(sender As Object, e As EventArgs) Handles tsbRefreshDevice.Click
        '--------------------------
        'Find new device via USB
        '--------------------------
        Dim myFunct As String = "tsbRefreshDevice_Click"
        Dim myBoolean As Boolean

        SyncLock myLA
            ' The rescan runs under the same lock as the clock handler, so it cannot overlap a
            ' close and reopen.
            myBoolean = myLA.refreshDevices(False)
        End SyncLock

    End Sub

#End Region

#Region "DataGridView"

    Private Sub TabPage2_Enter(sender As Object, e As EventArgs) Handles TabPage2.Enter
        '---------------------------------------------
        'Display values in the DataGridView
        '---------------------------------------------
        Dim myFunct As String = "TabPage2_Enter"

        Dim myBegin As Long
        Dim z As Long
        Dim myLineDGV As Integer
        Dim val(36) As String
        Dim b As Boolean()
        Dim mystr As String
        Dim myLen As Integer
        Dim mySampleCount As Long
        Dim mySample As Long
        Dim myNewLen As Long
        Dim myList As Object
        Dim myCurrentCase As Integer
        Dim j As Long

        ' Initial cell text per channel: special lines get "INV", unconnected lines a blank, and
        ' multi lines "0", which wins over the other two because it is assigned last; all other
        ' lines get 0, which becomes "0" in the String array.
        For z = 0 To 35
            val(z) = 0
            If lines(z).special Then
                val(z) = "INV"
            ElseIf Not lines(z).connected Then
                val(z) = " "
            End If
            If lines(z).multi Then
                val(z) = "0"
            End If
        Next

        myList = New List(Of clsGD)()

        ' One row per sample of the visible window, capped at the samples left after tMin. For
        ' example, tMin = 0, tMax = 1000 and myZoom = 2 give 500, and the loop then makes 501
        ' rows.
        mySampleCount = (LA.tMax - LA.tMin) / myZoom
        If mySampleCount > (LA.myHWInfo.samples_max - LA.tMin) Then mySampleCount = LA.myHWInfo.samples_max - LA.tMin
        For z = 0 To mySampleCount
            Try
                ' Each row's time label comes from computeTime, taken relative to the trigger
                ' position.
                myList.Add(New clsGD(computeTime(LA.tMin - myTriggPos + z), val(0), val(1), val(2), val(3), val(4), val(5), val(6), val(7), _
                                     val(8), val(9), val(10), val(11), val(12), val(13), val(14), val(15), val(16), val(17), val(18), _
                                     val(19), val(20), val(21), val(22), val(23), val(24), val(25), val(26), val(27), val(28), val(29), _
                                     val(30), val(31), val(32), val(33), val(34), val(35)))
            Catch ex As Exception
                MsgBox(myFunct & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
            End Try
        Next
        ' The bound list only supplies the empty rows; the passes below overwrite cells by row
        ' index.
        dgvChannels.DataSource = myList 'Füllen nur empty

        myCurrentCase = -1
        ' b marks channels already finished: when the run sequence moves to another channel, the
        ' previous one is flagged and later runs for it are skipped, so each channel's runs are
        ' expected to be consecutive.
        ReDim b(maximumNumberOfChannels)
        For z = 0 To maximumNumberOfChannels - 1
            b(z) = False
        Next
        For z = 0 To LA.anzLogiData - 1

            ' The run's channel is mapped through lines(...).signal to a grid line, whose column
            ' is myLineDGV + 1 because column 0 holds the time.
            myLineDGV = lines(LA.logiData(z).channel).signal

            If Not lines(myLineDGV).multi And Not lines(myLineDGV).special And lines(myLineDGV).connected Then
                mystr = ""
                If (myCurrentCase <> myLineDGV) Then
                    mySample = 0
                    If myCurrentCase > -1 Then
                        b(myCurrentCase) = True
                    End If
                End If

                myLen = LA.logiData(z).len
                ' Value codes become cell text: 1 gives "0", 2 gives "1", and 3 to 5 give the same
                ' digit; any other code leaves an empty string.
                Select Case LA.logiData(z).value
                    Case 1
                        mystr = "0"
                    Case 2
                        mystr = "1"
                    Case 3
                        mystr = "3"
                    Case 4
                        mystr = "4"
                    Case 5
                        mystr = "5"
                End Select
                Try
                    If Not b(myLineDGV) Then
                        ' Run positions are cumulative lengths scaled by zoom and clipped to the
                        ' screen; with mySample = 100, myLen = 50 and myZoom = 2, rows 50 to 75
                        ' are filled.
                        myNewLen = (mySample + myLen) / myZoom
                        If myNewLen >= basics.myScreenLen Then myNewLen = basics.myScreenLen - 1
                        For j = mySample / myZoom To myNewLen
                            If j <= dgvChannels.Rows.Count - 1 Then
                                If myLen <> 0 Then dgvChannels.Rows(j).Cells(myLineDGV + 1).Value = mystr
                            End If
                        Next
                    End If
                Catch ex As Exception
                    MsgBox(myFunct & ": " & ex.GetType.Name & " / " & ex.Message & "(1)")
                    Exit For
                End Try

            End If
            ' The position advances for every run, including runs on multi, special or unconnected
            ' lines that were not written.
            mySample = mySample + myLen
            myCurrentCase = myLineDGV
        Next

        myCurrentCase = -1
        For z = 0 To maximumNumberOfChannels - 1
            b(z) = False
        Next

        ' Second pass: decoded values (hex text) go into column myLineDGV, where myLineDGV - 1 is
        ' the line itself, each with its own start and length.
        For z = 0 To LA.anzIpInfo - 1 'Spezialzeilen myBegin eintragen
            myLineDGV = lines(LA.ipInfo(z).ipChannel).signal + 1
            mystr = ""

            If (myCurrentCase <> myLineDGV) Then
                mySample = 0
                If myCurrentCase > -1 Then
                    b(myCurrentCase) = True
                End If
            End If

            myBegin = LA.ipInfo(z).nStart
            myLen = LA.ipInfo(z).nLength
            mystr = LA.ipInfo(z).ipValue 'Hex-Wert
            myNewLen = myLen

            '----------------
            'Zoom korrigieren (tMix tMax)
            '----------------
            If myZoom < 1 Then
                If myBegin < LA.tMin Then 'start vor Fensterbeginn fensterbegin myBegin auf neu anzeigen
                    myNewLen = myLen
                    myBegin = 0

                ElseIf myBegin >= LA.tMin And (myBegin + myLen) < LA.tMax Then 'start und Ende im Fenster    
                    myNewLen = myLen
                    myBegin = myBegin - LA.tMin

                ElseIf (myBegin + myLen) >= LA.tMax And myBegin < LA.tMax Then 'ende nach fenster und start vor fensterende
                    myNewLen = LA.tMax - myBegin
                    myBegin = myBegin - LA.tMin

                ElseIf myBegin * myZoom > LA.tMax Then 'start nach fensterende
                    myNewLen = 0
                End If
            Else
                If myBegin < LA.tMin Then 'start vor Fensterbeginn fensterbegin myBegin auf neu anzeigen
                    myNewLen = myLen
                    myBegin = 0

                ElseIf myBegin >= LA.tMin And (myBegin + myLen) < LA.tMax Then 'start und Ende im Fenster    
                    myNewLen = myLen
                    myBegin = myBegin - LA.tMin

                ElseIf (myBegin + myLen) >= LA.tMax And myBegin < LA.tMax Then 'ende nach fenster und start vor fensterende
                    myNewLen = LA.tMax - myBegin
                    myBegin = myBegin - LA.tMin

                ElseIf myBegin > LA.tMax Then 'start nach fensterende
                    myNewLen = 0
                End If
            End If

            ' Negative lengths become zero, and segments that reach past samples_max - tMin are
            ' dropped.
            If myNewLen < 0 Then myNewLen = 0
            If myBegin + myNewLen >= LA.myHWInfo.samples_max - LA.tMin Then myNewLen = 0
            myLen = myNewLen

            Try
                ' The gap from the end of the previous segment up to this start is filled with
                ' "INV" on special lines and "0" otherwise.
                For j = mySample To (myBegin - 1)
                    If lines(myLineDGV - 1).special Then
                        If j <= dgvChannels.Rows.Count - 1 Then
                            dgvChannels.Rows(j).Cells(myLineDGV).Value = "INV"
                        End If
                    Else
                        If j <= dgvChannels.Rows.Count - 1 Then
                            dgvChannels.Rows(j).Cells(myLineDGV).Value = "0"
                        End If
                    End If
                Next
            Catch ex As Exception
                MsgBox(myFunct & ": " & ex.GetType.Name & " / " & ex.Message & "(2)")
                Exit For
            End Try

            Try
                ' The segment fills rows from myBegin to myBegin + myLen inclusive, capped at
                ' myScreenLen - 1, and only while the channel is not yet flagged as finished.
                myNewLen = myBegin + myLen
                If myNewLen >= basics.myScreenLen Then myNewLen = basics.myScreenLen - 1

                For j = myBegin To myNewLen
                    If Not b(myLineDGV) Then
                        If j <= dgvChannels.Rows.Count - 1 Then dgvChannels.Rows(j).Cells(myLineDGV).Value = mystr
                    End If
                Next
            Catch ex As Exception
                MsgBox(myFunct & ": " & ex.GetType.Name & " / " & ex.Message & "(3)")
                Exit For
            End Try

            ' The next gap starts one row after this segment's last row.
            mySample = (myBegin + myLen + 1)
            myCurrentCase = myLineDGV
        Next

        dgvChannels.Refresh()

    End Sub

#End Region

    Private Sub frmLA_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel

    End Sub

End Class
