''' <summary>
''' Runs a dialog that picks an interpreter for the channel in currentChannel and edits up to ten
''' parameters for it. Each parameter slot has a name label plus, depending on the parameter type, a
''' channel combo, a selection combo, both, or a free-text box. Choosing an entry in cboType runs
''' fillParameter, which lays out the controls from interprArr and preloads them from
''' selInterpreter(currentChannel). saveInterpr copies the controls back, updates the channel's name
''' boxes on frmAssignment2 and frmLA, and then restartInterpreter sends out every special line's
''' configuration again. Controls are found by name (for example "cboCh3") inside TableLayoutPanel1,
''' and the flags interprChanged and interprSaved decide whether closing compares, asks or saves.
''' </summary>
Public Class frmConfigCh

    ''' <summary>
    ''' Index of the chosen interpreter in both interprArr and cboType, set only by
    ''' cboType_SelectedIndexChanged; selNo stores it plus one, so index 2 becomes selNo 3.
    ''' </summary>
    Dim currentInterprIndex As Integer

    ''' <summary>
    ''' Runs on every way of closing. When neither flag is set, the controls are compared with
    ''' selInterpreter(currentChannel). Any difference, or a flag already set, leads to a
    ''' Yes/No/Cancel question.
    ''' </summary>
    Private Sub frmConfigCh_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ctl As Control
        Dim channelCombo As ComboBox
        Dim ErrCode As Integer
        Dim result As Microsoft.VisualBasic.MsgBoxResult
        Dim nameBox As TextBox
        Dim auswahlname As String
        Dim channelname As String
        Dim textboxname As String
        Dim j As Integer

        'controlarray:CONFIGCH: loop through all controls and check if they comply
        If interprSaved = False And interprChanged = False Then
            ' The stored number is the index plus one, so cboType index 0 matches selNo 1; a
            ' mismatch means another interpreter was picked.
            If selInterpreter(currentChannel).selNo <> currentInterprIndex + 1 Then
                interprChanged = True
            End If
            If selInterpreter(currentChannel).selName <> ModLA.interprArr(currentInterprIndex).name Then
                interprChanged = True
            End If
            ' All ten slots are examined, but a control counts only when the current interpreter's
            ' parameter type for that slot uses it, so the selection combo of a type-1 slot is
            ' ignored.
            For j = 0 To 9
                channelname = "cboCh" + j.ToString
                auswahlname = "cboAuswahl" + j.ToString
                textboxname = "txtBox" + j.ToString
                ' Controls are matched by name, so a renamed control drops out of the comparison
                ' without any error.
                For Each ctl In TableLayoutPanel1.Controls
                    If ctl.Name = channelname And (ModLA.interprArr(currentInterprIndex).par(j).type = 1 Or ModLA.interprArr(currentInterprIndex).par(j).type = 3) Then
                        channelCombo = ctl
                        ' Both the shown text and its index must match the stored pair; either one
                        ' differing marks the edit as changed.
                        If channelCombo.SelectedItem <> selInterpreter(currentChannel).selChannel(j) Then
                            interprChanged = True
                        End If
                        If selInterpreter(currentChannel).selChannelNo(j) <> channelCombo.SelectedIndex Then
                            interprChanged = True
                        End If
                    End If
                    If ctl.Name = auswahlname And (ModLA.interprArr(currentInterprIndex).par(j).type = 2 Or ModLA.interprArr(currentInterprIndex).par(j).type = 3) Then
                        channelCombo = ctl
                        ' SelectedItem is Nothing when no entry is selected; Convert.ToString
                        ' gives "" then.
                        If selInterpreter(currentChannel).selText(j) <> Convert.ToString(channelCombo.SelectedItem) Then
                            interprChanged = True
                        End If
                        If selInterpreter(currentChannel).selTextNo(j) <> channelCombo.SelectedIndex Then
                            interprChanged = True
                        End If
                    End If
                    ' Free text is compared exactly as typed, so an added trailing space already
                    ' counts as a change.
                    If ctl.Name = textboxname And ModLA.interprArr(currentInterprIndex).par(j).type = 4 Then
                        nameBox = ctl
                        If selInterpreter(currentChannel).selFreitext(j) <> nameBox.Text Then
                            interprChanged = True
                        End If
                    End If
                Next ctl
            Next j
        End If

        'if something has changed, save the settings
        If interprChanged = True Then
            ' Yes saves, No closes without saving, and Cancel keeps the form open.
            result = MsgBox(My.Resources.LAStrings.strQuestSave, vbYesNoCancel, My.Resources.LAStrings.strQuestion)
            If result = vbYes Then
                ' The returned code is kept but not reported here, unlike in btnOK_Click.
                ErrCode = saveInterpr()
            Else
                If result = vbNo Then
                    'don't save!
                Else
                    ' Leaving before the flag reset keeps interprChanged True, so the next close
                    ' attempt skips the comparison and asks again straight away.
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' The next opening of the dialog checks its edits again.
        interprSaved = False
        interprChanged = False
    End Sub


    ''' <summary>
    ''' Because saveInterpr leaves interprSaved True and interprChanged False, the FormClosing that
    ''' Close triggers neither compares nor asks.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim ErrMessage As String = "frmConfigCh: interprSave "
        Dim ErrCode As Integer
        ErrCode = saveInterpr()
        If ErrCode <> 0 Then
            ModLA.ErrHandler(ErrCode, ErrMessage, False, "")
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the dialog's state into selInterpreter(currentChannel) and returns the first non-zero
    ''' code from restartInterpreter, or 0. Number, name and index are stored for any line;
    ''' parameter values and the name boxes on the other forms are written only when the line is
    ''' special.
    ''' </summary>
    Friend Function saveInterpr() As Integer
        Dim ErrCode As Integer = 0
        Dim ctl As Control
        Dim channelCombo As ComboBox
        Dim TextCombo As ComboBox

        Dim auswahlname As String
        Dim channelname As String
        Dim textboxname As String
        Dim i As Integer
        Dim j As Integer
        Dim tbCh As TextBox
        Dim tbIp As TextBox
        Dim nameBox As TextBox

        selInterpreter(currentChannel).selNo = currentInterprIndex + 1
        selInterpreter(currentChannel).selName = interprArr(currentInterprIndex).name
        selInterpreter(currentChannel).selIndex = currentInterprIndex

        If lines(currentChannel).special = True Then
            ' Only the first cntPar slots are read, so stored values in higher slots keep whatever
            ' they held before.
            For j = 0 To interprArr(currentInterprIndex).cntPar - 1
                channelname = "cboCh" + j.ToString
                auswahlname = "cboAuswahl" + j.ToString
                textboxname = "txtBox" + j.ToString
                For Each ctl In TableLayoutPanel1.Controls
                    ' Types 1 and 3 use the channel combo, types 2 and 3 the selection combo, and
                    ' type 4 the free-text box.
                    If ctl.Name = channelname And (ModLA.interprArr(currentInterprIndex).par(j).type = 1 Or ModLA.interprArr(currentInterprIndex).par(j).type = 3) Then
                        channelCombo = ctl
                        ' A combo without a selected entry keeps the stored choice; SelectedItem is
                        ' Nothing then.
                        If channelCombo.SelectedIndex >= 0 Then
                            selInterpreter(currentChannel).selChannel(j) = channelCombo.SelectedItem.ToString
                            selInterpreter(currentChannel).selChannelNo(j) = channelCombo.SelectedIndex
                        End If
                    End If
                    If ctl.Name = auswahlname And (ModLA.interprArr(currentInterprIndex).par(j).type = 2 Or ModLA.interprArr(currentInterprIndex).par(j).type = 3) Then
                        channelCombo = ctl
                        If channelCombo.SelectedIndex >= 0 Then
                            selInterpreter(currentChannel).selText(j) = channelCombo.SelectedItem.ToString
                            selInterpreter(currentChannel).selTextNo(j) = channelCombo.SelectedIndex
                        End If
                    End If
                    If ctl.Name = textboxname And ModLA.interprArr(currentInterprIndex).par(j).type = 4 Then
                        nameBox = ctl
                        selInterpreter(currentChannel).selFreitext(j) = nameBox.Text
                    End If
                Next ctl
            Next j

            ' The assignment form shows the interpreter name in tbCh followed by the channel
            ' number, for example tbCh3; frmLA uses tbCh_3. If no box has that name, nothing there
            ' is updated.
            For Each ctl In frmAssignment2.TableLayoutPanel1.Controls
                channelname = "tbCh" + currentChannel.ToString
                If ctl.Name = channelname Then
                    tbCh = ctl
                    tbCh.Text = selInterpreter(currentChannel).selName
                End If
            Next ctl
            For Each ctl In frmLA.TableLayoutPanel1.Controls
                channelname = "tbCh_" + currentChannel.ToString
                If ctl.Name = channelname Then
                    tbIp = ctl
                    tbIp.Text = selInterpreter(currentChannel).selName
                End If
            Next ctl

        End If

        ' All special lines are sent out again after every save, not only the current channel.
        ErrCode = restartInterpreter()

        ' With these values, the FormClosing that follows a save skips its comparison and
        ' question.
        interprChanged = False
        interprSaved = True

        Return ErrCode
    End Function

    ''' <summary>
    ''' Calls LAexpdll.LA_EXP_startNew first. Then, for each special line from 0 up to the lower of
    ''' maxChannels and noOfChannelsDefault, it sends names and then configuration through
    ''' frmAssignment2.myInterpreter, skipping all lines when that object is Nothing. ErrCode keeps
    ''' the first non-zero result.
    ''' </summary>
    Friend Function restartInterpreter() As Integer
        Dim ErrCode As Integer = 0
        Dim res As Integer
        Dim i As Integer

        LAexpdll.LA_EXP_startNew()
        For i = 0 To maxChannels
            If i <= ModLA.noOfChannelsDefault Then
                If lines(i).special = True Then
                    If frmAssignment2.myInterpreter IsNot Nothing Then
                        res = frmAssignment2.myInterpreter.setInterpreterNames(i)
                        ' Example: names return 0 and configuration returns 12 for one line, then
                        ' a later line returns 7; ErrCode stays 12.
                        If ErrCode = 0 Then ErrCode = res
                        res = frmAssignment2.myInterpreter.setInterpreterConfiguration(i)
                        If ErrCode = 0 Then ErrCode = res
                    End If
                End If
            End If
        Next
        ' interpreterData runs in any case; the first failing code is returned.
        res = frmLA.myLA.interpreterData()
        If ErrCode = 0 Then ErrCode = res

        Return ErrCode
    End Function

    ''' <summary>
    ''' Closes without saving; interprSaved True makes FormClosing skip its comparison and question.
    ''' A line whose type is empty loses its special flag, which stops saveInterpr from writing
    ''' parameters for it. Setting DialogResult ends the dialog when it is shown modally.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If lines(currentChannel).type = "" Then
            lines(currentChannel).special = False
        End If
        interprSaved = True
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Each new choice updates currentInterprIndex, passes the number to
    ''' frmAssignment2.myInterpreter and lays out the parameter controls again. Index 0 marks the
    ''' line as multi and any other index clears that flag. Setting cboType.SelectedIndex in Load
    ''' arrives here, which is how the form is first filled.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        Dim ErrCode As Integer = -1
        Dim ErrMessage As String = "frmConfigCh: fillParameter"

        currentInterprIndex = cboType.SelectedIndex
        If currentInterprIndex = 0 Then
            lines(currentChannel).multi = True
        Else
            lines(currentChannel).multi = False
        End If
        frmAssignment2.myInterpreter.interprNo = cboType.SelectedIndex
        ErrCode = fillParameter(currentChannel, frmAssignment2.myInterpreter.interprNo)
        If ErrCode <> 0 Then
            ModLA.ErrHandler(ErrCode, ErrMessage, False, "")
        End If
    End Sub

    ''' <summary>
    ''' Lays out the slot controls for interpreter ipNo and preloads them from
    ''' selInterpreter(lineNo). An unknown type returns 573 at once, leaving later slots and the
    ''' hiding of unused slots undone. Otherwise the function reaches End Function and returns the
    ''' default 0, because ErrCode is not returned on that path.
    ''' </summary>
    Private Function fillParameter(lineNo As Integer, ipNo As Integer) As Integer
        Dim success As Boolean
        Dim ctl As Control
        Dim channelCombo As ComboBox
        Dim ErrCode As Integer = 0
        Dim ErrMessage As String = "frmConfigCh : cboType_SelectedIndexChanged "
        Dim separator As Char() = {";"c}
        Dim i As Integer = 0
        Dim j As Integer
        Dim auswahlname As String
        Dim channelname As String
        Dim textboxname As String
        Dim freitextname As String
        Dim chMax As Integer
        Dim Chstring As String = ""
        Dim ChstringSel As String = ""
        Dim nameBox As TextBox
        Dim textboxFreitext As TextBox
        Dim isLOG100 As Boolean = False


        ' Only the device at devArr(1) chooses the channel list: if its name contains the checked
        ' string, channelList18 fills the channel combos, otherwise channelList does.
        If ModLA.devArr(1).name.Contains("USB-LOGI-100") Then
            isLOG100 = True
        Else
            isLOG100 = False
        End If
        ' The lock on frmAssignment2.myInterpreter keeps other code that locks the same object
        ' waiting while the controls are rebuilt; the Return inside still releases it.
        SyncLock (frmAssignment2.myInterpreter)
            'fill the additional parameters in the combobox
            For j = 0 To interprArr(ipNo).cntPar - 1
                auswahlname = "cboAuswahl" + j.ToString
                channelname = "cboCh" + j.ToString
                textboxname = "tbName" + j.ToString
                freitextname = "txtBox" + j.ToString
                ' An exception in one slot, such as a stored number outside the combo's range, is
                ' shown, and the loop goes on with the next slot.
                Try
                    Select Case interprArr(ipNo).par(j).type
                        Case 1
                            'TYPE = 1: CHANNEL
                            For Each ctl In TableLayoutPanel1.Controls
                                If TypeOf ctl Is TextBox Then
                                    nameBox = ctl
                                    If nameBox.Name = textboxname Then
                                        ' The tbName box acts as the slot's label and shows the
                                        ' parameter name from interprArr.
                                        nameBox.Text = interprArr(ipNo).par(j).name
                                        nameBox.Visible = True
                                    End If
                                End If
                                If TypeOf ctl Is ComboBox Then
                                    channelCombo = ctl
                                    If channelCombo.Name = channelname Then
                                        channelCombo.Visible = True
                                        channelCombo.Items.Clear()
                                        If isLOG100 = False Then
                                            For i = 0 To channelList.GetLength(0) - 1
                                                channelCombo.Items.Add(channelList(i))
                                            Next
                                        Else
                                            For i = 0 To channelList18.GetLength(0) - 1
                                                channelCombo.Items.Add(channelList18(i))
                                            Next
                                        End If
                                        ' Selection takes two steps. The stored number minus one
                                        ' becomes the index: 1 gives the first entry and 0 gives
                                        ' none. Then the stored text, if found among the items,
                                        ' replaces that choice; text not in the list leaves the
                                        ' index as set. An index beyond the item count throws and
                                        ' is caught below.
                                        channelCombo.SelectedIndex = selInterpreter(lineNo).selChannelNo(j) - 1
                                        channelCombo.SelectedItem = selInterpreter(lineNo).selChannel(j)
                                    End If
                                    If channelCombo.Name = auswahlname Then
                                        channelCombo.Visible = False
                                    End If
                                End If
                                If TypeOf ctl Is TextBox Then
                                    If ctl.Name = freitextname Then
                                        ctl.Visible = False
                                    End If
                                End If
                            Next ctl
                        Case 2
                            'TYPE = 2: SELECTION
                            For Each ctl In TableLayoutPanel1.Controls
                                If TypeOf ctl Is TextBox Then
                                    nameBox = ctl
                                    If nameBox.Name = textboxname Then
                                        nameBox.Text = interprArr(ipNo).par(j).name
                                        nameBox.Visible = True
                                    End If
                                End If
                                If TypeOf ctl Is ComboBox Then
                                    channelCombo = ctl
                                    If channelCombo.Name = channelname Then
                                        channelCombo.Visible = False
                                    End If
                                    If channelCombo.Name = auswahlname Then
                                        channelCombo.Visible = True
                                        channelCombo.Items.Clear()
                                        ' Empty entries are skipped, so positions count only
                                        ' filled entries: a selection of "a", "" and "b" gives
                                        ' items a and b, with b at index 1.
                                        For i = 0 To interprArr(ipNo).par(j).selection.GetLength(0) - 1
                                            If interprArr(ipNo).par(j).selection(i) <> "" Then
                                                channelCombo.Items.Add(interprArr(ipNo).par(j).selection(i))
                                            End If
                                        Next i
                                        ' Same two-step preselection as for the channel combo: the
                                        ' number first, then the stored text if it is present.
                                        channelCombo.SelectedIndex = selInterpreter(lineNo).selTextNo(j) - 1
                                        channelCombo.SelectedItem = selInterpreter(lineNo).selText(j)
                                    End If
                                End If
                                If TypeOf ctl Is TextBox Then
                                    If ctl.Name = freitextname Then
                                        ctl.Visible = False
                                    End If
                                End If
                            Next ctl
                        ' Both combos are filled and preselected as in types 1 and 2; only the
                        ' free-text box is hidden.
                        Case 3
                            'TYPE = 3: SELECTION & CHANNEL
                            For Each ctl In TableLayoutPanel1.Controls
                                If TypeOf ctl Is TextBox Then
                                    nameBox = ctl
                                    If nameBox.Name = textboxname Then
                                        nameBox.Text = interprArr(ipNo).par(j).name
                                        nameBox.Visible = True
                                    End If
                                End If
                                If TypeOf ctl Is ComboBox Then
                                    channelCombo = ctl
                                    If channelCombo.Name = channelname Then
                                        channelCombo.Visible = True
                                        channelCombo.Items.Clear()
                                        If isLOG100 = False Then
                                            For i = 0 To channelList.GetLength(0) - 1
                                                channelCombo.Items.Add(channelList(i))
                                            Next
                                        Else
                                            For i = 0 To channelList18.GetLength(0) - 1
                                                channelCombo.Items.Add(channelList18(i))
                                            Next
                                        End If
                                        channelCombo.SelectedIndex = selInterpreter(lineNo).selChannelNo(j) - 1
                                        channelCombo.SelectedItem = selInterpreter(lineNo).selChannel(j)
                                    End If
                                    If channelCombo.Name = auswahlname Then
                                        channelCombo.Visible = True
                                        channelCombo.Items.Clear()
                                        For i = 0 To interprArr(ipNo).par(j).selection.GetLength(0) - 1
                                            If interprArr(ipNo).par(j).selection(i) <> "" Then
                                                channelCombo.Items.Add(interprArr(ipNo).par(j).selection(i))
                                            End If
                                        Next
                                        channelCombo.SelectedIndex = selInterpreter(lineNo).selTextNo(j) - 1
                                        channelCombo.SelectedItem = selInterpreter(lineNo).selText(j)
                                    End If
                                End If
                                If TypeOf ctl Is TextBox Then
                                    If ctl.Name = freitextname Then
                                        ctl.Visible = False
                                    End If
                                End If
                            Next ctl
                        ' Only the label and the free-text box stay visible; after the two checks
                        ' below, the box is shown holding the stored free text.
                        Case 4
                            'TYPE = 4: FREITEXT 
                            For Each ctl In TableLayoutPanel1.Controls
                                If TypeOf ctl Is TextBox Then
                                    nameBox = ctl
                                    If nameBox.Name = textboxname Then
                                        nameBox.Text = interprArr(ipNo).par(j).name
                                        nameBox.Visible = True
                                    End If
                                End If
                                If TypeOf ctl Is TextBox Then
                                    textboxFreitext = ctl
                                    If textboxFreitext.Name = freitextname Then
                                        textboxFreitext.Visible = False
                                    End If
                                    If textboxFreitext.Name = freitextname Then
                                        textboxFreitext.Visible = True
                                        textboxFreitext.Text = selInterpreter(lineNo).selFreitext(j)
                                    End If
                                End If
                                If TypeOf ctl Is ComboBox Then
                                    If ctl.Name = channelname Or ctl.Name = auswahlname Then
                                        ctl.Visible = False
                                    End If
                                End If
                            Next ctl
                        ' An unknown type is reported and ends the layout at once with code 573.
                        Case Else
                            ErrCode = 573
                            ModLA.ErrHandler(ErrCode, ErrMessage, False, "")
                            Return ErrCode
                    End Select
                Catch ex As Exception
                    MsgBox(ErrMessage + ": " + ex.GetType().Name + " / " + ex.Message + "(0)")
                End Try
            Next j

            'not used fields must be reset ...
            For j = interprArr(ipNo).cntPar To 9
                auswahlname = "cboAuswahl" + j.ToString
                channelname = "cboCh" + j.ToString
                textboxname = "tbName" + j.ToString
                freitextname = "txtBox" + j.ToString
                ' For an interpreter with three parameters, slots 3 to 9 are hidden here; only the
                ' channel combo is also emptied.
                For Each ctl In TableLayoutPanel1.Controls
                    If TypeOf ctl Is TextBox Then
                        nameBox = ctl
                        If nameBox.Name = textboxname Then
                            nameBox.Visible = False
                        End If
                        If nameBox.Name = freitextname Then
                            nameBox.Visible = False
                        End If
                    End If
                    If TypeOf ctl Is ComboBox Then
                        channelCombo = ctl
                        If channelCombo.Name = channelname Then
                            channelCombo.Visible = False
                            channelCombo.Items.Clear()
                        End If
                        If channelCombo.Name = auswahlname Then
                            channelCombo.Visible = False
                        End If
                    End If
                Next ctl
            Next j
        End SyncLock
    End Function


    ''' <summary>
    ''' Sets the help file, lists the interpreters in cboType, makes all thirty slot controls
    ''' visible and then selects an interpreter. That selection runs fillParameter, which hides
    ''' whatever the chosen types don't use.
    ''' </summary>
    Private Sub frmConfigCh_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ctl As Control
        Dim channelCombo As ComboBox
        Dim i As Integer = -1
        Dim j As Integer
        Dim auswahlname As String
        Dim channelname As String
        Dim textboxname As String
        Dim ErrMessage As String = "frmConfigCh : Load "
        Dim oFileInfo As New System.IO.FileInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim nameBox As TextBox

        If myLanguage = "de" Then
            ' The help path is joined by plain concatenation of the assembly folder and the file
            ' name, so any separator has to come from myHelpFile or myHelpFile_de.
            HelpProvider1.HelpNamespace = (oFileInfo.DirectoryName + ModLA.myHelpFile_de)
        Else
            HelpProvider1.HelpNamespace = (oFileInfo.DirectoryName + ModLA.myHelpFile)
        End If

        'fill the interpreter combobox
        cboType.Items.Clear()
        For i = 0 To ModLA.anzInterpreter - 1
            cboType.Items.Add(interprArr(i).name)
        Next

        'all the other controls
        btnCancel.Enabled = True
        ' Cancel is enabled again on each load because btnReset2 disables it.
        cboCh0.Visible = True
        cboCh1.Visible = True
        cboCh2.Visible = True
        cboCh3.Visible = True
        cboCh4.Visible = True
        cboCh5.Visible = True
        cboCh6.Visible = True
        cboCh7.Visible = True
        cboCh8.Visible = True
        cboCh9.Visible = True
        cboAuswahl0.Visible = True
        cboAuswahl1.Visible = True
        cboAuswahl2.Visible = True
        cboAuswahl3.Visible = True
        cboAuswahl4.Visible = True
        cboAuswahl5.Visible = True
        cboAuswahl6.Visible = True
        cboAuswahl7.Visible = True
        cboAuswahl8.Visible = True
        cboAuswahl9.Visible = True
        txtBox0.Visible = True
        txtBox1.Visible = True
        txtBox2.Visible = True
        txtBox3.Visible = True
        txtBox4.Visible = True
        txtBox5.Visible = True
        txtBox6.Visible = True
        txtBox7.Visible = True
        txtBox8.Visible = True
        txtBox9.Visible = True

        ' A selIndex below 0 means no interpreter is assigned, as after btnReset2.
        If selInterpreter(currentChannel).selIndex < 0 Then
            'fill channel combos for the first interpreter in the list
            cboType.SelectedIndex = 0
            ' The first interpreter is preset with the first entry of each of its combos and an
            ' empty free text.
            Try
                For j = 0 To interprArr(0).cntPar - 1
                    auswahlname = "cboCh" + j.ToString
                    channelname = "cboAuswahl" + j.ToString
                    textboxname = "txtBox" + j.ToString
                    For Each ctl In TableLayoutPanel1.Controls
                        ' auswahlname holds the channel combo's name here and channelname the
                        ' selection combo's, and the type checks match that pairing.
                        If ctl.Name = auswahlname And (ModLA.interprArr(0).par(j).type = 1 Or ModLA.interprArr(0).par(j).type = 3) Then
                            channelCombo = ctl
                            ' An empty combo, such as a selection with no filled entries, stays
                            ' without a choice.
                            If channelCombo.Items.Count > 0 Then
                                channelCombo.SelectedItem = channelCombo.Items(0)
                                channelCombo.SelectedIndex = 0
                            End If
                        End If
                        If ctl.Name = channelname And (ModLA.interprArr(0).par(j).type = 2 Or ModLA.interprArr(0).par(j).type = 3) Then
                            channelCombo = ctl
                            If channelCombo.Items.Count > 0 Then
                                channelCombo.SelectedItem = channelCombo.Items(0)
                                channelCombo.SelectedIndex = 0
                            End If
                        End If
                        If ctl.Name = textboxname And ModLA.interprArr(0).par(j).type = 4 Then
                            nameBox = ctl
                            nameBox.Text = ""
                        End If
                    Next ctl
                Next j
            Catch ex As Exception
                MsgBox(ErrMessage + ": " + ex.GetType().Name + " / " + ex.Message + "(0)")
            End Try
        Else
            'fill channel combos for the assigned interpreter
            cboType.SelectedIndex = selInterpreter(currentChannel).selIndex
        End If
    End Sub

    ''' <summary>
    ''' Clears the current channel's assignment: empty line type, selNo 0, empty name, selIndex -1,
    ''' and empty texts with numbers 1 in all ten slots, so fillParameter then sets index 0. After
    ''' interpreter 0's controls are laid out, saveInterpr writes currentInterprIndex back into
    ''' selNo, selName and selIndex, and it reads the controls if the line is special. Cancel is
    ''' disabled because the reset is already saved.
    ''' </summary>
    Private Sub btnReset2_Click(sender As System.Object, e As System.EventArgs) Handles btnReset2.Click
        Dim i As Integer = 0
        Dim ErrCode As Integer = 0

        frmAssignment2.myInterpreter.interprNo = 0

        lines(currentChannel).type = ""
        selInterpreter(currentChannel).selNo = 0
        selInterpreter(currentChannel).selName = ""
        selInterpreter(currentChannel).selIndex = -1
        For i = 0 To 9
            selInterpreter(currentChannel).selChannel(i) = ""
            selInterpreter(currentChannel).selChannelNo(i) = 1
            selInterpreter(currentChannel).selText(i) = ""
            selInterpreter(currentChannel).selTextNo(i) = 1
            selInterpreter(currentChannel).selFreitext(i) = ""
        Next i
        ErrCode = fillParameter(currentChannel, frmAssignment2.myInterpreter.interprNo)

        ErrCode = saveInterpr()
        btnCancel.Enabled = False
    End Sub
    ''' <summary>
    ''' Accepts only text that parses as Int32, for example "-12" or "2147483647". Empty text and a
    ''' lone "-" pass while the number is typed. "1.5" or "2147483648" shows the error and becomes
    ''' "0". Setting "0" fires this handler again, and that value then passes.
    ''' </summary>
    Private Sub txtBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBox9.TextChanged, txtBox8.TextChanged, txtBox7.TextChanged, txtBox6.TextChanged, txtBox5.TextChanged, txtBox4.TextChanged, txtBox3.TextChanged, txtBox2.TextChanged, txtBox1.TextChanged, txtBox0.TextChanged
        ' All ten free-text boxes share this handler, and the sender identifies the box that
        ' changed. Because these boxes carry the type-4 free text, that text is held to whole
        ' numbers.
        Dim box As TextBox = CType(sender, TextBox)
        Dim result As Integer
        If box.Text = "" Or box.Text = "-" Then Exit Sub
        If Integer.TryParse(box.Text, result) Then
            Try
                result = Int32.Parse(box.Text, System.Globalization.NumberStyles.Integer)
            Catch ex As Exception
                MsgBox(My.Resources.LAStrings.strErr573)
                box.Text = "0"
            End Try
        Else
            MsgBox(My.Resources.LAStrings.strErr573)
            box.Text = "0"
        End If
    End Sub

End Class
