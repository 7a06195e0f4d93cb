' Paints the decoded-value rows of the view and handles the form's paint, close, click, activate
' and text-box events. pbView_Paint calls paintLineal, paintBinary and paintSpecial in that order
' on the same Graphics, so later layers draw over earlier ones. It then takes the lock on myLA and
' places the title, trigger and marker labels from LA's window. Horizontally, the painters here
' map a sample index to a pixel as x = (sample - LA.tMin) * myZoom, and vertically a row to y = 30
' + (row - VScrollBar1.Value) * 20. FormClosing can save data and configuration and can cancel the
' close, and FormClosed then ends the application.
Imports Microsoft.VisualBasic.ControlChars
Imports System.Windows.Forms
Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

#Region "Decl"
#End Region

#Region "Paint"

#Region "paintSpecial"
    ''' <summary>
    ''' Draws the decoded values of connected channels flagged special or multi as boxes with text,
    ''' with baselinePen drawn as the baseline between values.
    ''' </summary>
    Private Sub paintSpecial(ByVal gr As System.Drawing.Graphics)
        Dim specialChannel As Integer
        Dim curPen As Pen
        Dim curColour As Color
        Dim aliasCh As String
        Dim aliasChLast As String
        Dim aliasChNext As String
        Dim curStart As Long
        Dim curLength As Long
        ' Only this font and baselinePen are created here, and only they are disposed at the end
        ' of the method.
        Dim myFont As Font = New Font("Arial", 7)
        Dim curAliasCh As Integer
        Dim linesCtr As Integer
        Dim i As Long
        Dim offset As Integer
        Dim specText As String
        Dim specType As Integer
        Dim curLengthToDraw As Long
        Dim prevStart As Long
        Dim prevLength As Long
        Dim prevAliasCh As Integer
        Dim xEnd As Long
        Dim frmLAStartTime As Date
        Dim frmLADurTime As TimeSpan
        Dim accWidth As Single
        Dim yCh As Single
        Dim yChLast As Single

        Dim fctName As String = "frmLA: paintSpecial"

        Dim baselinePen As Pen = New Pen(Color.Aqua)

        ' The start time is used only to work out frmLADurTime when painting ends.
        frmLAStartTime = Now

        ' scroll?
        offset = VScrollBar1.Value

        Try
            accWidth = 0
            ' With no decoded entries, only the S, C and A modes get a bare baseline across the
            ' full width for each connected special row, so the row is not left blank.
            If LA.anzIpInfo = 0 And (myMode = "S" Or myMode = "C" Or myMode = "A") Then
                For i = 0 To maxChannelsDefault
                    If i <= noOfChannelsDefault AndAlso (lines(i).special And lines(i).connected) Then
                        ' Example: channel 5 with the scroll bar at 2 gives y = 30 + 3 * 20 = 90.
                        yCh = 30 + (i - offset) * 20
                        ' A row is drawn only when its lower box edge (y + 6) is above the
                        ' horizontal scroll bar's bottom, measured from Panel0's top, less a
                        ' 20-pixel margin.
                        If yCh + 6 < HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20 Then
                            gr.DrawLine(baselinePen, accWidth, yCh, (LA.myHWInfo.samples_max - LA.tMin) * myZoom, yCh)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(fctName & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
        End Try

        ' These values carry state from one decoded entry to the next on the same row: the last
        ' value, the pixel start and length of the last box, and which row it was on. "INVALID"
        ' marks that no value has been drawn yet.
        aliasChLast = "INVALID"
        aliasChNext = "INVALID"
        prevStart = 0
        prevLength = 0
        prevAliasCh = -1
        accWidth = 0

        Try
            For linesCtr = 0 To maxChannelsDefault
                If linesCtr <= noOfChannelsDefault Then
                    ' Each row scans every decoded entry and keeps those whose ipChannel equals
                    ' the row's signal. The entries are taken in array order, so box merging and
                    ' gap lines depend on entries of one channel being stored in time order.
                    For i = 0 To LA.anzIpInfo - 1
                        If lines(linesCtr).signal = LA.ipInfo(i).ipChannel Then
                            specialChannel = lines(linesCtr).signal
                            curAliasCh = LA.ipInfo(i).ipChannel
                            If curAliasCh <= noOfChannelsDefault AndAlso ((lines(linesCtr).special Or lines(linesCtr).multi) And lines(linesCtr).connected) Then
                                yCh = 30 + (linesCtr - offset) * 20
                                If yCh + 6 < HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20 Then
                                    If lines(linesCtr).special Or lines(linesCtr).multi Then
                                        curColour = Color.FromArgb(LA.ipInfo(i).ipColor)
                                        ' The box colour comes from the entry, not from the row,
                                        ' so entries on one row can differ in colour.
                                        curPen = mySpecialPen(LA.ipInfo(i).ipColor)
                                    End If

                                    ' new channel: finish the line of the previous one
                                    If linesCtr <> prevAliasCh Then
                                        If prevAliasCh <> -1 Then
                                            yChLast = 30 + (prevAliasCh - offset) * 20
                                            gr.DrawLine(baselinePen, curStart + curLength, yChLast, (LA.myHWInfo.samples_max - LA.tMin) * myZoom, yChLast)
                                        End If
                                        aliasChLast = "INVALID"
                                        aliasChNext = "INVALID"
                                        prevStart = 0
                                        prevLength = 0
                                        accWidth = 0
                                    End If

                                    ' From here on, curStart and curLength are turned from sample
                                    ' units into pixels relative to the left edge of the view.
                                    curStart = LA.ipInfo(i).nStart
                                    curLength = LA.ipInfo(i).nLength
                                    curLengthToDraw = curLength

                                    ' The cases are tested in order: the entry starts before the
                                    ' window, lies inside it, crosses tMax, or starts at or after
                                    ' tMax. When myZoom is below 1, the tests compare zoomed
                                    ' positions against tMin and tMax.
                                    If myZoom < 1 Then
                                        If curStart * myZoom < LA.tMin Then
                                            curLengthToDraw = CLng(curLength * myZoom)
                                            curStart = CLng((curStart - LA.tMin) * myZoom)
                                        ElseIf curStart * myZoom >= LA.tMin And (curStart + curLength) * myZoom < LA.tMax Then
                                            curLengthToDraw = CLng(curLength * myZoom)
                                            curStart = CLng((curStart - LA.tMin) * myZoom)
                                        ElseIf (curStart + curLength) * myZoom >= LA.tMax And curStart * myZoom < LA.tMax Then
                                            curLengthToDraw = CLng((LA.tMax - curStart) * myZoom)
                                            curStart = CLng((curStart - LA.tMin) * myZoom)
                                        ElseIf curStart * myZoom >= LA.tMax Then
                                            curLengthToDraw = 0
                                            curStart = CLng(LA.tMax * myZoom)
                                        End If
                                    Else
                                        ' Example with tMin = 100 and zoom 2: an entry at 90 with
                                        ' length 30 is cut at the left edge, giving x = 0 and a
                                        ' drawn length of (90 - 100 + 30) * 2 = 40. An entry at
                                        ' 150 with length 20 gives x = 100 and a length of 40.
                                        If curStart < LA.tMin Then
                                            curLengthToDraw = CLng((curStart - LA.tMin + curLength) * myZoom)
                                            curStart = 0
                                        ElseIf curStart >= LA.tMin And curStart + curLength < LA.tMax Then
                                            curLengthToDraw = CLng(curLength * myZoom)
                                            curStart = CLng((curStart - LA.tMin) * myZoom)
                                        ElseIf curStart + curLength >= LA.tMax And curStart < LA.tMax Then
                                            curLengthToDraw = CLng((LA.tMax - curStart) * myZoom)
                                            curStart = CLng((curStart - LA.tMin) * myZoom)
                                        ElseIf curStart >= LA.tMax Then
                                            curLengthToDraw = 0
                                            curStart = CLng(LA.tMax * myZoom)
                                        End If
                                    End If

                                    ' A box reaching the right edge, (samples_max - tMin) *
                                    ' myZoom, is shrunk to zero width. A negative length from the
                                    ' left cut is also forced to zero.
                                    If curStart + curLengthToDraw >= (LA.myHWInfo.samples_max - LA.tMin) * myZoom Then
                                        curLengthToDraw = 0
                                    End If
                                    If curLengthToDraw < 0 Then
                                        curLengthToDraw = 0
                                    End If
                                    ' curLength now holds the pixel width. This is the width later
                                    ' saved as prevLength for the gap test on the next entry.
                                    curLength = curLengthToDraw

                                    specText = LA.ipInfo(i).ipText
                                    specType = LA.ipInfo(i).ipType
                                    ' Values are compared as strings, so equal values are found by
                                    ' comparing their ToString text.
                                    aliasCh = LA.ipInfo(i).ipValue.ToString

                                    If i < LA.anzIpInfo - 1 Then
                                        aliasChNext = LA.ipInfo(i + 1).ipValue.ToString
                                    Else
                                        aliasChNext = ""
                                    End If
                                    ' This block sets the final look-ahead value. After the last
                                    ' entry, the next value is the control character ChrW(1),
                                    ' which a value is compared against to decide whether to draw
                                    ' a closing edge.
                                    If i < LA.anzIpInfo - 1 Then
                                        aliasChNext = LA.ipInfo(i + 1).ipValue.ToString
                                    Else
                                        aliasChNext = ChrW(1)
                                    End If

                                    ' value text
                                    If aliasCh <> "INVALID" AndAlso curStart + curLengthToDraw < (LA.myHWInfo.samples_max - LA.tMin) * myZoom Then
                                        If myColour = "bl" Then
                                            gr.DrawString(aliasCh, myFont, Brushes.White, curStart, yCh - 3)
                                        Else
                                            gr.DrawString(aliasCh, myFont, Brushes.Black, curStart, yCh - 3)
                                        End If
                                    End If

                                    ' When a value repeats, only the top and bottom edges are
                                    ' drawn, with no vertical edge between them. Consecutive equal
                                    ' values therefore look like one long box.
                                    If aliasChLast <> "INVALID" And aliasCh <> "INVALID" And aliasChLast = aliasCh Then
                                        If curLength > 0 Then
                                            gr.DrawLine(curPen, curStart, yCh - 6, curStart + curLength, yCh - 6)
                                            gr.DrawLine(curPen, curStart, yCh + 6, curStart + curLength, yCh + 6)
                                        End If
                                    ElseIf aliasChLast = "INVALID" And aliasCh <> "INVALID" Then
                                        gr.DrawLine(curPen, curStart, yCh - 6, curStart, yCh + 6)
                                        If curLength > 0 Then
                                            gr.DrawLine(curPen, curStart, yCh - 6, curStart + curLength, yCh - 6)
                                            gr.DrawLine(curPen, curStart, yCh + 6, curStart + curLength, yCh + 6)
                                            If aliasCh <> aliasChNext Then
                                                gr.DrawLine(curPen, curStart + curLength, yCh - 6, curStart + curLength, yCh + 6)
                                            End If
                                        End If
                                    ElseIf aliasChLast <> "INVALID" And aliasCh = "INVALID" Then
                                        If curLength > 0 Then
                                            gr.DrawLine(curPen, curStart, yCh - 6, curStart, yCh + 6)
                                            gr.DrawLine(baselinePen, curStart, yCh, curStart + curLength, yCh)
                                        End If
                                    ElseIf aliasChLast <> "INVALID" And aliasCh <> "INVALID" And aliasChLast <> aliasCh Then
                                        If lines(curAliasCh).special Then
                                            xEnd = curStart
                                            If curStart >= (LA.myHWInfo.samples_max - LA.tMin) * myZoom Then
                                                xEnd = CLng((LA.myHWInfo.samples_max - LA.tMin) * myZoom)
                                            End If
                                            If prevStart + prevLength < xEnd Then
                                                gr.DrawLine(baselinePen, prevStart + prevLength, yCh, xEnd, yCh)
                                            End If
                                        End If
                                        If curLength > 0 Then
                                            gr.DrawLine(curPen, curStart, yCh - 6, curStart, yCh + 6)
                                            gr.DrawLine(curPen, curStart, yCh - 6, curStart + curLength, yCh - 6)
                                            gr.DrawLine(curPen, curStart, yCh + 6, curStart + curLength, yCh + 6)
                                        End If
                                    End If

                                    ' The right edge is drawn whenever the following entry carries
                                    ' a different value, so each run of equal values ends with a
                                    ' closing edge.
                                    If aliasCh <> aliasChNext Then
                                        gr.DrawLine(curPen, curStart + curLength, yCh - 6, curStart + curLength, yCh + 6)
                                    End If

                                    ' gap to the previous value
                                    If prevStart + prevLength < curStart Then
                                        gr.DrawLine(baselinePen, prevStart + prevLength, yCh, curStart, yCh)
                                    End If

                                    ' last entry: line up to the end
                                    If i = LA.anzIpInfo - 1 AndAlso curLength > 0 Then
                                        xEnd = curStart + curLength
                                        If curStart + curLength >= (LA.myHWInfo.samples_max - LA.tMin) * myZoom Then
                                            xEnd = CLng((LA.myHWInfo.samples_max - LA.tMin) * myZoom)
                                        End If
                                        gr.DrawLine(myPen(curAliasCh), xEnd, yCh, (LA.myHWInfo.samples_max - LA.tMin) * myZoom, yCh)
                                        gr.DrawLine(baselinePen, xEnd, yCh, (LA.myHWInfo.samples_max - LA.tMin) * myZoom, yCh)
                                    End If
                                End If

                                ' The carried state is updated for every matching entry, even when
                                ' the row is scrolled out of view. This keeps the merge and gap
                                ' decisions consistent for the entries that follow.
                                aliasChLast = LA.ipInfo(i).ipValue.ToString
                                prevAliasCh = linesCtr
                                prevStart = curStart
                                prevLength = curLength
                                accWidth += curLength
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            MsgBox(fctName & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
        End Try

        ' The elapsed paint time is computed here but is not shown or returned by this method.
        frmLADurTime = Now.Subtract(frmLAStartTime)
        myFont.Dispose()
        baselinePen.Dispose()
    End Sub
#End Region

#End Region

#Region "Events"
#Region "pbview_Paint"
    ''' <summary>
    ''' Repaints the view in layers, then places the file name in the title and moves the trigger
    ''' and marker labels to match the current window and zoom.
    ''' </summary>
    Private Sub pbView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbView.Paint

        Dim fctName As String = "frmLA: pbView_paint"
        Dim myGr As Graphics


        myGr = e.Graphics

        ' Nothing is painted until myLA exists, because all the painters and labels read LA state.
        If myLA Is Nothing Then
            Exit Sub
        End If

        ' paint lineal:
        paintLineal(myGr)

        paintBinary(myGr)

        paintSpecial(myGr)

        Dim ftemp As String = ""


        ' The title and label updates run while holding the lock on myLA. Other code locking the
        ' same object cannot change LA's window during this update.
        SyncLock myLA

            ' Labels are updated only once a capture with a nonzero sample count exists.
            If LA.myHWInfo.samples_max <> 0 Then
                ' new: 20.12.2007
                Try
                    ' Without a file name, the title shows Default.la in the application's
                    ' start-up folder.
                    If myFileName = "" Then
                        ftemp = Application.StartupPath & "\Default.la"
                    Else
                        ftemp = myFileName
                    End If

                Catch ex As Exception
                    MsgBox(fctName & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
                End Try


                Try
                    ' The part of the title before " :   " is kept and the file name after it is
                    ' replaced. Example: "LA :   a.la" becomes "LA :   b.la". If the separator is
                    ' at index 0 or missing, the name is appended instead.
                    If Me.Text.IndexOf(" :   ") > 0 Then
                        Me.Text = Me.Text.Substring(0, Me.Text.IndexOf(" :   ")) & " :   " & ftemp
                    Else
                        Me.Text = Me.Text & " :   " & ftemp
                    End If
                Catch ex As Exception
                    MsgBox(fctName & ": " & ex.GetType.Name & " / " & ex.Message & "(1)")
                End Try


                Try
                    ' Example: trigger at 500, tMin 400, zoom 0.5 gives x = 50 inside the panel.
                    ' The header and low labels are then placed at 50 plus Panel1's X position.
                    labTrigger.Left = (myTriggPos - LA.tMin) * myZoom

                    labHTrigger.Text = "T=0"
                    labHTrigger.Left = (myTriggPos - LA.tMin) * myZoom + Panel1.Location.X

                    labLTrigger.Left = (myTriggPos - LA.tMin) * myZoom + Panel1.Location.X

                    ' A trigger left of the window gives a label position before the panel's
                    ' start. All three trigger labels are then hidden together.
                    If (labHTrigger.Left < Panel1.Location.X) Then
                        labHTrigger.Visible = False
                        labLTrigger.Visible = False
                        labTrigger.Visible = False
                    Else
                        labHTrigger.Visible = True
                        labLTrigger.Visible = True
                        labTrigger.Visible = True
                    End If
                    labTrigger.Refresh()
                    labHTrigger.Refresh()
                    labLTrigger.Refresh()

                    If myTrigg1IsActive = True Then
                        labTrigger1.Left = ((myTrigg1Pos - LA.tMin) * myZoom)
                        ' The marker text shows the time from the trigger to the marker. It is
                        ' negative when the marker lies before the trigger.
                        labHTrigger1.Text = "M1=" & computeTime(myTrigg1Pos - myTriggPos)

                        ' The marker header label is right-aligned to the marker line by
                        ' subtracting its width. It is hidden only when it lies wholly left of the
                        ' panel.
                        labHTrigger1.Left = (myTrigg1Pos - LA.tMin) * myZoom + Panel1.Location.X - labHTrigger1.Width
                        labTrigger1.Visible = True

                        If labHTrigger1.Left + labHTrigger1.Width < Panel1.Location.X Then
                            labHTrigger1.Visible = False
                        Else
                            labHTrigger1.Visible = True
                        End If
                        labTrigger1.Refresh()
                        labHTrigger1.Refresh()
                    Else
                        labTrigger1.Visible = False
                        labHTrigger1.Visible = False
                        labTrigger1.Refresh()
                        labHTrigger1.Refresh()
                    End If

                    If myTrigg2IsActive = True Then
                        labTrigger2.Left = ((myTrigg2Pos - LA.tMin) * myZoom)
                        labHTrigger2.Text = "M2=" & computeTime(myTrigg2Pos - myTriggPos)

                        labHTrigger2.Left = (myTrigg2Pos - LA.tMin) * myZoom + Panel1.Location.X - labHTrigger2.Width
                        labTrigger2.Visible = True

                        If labHTrigger2.Left + labHTrigger2.Width < Panel1.Location.X Then
                            labHTrigger2.Visible = False
                        Else
                            labHTrigger2.Visible = True
                        End If
                        labTrigger2.Refresh()
                        labHTrigger2.Refresh()
                    Else
                        labTrigger2.Visible = False
                        labHTrigger2.Visible = False
                        labTrigger2.Refresh()
                        labHTrigger2.Refresh()
                    End If
                    ' The distance between the markers and its frequency are recomputed on every
                    ' paint, from the absolute position difference, whether or not the markers are
                    ' active.
                    txtTriggDiff.Text = computeTime(Math.Abs(myTrigg2Pos - myTrigg1Pos))
                    txtTriggDiffFreq.Text = computeFreq(Math.Abs(myTrigg2Pos - myTrigg1Pos))
                Catch ex As Exception
                    MsgBox(fctName & ": " & ex.GetType.Name & " / " & ex.Message & "(2)")
                End Try

            End If

        End SyncLock

        ' Keyboard focus is handed to the menu strip after every repaint.
        MenuStrip1.Focus()

    End Sub
#End Region

#Region "dgvChannels_CellFormatting"
    ''' <summary>
    ''' Returns early unless the column index is 2, the value is non-empty and lines(1) is not a
    ''' multi row. No formatting is applied on any path.
    ''' </summary>
    Private Sub dgvChannels_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvChannels.CellFormatting

        Dim fctName As String = "frmLA: dgvChannels_CellFormatting"

        If e Is Nothing Then
            Exit Sub
        End If

        Dim activeColumn As Integer

        ' column index of description is 1:
        activeColumn = 1

        If ((activeColumn) <> (e.ColumnIndex - 1)) Then
            Exit Sub
        End If

        ' wenn value ok
        If e.Value Is Nothing Then
            Exit Sub
        End If
        If e.Value.ToString().Length = 0 Then
            Exit Sub
        End If
        If lines(e.ColumnIndex - 1).multi = True Then
            Exit Sub
        End If

    End Sub
#End Region

#Region "tbCh_TextChanged"
    Private Sub tbCh_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCh_1.TextChanged, tbCh_0.TextChanged, tbCh_3.TextChanged, tbCh_2.TextChanged, tbCh_4.TextChanged, tbCh_5.TextChanged, tbCh_6.TextChanged, tbCh_7.TextChanged, tbCh_8.TextChanged, tbCh_9.TextChanged, tbCh_10.TextChanged, tbCh_11.TextChanged, tbCh_12.TextChanged, tbCh_13.TextChanged, tbCh_14.TextChanged, tbCh_15.TextChanged, tbCh_16.TextChanged, tbCh_17.TextChanged, tbCh_18.TextChanged, tbCh_19.TextChanged, tbCh_20.TextChanged, tbCh_21.TextChanged, tbCh_22.TextChanged, tbCh_23.TextChanged, tbCh_24.TextChanged, tbCh_25.TextChanged, tbCh_26.TextChanged, tbCh_27.TextChanged, tbCh_28.TextChanged, tbCh_29.TextChanged, tbCh_30.TextChanged, tbCh_31.TextChanged, tbCh_32.TextChanged, tbCh_33.TextChanged, tbCh_34.TextChanged, tbCh_35.TextChanged

        Dim fctName As String = "frmLA: tbCh_TextChanged"
        Dim myChannel As Integer
        Dim myError As Integer
        Dim myTB As TextBox
        Dim tbName As String

        myTB = CType(sender, TextBox)
        tbName = myTB.Name

        ' The channel number is read from the text box name after its fifth character. Example:
        ' "tbCh_12" gives "12". The scroll offset is then added, so with the scroll bar at 3 the
        ' text goes into lines(15).description.
        If IsNumeric(tbName.Substring(5)) Then
            myChannel = CType(tbName.Substring(5), Integer) + VScrollBar1.Value

            lines(myChannel).description = myTB.Text
        Else
            ' A text box whose name has no numeric suffix is reported as error 540, and no
            ' description is stored.
            myError = 540
            ErrHandler(myError, fctName, False, "")
        End If

    End Sub
#End Region

#Region "frmLA_Click"
    Private Sub frmLA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Focus()
    End Sub
#End Region

#Region "frmLA_FormClosed"
    ''' <summary>
    ''' Closing this form ends the whole application, including any other open forms.
    ''' </summary>
    Private Sub frmLA_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' das Programm beenden
        Dim fctName As String = "frmLA: frmLA_FormClosed"
        Application.Exit()
    End Sub
#End Region

#Region "frmLA_FormClosing"
    ''' <summary>
    ''' Asks to save unsaved data before closing. Yes saves the data and the configuration, No
    ''' closes without saving, and Cancel keeps the form open.
    ''' </summary>
    Private Sub frmLA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim fctName As String = "frmLA:FormClosing "
        Dim myDialog As MsgBoxResult
        Dim myError As Integer
        Dim confName As String
        Dim xmlName As String

        ' if file changed: ask to save
        ' but only if meaningful data are available:
        If IsNothing(datArr) Then
            Exit Sub
        End If
        If datArr.Length > 0 And isSaved = False Then
            myDialog = MsgBox(My.Resources.LAStrings.strQuestSave, MsgBoxStyle.YesNoCancel, My.Resources.LAStrings.strQuestion)
            If myDialog = vbYes Then
                If myFileName <> "" Then

                    ' A failed data or configuration save is reported and keeps the form open with
                    ' the data unsaved.
                    myDialog = SaveFile(myFileName)
                    If myDialog <> 0 Then
                        myError = 560
                        ErrHandler(myError, fctName, False, "")
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' Saving the configuration under the lock keeps LA.myLAConf and LA.myHWInfo
                    ' from changing while they are written.
                    SyncLock myLA
                        ' myConfFileName must contain ".conf". Both names are cut at its last
                        ' occurrence, so "run.conf" gives "run.xsd" and "run.xml". Without
                        ' ".conf", LastIndexOf returns -1 and Substring throws.
                        confName = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xsd"
                        xmlName = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xml"

                        myDialog = SaveConfigDS(confName, xmlName, LA.myLAConf, LA.myHWInfo)

                        If myDialog <> 0 Then
                            myError = 561
                            ErrHandler(myError, fctName, False, "")
                            e.Cancel = True
                            Exit Sub
                        Else
                            isSaved = True
                        End If
                    End SyncLock
                Else
                    ' dialog für Filename aufrufen
                    Me.SaveFileDialog1.FileName = "LA.la"
                    Me.SaveFileDialog1.InitialDirectory = Application.StartupPath
                    Me.SaveFileDialog1.Filter = "LA-Daten|*.la"
                    Try
                        If Me.SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                            Try
                                If Me.SaveFileDialog1.FileName <> "" Then
                                    ' Namen zurück:
                                    myFileName = Me.SaveFileDialog1.FileName

                                    myDialog = SaveFile(myFileName)
                                    If myDialog <> 0 Then
                                        myError = 562
                                        ErrHandler(myError, fctName, False, "")
                                        e.Cancel = True
                                        Exit Sub
                                    End If

                                    ' The configuration name is cut at the last ".la" in the path.
                                    ' Example: "run.la" gives "run.conf".
                                    myConfFileName = myFileName.Substring(0, myFileName.LastIndexOf(".la")) & ".conf"

                                    SyncLock myLA
                                        ' myConfFileName was just built to end in ".conf", so the
                                        ' cut always finds it. Example: "C:\d\run.la" gives
                                        ' "C:\d\run.conf", then "C:\d\run.xsd" and "C:\d\run.xml".
                                        confName = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xsd"
                                        xmlName = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xml"

                                        myDialog = SaveConfigDS(confName, xmlName, LA.myLAConf, LA.myHWInfo)
                                        If myDialog <> 0 Then
                                            myError = 563
                                            ErrHandler(myError, fctName, False, "")
                                            e.Cancel = True
                                            Exit Sub
                                        Else
                                            isSaved = True
                                        End If
                                    End SyncLock
                                End If

                            Catch ex As Exception
                                ' An exception while saving is shown in a message, but the close
                                ' is not cancelled, so the form closes anyway.
                                MsgBox("Fehler: " & fctName & ex.GetType.Name & " / " & ex.Message)
                            End Try
                        End If
                    Catch ex As Exception
                        MsgBox("Fehler:" & fctName & ex.GetType.Name & "/" & ex.Message)
                    End Try
                End If

            Else
                ' Choosing No leaves e.Cancel unset so the form closes. Any other answer, such as
                ' Cancel, stops the close.
                If myDialog = vbNo Then

                Else
                    e.Cancel = True
                End If

            End If
        End If

    End Sub
#End Region

#Region "frmLA_Activated"
    ''' <summary>
    ''' Each time the form becomes active, the background is set from myColour: black for "bl",
    ''' otherwise white. Refresh then repaints the view at once, which runs pbView_Paint again.
    ''' </summary>
    Private Sub frmLA_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim fctName As String = "frmLA: frmLA_Activated"

        If myColour = "bl" Then
            pbView.BackColor = Color.Black
        Else
            pbView.BackColor = Color.White
        End If
        Me.pbView.Refresh()

        MenuStrip1.Focus()
    End Sub
#End Region
#End Region

End Class
