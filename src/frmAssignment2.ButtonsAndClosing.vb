' Handles the OK, Cancel, activation, closing and help setup of a dialog that assigns a signal
' index, a description and special/connected flags to each channel line. Controls in
' TableLayoutPanel1 are found by a name prefix followed by the line number, such as cboCh3 or
' tbCh3. Activated fills those controls from the shared lines array, saveConfig writes them back
' into lines and the assignment matrix, and the configSaved and configChanged flags carry state
' between these handlers. OK saves and then refreshes the view on frmLA. Cancel undoes special
' settings and sets the flags so that closing asks nothing. FormClosing compares the combo boxes
' with assignment and offers to save.
Partial Public Class frmAssignment2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one value is held for every instance of this form.
    ''' </summary>
    Private Shared interprLoaded As Boolean = False
    ''' <summary>
    ''' Saves first, so the frmLA refresh below draws the new signals; a refresh failure is only
    ''' reported and does not stop the dialog from closing with OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim myName As String
        Dim result As Integer = -1
        myName = "frmAssignment2: btnOK_Click"

        ' Any non-zero result goes to ErrHandler, and the dialog still goes on to refresh and
        ' close.
        result = saveConfig()
        If result <> 0 Then
            ErrHandler(result, myName, False, "")
        End If

        Try
            ' Redraws frmLA from the position its scroll bar currently shows.
            frmLA.myLA.refreshData(frmLA.HScrollBar1.Value)
        Catch ex As Exception
            MsgBox(myName & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
        End Try

        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the dialog's controls into lines and rebuilds assignment, where assignment(line,
    ''' signal) is True for the signal chosen on that line. It returns the value set at its start,
    ''' so callers test it against 0.
    ''' </summary>
    Friend Function saveConfig() As Integer
        Dim myName As String
        Dim signalCode As Integer
        Dim v As Control
        Dim combo As ComboBox
        Dim suffix As String
        Dim line As Integer
        Dim channel As Integer
        myName = "frmAssignment2: saveConfig"
        saveConfig = 0

        ' Every flag is cleared first because the loop below only ever sets True. Without this, a
        ' signal that was dropped would stay marked. Only lines and channels up to both
        ' maxChannelsDefault and noOfChannelsDefault are touched.
        For line = 0 To maxChannelsDefault
            If line <= noOfChannelsDefault Then
                For channel = 0 To maxChannelsDefault
                    If channel <= noOfChannelsDefault Then
                        assignment(line, channel) = False
                    End If
                Next
            End If
        Next

        For line = 0 To maxChannelsDefault
            If line <= noOfChannelsDefault Then
                Try
                    ' Each combo's name is read from its sixth character on, so cboCh3 gives
                    ' suffix "3". A suffix that is not a number makes CInt throw. The Catch then
                    ' reports it, and the description for that line is not read either.
                    For Each v In Me.TableLayoutPanel1.Controls

                        If TypeOf v Is ComboBox Then
                            Combo = CType(v, ComboBox)
                            suffix = Combo.Name.Substring(5)

                            ' Example: if cboCh2 shows index 5, then lines(2).signal becomes 5 and
                            ' assignment(2, 5) becomes True.
                            signalCode = combo.SelectedIndex
                            If line = CInt(suffix) Then
                                lines(line).signal = signalCode
                                assignment(line, signalCode) = True
                            End If
                        End If
                    Next

                    ' The description comes from the text box with the matching name, tbCh plus
                    ' the line number.
                    For Each v In Me.TableLayoutPanel1.Controls
                        If v.Name = "tbCh" & line.ToString Then
                            lines(line).description = v.Text
                        End If
                    Next
                Catch ex As Exception
                    MsgBox(myName & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
                End Try
            End If
        Next

        ' Special or multi lines are forced to carry their own line number as signal, whatever
        ' their combo shows, and both trigger slots get "B"c. Their assignment flags are left as
        ' set above.
        For line = 0 To maxChannelsDefault
            If line <= noOfChannelsDefault Then
                If lines(line).special Or lines(line).multi Then
                    lines(line).signal = line
                    trigger1(line) = "B"c
                    trigger2(line) = "B"c
                End If
            End If
        Next

        ' Writes each line's flags and signal to the debugger output. The next loop writes
        ' assignment columns 0 to 15.
        For line = 0 To maxChannelsDefault
            If line <= noOfChannelsDefault Then
                OutputDebugString("Assignment: Kanal=" & line & "multi=" & lines(line).multi.ToString & " connected=" & lines(line).connected.ToString & " special=" & lines(line).special & " signal=" & lines(line).signal.ToString)
            End If
        Next

        For line = 0 To maxChannelsDefault
            If line <= noOfChannelsDefault Then
                OutputDebugString("Assignment: Kanal=" & line & ": 0=" & assignment(line, 0) & " 1=" & assignment(line, 1) & " 2=" & assignment(line, 2) & " 3=" & assignment(line, 3) & " 4=" & assignment(line, 4) & " 5=" & assignment(line, 5) & " 6=" & assignment(line, 6) & " 7=" & assignment(line, 7) & " 8=" & assignment(line, 8) & " 9=" & assignment(line, 9) & " 10=" & assignment(line, 10) & " 11=" & assignment(line, 11) & " 12=" & assignment(line, 12) & " 13=" & assignment(line, 13) & " 14=" & assignment(line, 14) & " 15=" & assignment(line, 15))
            End If
        Next

        ' Marks the dialog as saved, so FormClosing skips its change check and asks nothing.
        configChanged = False
        configSaved = True

        Return saveConfig
    End Function
    ''' <summary>
    ''' Puts the descriptions back from lines and resets every line that is marked special. It does
    ''' not touch the signal combos; Activated reloads those from lines the next time the form is
    ''' shown.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim myName, cbname, catname As String
        Dim v As Control
        Dim cb As CheckBox
        Dim combo As ComboBox
        Dim Line, chCount As Integer
        Dim chNo As Integer
        myName = "frmAssignment2: btnCancel_Click"

        ' Runs to maxChannels rather than maxChannelsDefault, and the check against
        ' noOfChannelsDefault below limits it.
        For Line = 0 To maxChannels
            If Line <= noOfChannelsDefault Then
                Try
                    For Each v In Me.TableLayoutPanel1.Controls
                        If v.Name = "tbCh" & Line.ToString Then
                            v.Text = lines(Line).description
                        End If
                    Next
                Catch ex As Exception
                    MsgBox(myName & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
                End Try
                ' The chosen interpreter number is used one-based: its entry is
                ' interprArr(interprNo - 1). A number of 0 makes the index -1, which throws and is
                ' reported as (1).
                If lines(Line).special Then ' Spezial-Firmware
                    myInterpreter.interprNo = selInterpreter(Line).selNo
                    Try
                        ' Resets the parameter combos on frmConfigCh to their first item. Types 1
                        ' and 3 use the cboCh combos, types 2 and 3 use the cboAuswahl combos, and
                        ' combos with no items are skipped.
                        For chNo = 0 To interprArr(myInterpreter.interprNo - 1).cntPar - 1
                            catname = "cboCh" & chNo.ToString
                            cbname = "cboAuswahl" & chNo.ToString
                            For Each v In frmConfigCh.TableLayoutPanel1.Controls
                                If v.Name = catname And (interprArr(myInterpreter.interprNo - 1).par(chNo).type = 1 Or interprArr(myInterpreter.interprNo - 1).par(chNo).type = 3) Then
                                    combo = CType(v, ComboBox)
                                    If combo.Items.Count > 0 Then
                                        combo.SelectedItem = interprArr(myInterpreter.interprNo - 1).par(chNo).selection(0)
                                        combo.SelectedIndex = 0
                                    End If
                                End If
                                If v.Name = cbname And (interprArr(myInterpreter.interprNo - 1).par(chNo).type = 2 Or interprArr(myInterpreter.interprNo - 1).par(chNo).type = 3) Then
                                    combo = CType(v, ComboBox)
                                    If combo.Items.Count > 0 Then
                                        combo.SelectedItem = interprArr(myInterpreter.interprNo - 1).par(chNo).selection(0)
                                        combo.SelectedIndex = 0
                                    End If
                                End If
                            Next
                        Next
                    Catch ex As Exception
                        MsgBox(myName & ": " & ex.GetType.Name & " / " & ex.Message & "(1)")
                    End Try
                    Try
                        ' Clears this line's interpreter choice so that the line no longer points
                        ' to any interpreter.
                        selInterpreter(Line).selName = ""
                        selInterpreter(Line).selNo = 0
                        selInterpreter(Line).selIndex = -1
                        ' Redim without Preserve drops the old selection data, and resizes each
                        ' array to 11 slots (0 to 10). The loop below refills only slots 0 to 9.
                        ' selFreitext is not resized here, so it must already have at least 10
                        ' slots.
                        ReDim selInterpreter(Line).selChannel(10)
                        ReDim selInterpreter(Line).selChannelNo(10)
                        ReDim selInterpreter(Line).selText(10)
                        ReDim selInterpreter(Line).selTextNo(10)
                        For chCount = 0 To 9
                            selInterpreter(Line).selChannel(chCount) = channelList(0)
                            selInterpreter(Line).selChannelNo(chCount) = 0
                            selInterpreter(Line).selText(chCount) = ""
                            selInterpreter(Line).selTextNo(chCount) = 0
                            selInterpreter(Line).selFreitext(chCount) = ""
                        Next
                    Catch ex As Exception
                        MsgBox(myName & ": " & ex.GetType.Name & " / " & ex.Message & "(2)")
                    End Try

                    Try
                        For Each v In Me.TableLayoutPanel1.Controls
                            If TypeOf v Is CheckBox Then
                                cb = CType(v, CheckBox)
                                If cb.Name.StartsWith("cbS") Then
                                    If cb.Name.Substring(3) = Line Then
                                        cb.Checked = False
                                    End If
                                End If
                            End If
                        Next

                        ' These are cleared after the check box, and an exception inside this Try
                        ' leaves them as they were.
                        lines(Line).special = False
                        lines(Line).multi = False
                        lines(Line).type = ""
                    Catch ex As Exception
                        MsgBox(myName & ": " & ex.GetType.Name & " / " & ex.Message & "(3)")
                    End Try
                End If
            End If
        Next

        ' Setting saved and not changed before Close makes FormClosing skip both its change check
        ' and its save question.
        configSaved = True
        configChanged = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the controls always show the current contents of lines, not
    ''' earlier edits. With kleinerLogi set, any signal above 16 is shown as index 17; for example,
    ''' signal 20 selects index 17.
    ''' </summary>
    Private Sub frmAssignment2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim myName As String
        Dim v As Control
        Dim cb As CheckBox
        Dim combo As ComboBox
        Dim line As Integer

        myName = "frmAssignment2: Activated"
        btnCancel.Enabled = True
        Try
            For Each v In Me.TableLayoutPanel1.Controls
                If v.Name.StartsWith("cboCh") Then
                    combo = CType(v, ComboBox)
                    ' The line number comes from the name after its prefix: after 5 characters for
                    ' cboCh, 3 for cbS and 6 for cbConn.
                    line = CInt(v.Name.Substring(5))
                    If Not kleinerLogi Then
                        combo.SelectedIndex = lines(line).signal
                    Else
                        If lines(line).signal <= 16 Then combo.SelectedIndex = lines(line).signal Else combo.SelectedIndex = 17
                    End If
                End If
                If v.Name.StartsWith("cbS") Then
                    cb = CType(v, CheckBox)
                    line = CInt(v.Name.Substring(3))
                    cb.Checked = lines(line).special
                End If
                If v.Name.StartsWith("cbConn") Then
                    cb = CType(v, CheckBox)
                    line = CInt(v.Name.Substring(6))
                    cb.Checked = lines(line).connected
                End If
            Next
        Catch ex As Exception
            MsgBox(myName & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
        End Try
    End Sub
    ''' <summary>
    ''' On a close that did not come through OK or Cancel, it checks whether any combo shows a
    ''' signal that assignment does not hold, and if so asks whether to save.
    ''' </summary>
    Private Sub frmAssignment2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim v As Control
        Dim combo As ComboBox
        Dim i As Integer
        Dim suffix As String
        Dim myName As String
        myName = "frmAssignment2: Form_Closing"

        Dim result As Integer
        Dim line As Integer

        ' Note that descriptions are written back into lines on this path even if the user then
        ' answers No.
        If Not configSaved And Not configChanged Then
            For line = 0 To maxChannels
                If line <= noOfChannelsDefault Then
                    For Each v In Me.TableLayoutPanel1.Controls

                        If TypeOf v Is ComboBox Then
                            Combo = CType(v, ComboBox)
                            ' If the suffix is not numeric, i keeps its earlier value, which
                            ' starts at 0.
                            suffix = v.Name.Substring(5)
                            If IsNumeric(suffix) Then i = CInt(suffix)

                            Try
                                ' AndAlso keeps assignment from being read when the index is -1 or
                                ' the line is out of range. Example: cboCh1 at index 4 while
                                ' assignment(1, 4) is False marks the config as changed.
                                If (i <= noOfChannelsDefault And combo.SelectedIndex >= 0) AndAlso Not assignment(i, combo.SelectedIndex) Then configChanged = True
                            Catch ex As Exception
                                MsgBox(myName & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
                            End Try
                        End If
                    Next

                    For Each v In Me.TableLayoutPanel1.Controls
                        If v.Name = "tbCh" & line.ToString Then
                            lines(line).description = v.Text
                        End If
                    Next
                End If
            Next
        End If

        If configChanged Then
            ' Yes saves, No closes and discards the combo edits, and any other answer cancels the
            ' close and keeps the dialog open.
            Select Case MsgBox(My.Resources.LAStrings.strQuestSave, MsgBoxStyle.YesNoCancel, My.Resources.LAStrings.strQuestion)
                Case MsgBoxResult.Yes
                    result = saveConfig()
                Case MsgBoxResult.No
                Case Else
                    e.Cancel = True
            End Select
        End If
        ' The next opening of the dialog checks its edits again.
        If Not e.Cancel Then configSaved = False : configChanged = False
    End Sub
    ''' <summary>
    ''' Picks the German or the default help file and links every channel-row control to one help
    ''' topic.
    ''' </summary>
    Private Sub initHelp()
        Dim v As Control
        ' The help file name is added directly after the program's directory name, with no
        ' separator inserted here.
        Dim myInfo As New System.IO.FileInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)

        If myLanguage = "de" Then
            HelpProvider1.HelpNamespace = myInfo.DirectoryName & myHelpFile_de
        Else
            HelpProvider1.HelpNamespace = myInfo.DirectoryName & myHelpFile
        End If
        ' All five prefixes, cboCh, cbConn, btnCh, cbS and tbCh, get the same topic, so F1 on any
        ' channel control opens the same page.
        For Each v In Me.TableLayoutPanel1.Controls
            If v.Name.StartsWith("cboCh") Then
                Me.HelpProvider1.SetHelpNavigator(v, System.Windows.Forms.HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(v, "kanalzuweisung.htm")
            End If
            If v.Name.StartsWith("cbConn") Then
                Me.HelpProvider1.SetHelpNavigator(v, System.Windows.Forms.HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(v, "kanalzuweisung.htm")
            End If
            If v.Name.StartsWith("btnCh") Then
                Me.HelpProvider1.SetHelpNavigator(v, System.Windows.Forms.HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(v, "kanalzuweisung.htm")
            End If
            If v.Name.StartsWith("cbS") Then
                Me.HelpProvider1.SetHelpNavigator(v, System.Windows.Forms.HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(v, "kanalzuweisung.htm")
            End If
            If v.Name.StartsWith("tbCh") Then
                Me.HelpProvider1.SetHelpNavigator(v, System.Windows.Forms.HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(v, "kanalzuweisung.htm")
            End If
        Next
    End Sub
End Class
