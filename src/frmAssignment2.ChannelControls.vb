Partial Public Class frmAssignment2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles every cbS checkbox. Checking marks the channel special, disables its cboCh combobox
    ''' and, if no interpreter is kept, opens frmConfigCh. OK labels and enables the channel's
    ''' button, and Cancel undoes it all. Unchecking clears special and type, re-enables the
    ''' combobox, resets the channel's selInterpreter, clears the button and puts frmConfigCh's
    ''' parameter comboboxes back to their first entry. It also runs when Load sets Checked in code.
    ''' That call leaves configChanged alone, because lines().special already equals the new state.
    ''' </summary>
    Private Sub cbS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbS0.CheckedChanged, cbS1.CheckedChanged, cbS2.CheckedChanged, _
                                                                                                    cbS3.CheckedChanged, cbS4.CheckedChanged, cbS5.CheckedChanged, cbS6.CheckedChanged, _
                                                                                                    cbS7.CheckedChanged, cbS8.CheckedChanged, cbS9.CheckedChanged, cbS10.CheckedChanged, _
                                                                                                    cbS11.CheckedChanged, cbS12.CheckedChanged, cbS13.CheckedChanged, cbS14.CheckedChanged, _
                                                                                                    cbS15.CheckedChanged, cbS16.CheckedChanged, cbS17.CheckedChanged, cbS18.CheckedChanged, _
                                                                                                    cbS19.CheckedChanged, cbS20.CheckedChanged, cbS21.CheckedChanged, cbS22.CheckedChanged, _
                                                                                                    cbS23.CheckedChanged, cbS24.CheckedChanged, cbS25.CheckedChanged, cbS26.CheckedChanged, _
                                                                                                    cbS27.CheckedChanged, cbS28.CheckedChanged, cbS29.CheckedChanged, cbS30.CheckedChanged, _
                                                                                                    cbS31.CheckedChanged, cbS32.CheckedChanged, cbS33.CheckedChanged, cbS34.CheckedChanged, _
                                                                                                    cbS35.CheckedChanged
        ' The text in myProcedure starts every message box in this handler. The number in brackets
        ' after the message, (0) to (6), tells which Try block caught the exception.
        Dim myProcedure As String = "frmAssignment2: cbSpecial_CheckedChanged"
        Dim myCheckbox As CheckBox
        Dim myKanalNo As Integer = 0
        Dim myControl As Control
        Dim myCombobox As ComboBox
        Dim myName As String
        Dim myPar As Integer
        Dim wasSpecial As Boolean

        ' The Handles list wires only cbS0 to cbS35, so sender is always one of those checkboxes.
        myCheckbox = CType(sender, CheckBox)

        ' The prefix "cbS" is three characters long, so "cbS12" gives channel 12. A checkbox whose
        ' suffix is not a number throws here, before any Try.
        myKanalNo = CInt(myCheckbox.Name.Substring(3))
        ' The old flag is read before it is overwritten, so configChanged is raised only when the
        ' special state actually flips.
        wasSpecial = ModLA.lines(myKanalNo).special

        ' CheckState converts to Boolean, so Indeterminate (2) counts as checked, like Checked
        ' (1). Only Unchecked (0) takes the Else branch.
        If myCheckbox.CheckState Then ' checked
            ' configChanged is raised before the dialog opens, so it stays True even when the
            ' dialog is cancelled and the flag is put back.
            If Not wasSpecial Then
                basics.configChanged = True
            End If
            Try
                ' special is True while frmConfigCh is shown. Only the Cancel branch below sets it
                ' back to False.
                ModLA.lines(myKanalNo).special = True
                ' This is set before frmConfigCh.ShowDialog below, the same order btnCh_Click
                ' uses; keep it ahead of the dialog.
                ModLA.currentChannel = myKanalNo
                ' Names are compared for equality, so cboCh1 does not match cboCh12.
                myName = "cboCh" + CStr(myKanalNo)
                ' Disable this combobox
                For Each myControl In Me.TableLayoutPanel1.Controls
                    ' Only ComboBox controls are cast. The TypeOf test keeps labels, buttons and
                    ' checkboxes in the same panel from throwing.
                    If (TypeOf myControl Is ComboBox) Then
                        myCombobox = CType(myControl, ComboBox)
                        If myName = myCombobox.Name Then
                            ' A disabled combobox keeps its SelectedIndex, so the assignment row
                            ' written by cboCh_SelectedIndexChanged stays as it was.
                            myCombobox.Enabled = False
                        End If
                    End If
                Next
            Catch ex As Exception
                ' A failure here skips the rest of this Try, but the dialog step below still runs.
                MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
            End Try
            ' The dialog opens only while no interpreter is selected; -1 is the value written when
            ' the flag is cleared. If a selection is already kept, checking the box only disables
            ' the combobox and leaves the button as it was.
            If ModLA.selInterpreter(myKanalNo).selIndex < 0 Then
                ' frmConfigCh is used through its default instance. The unchecked branch resets
                ' the comboboxes of that same instance, so those resets reach the dialog shown
                ' here.
                If frmConfigCh.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Update form
                    Try
                        For Each myControl In Me.TableLayoutPanel1.Controls
                            If (TypeOf myControl Is Button) Then
                                Dim myButton As Button = CType(myControl, Button)
                                ' CDbl on the name suffix means every Button in the panel must be
                                ' named with a five-character prefix and a number, as in btnCh7.
                                ' Any other button throws, the loop ends in the Catch, and later
                                ' buttons are left untouched.
                                If myKanalNo = CDbl(myButton.Name.Substring(5)) Then
                                    ' SelectedItem is Nothing if the dialog returned OK with no
                                    ' type chosen; ToString then throws and the message ends in
                                    ' (1).
                                    myButton.Text = frmConfigCh.cboType.SelectedItem.ToString
                                    ' AliceBlue marks a channel with an interpreter, and
                                    ' LightSkyBlue marks an empty, disabled one. Load and
                                    ' btnReset2 use the same two colours.
                                    myButton.BackColor = Color.AliceBlue
                                    ' Here lines().type takes the dialog's cboType text, while
                                    ' btnCh_Click stores selInterpreter().selName instead.
                                    ModLA.lines(myKanalNo).type = myButton.Text
                                    ' Enabling the button lets btnCh_Click reopen the dialog for
                                    ' this channel later.
                                    myButton.Enabled = True
                                End If
                            End If
                        Next
                    Catch ex As Exception
                        MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(1)")
                    End Try
                Else
                    ' Set special flag and type to default
                    Try
                        ' Cancelling reverts the model and the button, and unchecks the checkbox,
                        ' which enables the combobox again.
                        ModLA.lines(myKanalNo).special = False
                        ' type is emptied as on unchecking, but multi is cleared only on this
                        ' Cancel path. The unchecked branch leaves multi unchanged.
                        ModLA.lines(myKanalNo).type = ""
                        ModLA.lines(myKanalNo).multi = False
                        ' Setting Checked in code raises CheckedChanged, so this handler runs
                        ' again at once through its unchecked branch. That nested call re-enables
                        ' the combobox, resets selInterpreter, clears the button and resets
                        ' frmConfigCh's comboboxes. It leaves configChanged untouched because
                        ' special is already False. The loop below then clears the button a second
                        ' time.
                        myCheckbox.Checked = False
                        ' Update form
                        For Each myControl In Me.TableLayoutPanel1.Controls
                            ' Same button matching as in the OK branch. A Button whose name has no
                            ' numeric suffix after five characters ends this Try in (2).
                            If (TypeOf myControl Is Button) Then
                                Dim myButton As Button = CType(myControl, Button)
                                If myKanalNo = CDbl(myButton.Name.Substring(5)) Then
                                    myButton.Text = ""
                                    myButton.BackColor = Color.LightSkyBlue
                                    myButton.Enabled = False
                                End If
                            End If
                        Next
                    Catch ex As Exception
                        MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(2)")
                    End Try
                End If
            End If
        Else ' unchecked
            ' Only a change from special to plain counts as a configuration change. Unchecking a
            ' channel that is already plain, as the nested call from the Cancel path does, sets
            ' nothing.
            If wasSpecial Then
                basics.configChanged = True
            End If
            Try
                myName = "cboCh" + CStr(myKanalNo)
                ' unchecked; enable this combobox
                For Each myControl In Me.TableLayoutPanel1.Controls
                    If (TypeOf myControl Is ComboBox) Then
                        myCombobox = CType(myControl, ComboBox)
                        If myName = myCombobox.Name Then
                            ' The combobox is enabled here regardless of lines().connected, which
                            ' cbConn_CheckedChanged uses for the same Enabled property.
                            myCombobox.Enabled = True
                        End If
                    End If
                Next
            Catch ex As Exception
                MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(3)")
            End Try
            Try
                ' special and type are cleared before the selection reset. An exception anywhere
                ' in this block leaves the later fields as they were and is reported as (4).
                ModLA.lines(myKanalNo).special = False
                ModLA.lines(myKanalNo).type = ""
                ' The interpreter selected so far (selNo is 1-based), before the reset below.
                myInterpreter.interprNo = Math.Max(ModLA.selInterpreter(myKanalNo).selNo - 1, 0)
                ' reset interpreter selection
                ModLA.selInterpreter(myKanalNo).selNo = 0
                ModLA.selInterpreter(myKanalNo).selName = ""
                ' selIndex -1 is what the checked branch tests, so the next time this box is
                ' checked the dialog opens again.
                ModLA.selInterpreter(myKanalNo).selIndex = -1
                ' Ten parameter slots, 0 to 9, are reset. The number fields go back to 1 and the
                ' text fields to empty, the same defaults Load and btnReset2 write.
                For myPar = 0 To 9
                    ModLA.selInterpreter(myKanalNo).selChannel(myPar) = ""
                    ModLA.selInterpreter(myKanalNo).selChannelNo(myPar) = 1
                    ModLA.selInterpreter(myKanalNo).selText(myPar) = ""
                    ModLA.selInterpreter(myKanalNo).selTextNo(myPar) = 1
                    ModLA.selInterpreter(myKanalNo).selFreitext(myPar) = ""
                Next
            Catch ex As Exception
                MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(4)")
            End Try
            ' update form
            Try
                ' The channel's button is found by the number after its five-letter prefix, and it
                ' is emptied, coloured LightSkyBlue and disabled.
                For Each myControl In Me.TableLayoutPanel1.Controls
                    If (TypeOf myControl Is Button) Then
                        Dim myButton As Button = CType(myControl, Button)
                        If myKanalNo = CDbl(myButton.Name.Substring(5)) Then
                            myButton.Text = ""
                            myButton.BackColor = Color.LightSkyBlue
                            myButton.Enabled = False
                        End If
                    End If
                Next
            Catch ex As Exception
                MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(5)")
            End Try

            Try
                Dim myCntPar As Integer
                Dim myCboNameAusw As String
                ' This loop works on frmConfigCh's own TableLayoutPanel1, not this form's. There
                ' cboCh<n> and cboAuswahl<n> are numbered by parameter index, not by channel.
                For myCntPar = 0 To ModLA.interprArr(myInterpreter.interprNo).cntPar - 1
                    ' With cntPar 0 the loop does not run and no combobox on frmConfigCh is
                    ' touched. For example, cntPar 3 resets parameters 0, 1 and 2.
                    myName = "cboCh" + CStr(myCntPar)
                    myCboNameAusw = "cboAuswahl" + CStr(myCntPar)
                    ' The channel number plays no part in which comboboxes are reset; only the
                    ' interpreter taken from selNo above decides that.
                    For Each myControl In frmConfigCh.TableLayoutPanel1.Controls
                        ' Parameter type 1 resets only cboCh<n>, type 2 only cboAuswahl<n>, and
                        ' type 3 both. Other types leave both untouched.
                        If myControl.Name = myName And (ModLA.interprArr(myInterpreter.interprNo).par(myCntPar).type = 1 Or ModLA.interprArr(myInterpreter.interprNo).par(myCntPar).type = 3) Then
                            ' The name test decides which control is cast. If a control named
                            ' cboCh<n> on frmConfigCh is not a ComboBox, the cast throws and the
                            ' message ends in (6).
                            myCombobox = CType(myControl, ComboBox)
                            ' Empty lists are skipped so Items.Item(0) cannot throw; otherwise the
                            ' first entry is selected.
                            If myCombobox.Items.Count > 0 Then
                                ' Setting SelectedItem and then SelectedIndex both select entry 0,
                                ' the first option in the list.
                                myCombobox.SelectedItem = myCombobox.Items.Item(0)
                                myCombobox.SelectedIndex = 0
                            End If
                        End If
                        ' And evaluates both operands, so par(myCntPar).type is read for every
                        ' control in the panel, not only for the one whose name matches.
                        If myControl.Name = myCboNameAusw And (ModLA.interprArr(myInterpreter.interprNo).par(myCntPar).type = 2 Or ModLA.interprArr(myInterpreter.interprNo).par(myCntPar).type = 3) Then
                            myCombobox = CType(myControl, ComboBox)
                            If myCombobox.Items.Count > 0 Then
                                myCombobox.SelectedItem = myCombobox.Items.Item(0)
                                myCombobox.SelectedIndex = 0
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(6)")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Handles every btnCh button, which is enabled only for special channels. It sets
    ''' currentChannel and opens frmConfigCh. On OK it copies selInterpreter().selName onto the
    ''' button, the labels in the channel's row and lines().type, then colours the button AliceBlue.
    ''' </summary>
    Private Sub btnCh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCh0.Click, btnCh1.Click, btnCh2.Click, _
                                                                                                  btnCh3.Click, btnCh4.Click, btnCh5.Click, btnCh6.Click, _
                                                                                                  btnCh7.Click, btnCh8.Click, btnCh9.Click, btnCh10.Click, _
                                                                                                  btnCh11.Click, btnCh12.Click, btnCh13.Click, btnCh14.Click, _
                                                                                                  btnCh15.Click, btnCh16.Click, btnCh17.Click, btnCh18.Click, _
                                                                                                  btnCh19.Click, btnCh20.Click, btnCh21.Click, btnCh22.Click, _
                                                                                                  btnCh23.Click, btnCh24.Click, btnCh25.Click, btnCh26.Click, _
                                                                                                  btnCh27.Click, btnCh28.Click, btnCh29.Click, btnCh30.Click, _
                                                                                                  btnCh31.Click, btnCh32.Click, btnCh33.Click, btnCh34.Click, _
                                                                                                  btnCh35.Click
        Dim myProcedure As String = "frmAssignment2: btnCh_Click"
        Dim myKanalNo As Integer = 0
        Dim myButton As Button
        Dim myControl As Control
        Dim myLabel As Label

        ' sender is one of btnCh0 to btnCh35, the only buttons in the Handles list.
        myButton = CType(sender, Button)
        ' "btnCh" is five characters, so "btnCh35" gives 35. As in cbS_CheckedChanged,
        ' currentChannel is set before the dialog opens.
        myKanalNo = CInt(myButton.Name.Substring(5))
        ModLA.currentChannel = myKanalNo

        ' Nothing changes on Cancel. The caption, label, colour and lines().type are written only
        ' on OK.
        If frmConfigCh.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' selName is read only after the dialog has returned OK. Its value at that point is
            ' what the button, the labels and lines().type receive.
            Try
                ' Taste beschriften
                myButton.Text = ModLA.selInterpreter(myKanalNo).selName
                ' Bezeichnung Label updaten
                For Each myControl In Me.TableLayoutPanel1.Controls
                    If (TypeOf myControl Is Label) Then
                        myLabel = CType(myControl, Label)
                        ' Only a label in this channel's row (row 0 holds the headers).
                        If Me.TableLayoutPanel1.GetRow(myLabel) = myKanalNo + 1 Then
                            ' The row is the channel plus one, so channel 0 is row 1. Every Label
                            ' in that row gets the text, not only the first.
                            myLabel.Text = myButton.Text
                        End If
                    End If
                Next
                ' Buttonfarbe auf "in Kombi benutzt" setzen
                myButton.BackColor = Color.AliceBlue
                ' lines().type ends up equal to the interpreter's selName, the same text shown on
                ' the button and the label.
                ModLA.lines(myKanalNo).type = myButton.Text
            Catch ex As Exception
                ' On an exception the remaining steps, such as the colour and lines().type, are
                ' skipped for this click.
                MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Handles every cboCh combobox and records the chosen index in the channel's row of
    ''' ModLA.assignment. It also runs whenever Load or btnReset2 set SelectedIndex to a different
    ''' value, so those settings are written to the table too.
    ''' </summary>
    Private Sub cboCh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCh0.SelectedIndexChanged, _
                                                                                                              cboCh1.SelectedIndexChanged, cboCh2.SelectedIndexChanged, _
                                                                                                              cboCh3.SelectedIndexChanged, cboCh4.SelectedIndexChanged, _
                                                                                                              cboCh5.SelectedIndexChanged, cboCh6.SelectedIndexChanged, _
                                                                                                              cboCh7.SelectedIndexChanged, cboCh8.SelectedIndexChanged, _
                                                                                                              cboCh9.SelectedIndexChanged, cboCh10.SelectedIndexChanged, _
                                                                                                              cboCh11.SelectedIndexChanged, cboCh12.SelectedIndexChanged, _
                                                                                                              cboCh13.SelectedIndexChanged, cboCh14.SelectedIndexChanged, _
                                                                                                              cboCh15.SelectedIndexChanged, cboCh16.SelectedIndexChanged, _
                                                                                                              cboCh17.SelectedIndexChanged, cboCh18.SelectedIndexChanged, _
                                                                                                              cboCh19.SelectedIndexChanged, cboCh20.SelectedIndexChanged, _
                                                                                                              cboCh21.SelectedIndexChanged, cboCh22.SelectedIndexChanged, _
                                                                                                              cboCh23.SelectedIndexChanged, cboCh24.SelectedIndexChanged, _
                                                                                                              cboCh25.SelectedIndexChanged, cboCh26.SelectedIndexChanged, _
                                                                                                              cboCh27.SelectedIndexChanged, cboCh28.SelectedIndexChanged, _
                                                                                                              cboCh29.SelectedIndexChanged, cboCh30.SelectedIndexChanged, _
                                                                                                              cboCh31.SelectedIndexChanged, cboCh32.SelectedIndexChanged, _
                                                                                                              cboCh33.SelectedIndexChanged, cboCh34.SelectedIndexChanged, _
                                                                                                              cboCh35.SelectedIndexChanged
        Dim myProcedure As String = "frmAssignment2: cboCh_SelectedIndexChanged"
        Dim myCombobox As ComboBox
        Dim selIndex As Integer
        Dim selKanalNo As Integer

        myCombobox = CType(sender, ComboBox)

        ' "cboCh" is five characters, and the number after it is the row of assignment.
        selKanalNo = CInt(myCombobox.Name.Substring(5))
        ' The index is read once, before the Try, and the same value is used for both the range
        ' test and the write.
        selIndex = myCombobox.SelectedIndex
        Try
            ' Indices 0 and 1 store False and any later entry stores True. The channel's row is
            ' cleared first, so only the new index is marked. A cleared selection gives -1, which
            ' lies outside the array and ends in the message box.
            For i As Integer = 0 To noOfChannelsDefault
                ' Only columns 0 to noOfChannelsDefault are cleared. Any column above that keeps
                ' its earlier value.
                ModLA.assignment(selKanalNo, i) = False
            Next
            ' For example, picking index 5 in cboCh3 leaves assignment(3, 5) as the only True
            ' entry among the cleared columns. Index 0 or 1 leaves them all False.
            If selIndex > 1 Then
                ModLA.assignment(selKanalNo, selIndex) = True
            Else
                ModLA.assignment(selKanalNo, selIndex) = False
            End If
        Catch ex As Exception
            MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
        End Try
    End Sub

    ''' <summary>
    ''' Handles every cbConn checkbox. It writes lines().connected, then enables or disables the
    ''' channel's cboCh combobox and shows or hides the row's tbCh, cbS, btnCh and cboCh controls to
    ''' match. Load and btnReset2 set Checked in code, which runs this handler whenever the state
    ''' changes.
    ''' </summary>
    Private Sub cbConn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbConn0.CheckedChanged, _
                                                                                                          cbConn1.CheckedChanged, cbConn2.CheckedChanged, _
                                                                                                          cbConn3.CheckedChanged, cbConn4.CheckedChanged, _
                                                                                                          cbConn5.CheckedChanged, cbConn6.CheckedChanged, _
                                                                                                          cbConn7.CheckedChanged, cbConn8.CheckedChanged, _
                                                                                                          cbConn9.CheckedChanged, cbConn10.CheckedChanged, _
                                                                                                          cbConn11.CheckedChanged, cbConn12.CheckedChanged, _
                                                                                                          cbConn13.CheckedChanged, cbConn14.CheckedChanged, _
                                                                                                          cbConn15.CheckedChanged, cbConn16.CheckedChanged, _
                                                                                                          cbConn17.CheckedChanged, cbConn18.CheckedChanged, _
                                                                                                          cbConn19.CheckedChanged, cbConn20.CheckedChanged, _
                                                                                                          cbConn21.CheckedChanged, cbConn22.CheckedChanged, _
                                                                                                          cbConn23.CheckedChanged, cbConn24.CheckedChanged, _
                                                                                                          cbConn25.CheckedChanged, cbConn26.CheckedChanged, _
                                                                                                          cbConn27.CheckedChanged, cbConn28.CheckedChanged, _
                                                                                                          cbConn29.CheckedChanged, cbConn30.CheckedChanged, _
                                                                                                          cbConn31.CheckedChanged, cbConn32.CheckedChanged, _
                                                                                                          cbConn33.CheckedChanged, cbConn34.CheckedChanged, _
                                                                                                          cbConn35.CheckedChanged
        Dim myProcedure As String = "frmAssignment2: cbConn_CheckedChanged"
        Dim myKanalNo As Integer
        Dim myCheckbox As CheckBox
        Dim myControl As Control
        Dim myCombobox As ComboBox
        Dim myName As String


        myCheckbox = CType(sender, CheckBox)

        ' "cbConn" is six characters, so "cbConn5" gives 5. As in cbS_CheckedChanged,
        ' Indeterminate counts as connected.
        myKanalNo = CInt(myCheckbox.Name.Substring(6))
        ' If lines has no entry for this number, this block and both blocks after it end in their
        ' message boxes.
        Try
            If myCheckbox.CheckState Then ' checked
                ModLA.lines(myKanalNo).connected = True
            Else ' unchecked
                ModLA.lines(myKanalNo).connected = False
            End If
        Catch ex As Exception
            ' This block and the next both report (0); the third reports (1).
            MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
        End Try

        Try
            myName = "cboCh" + CStr(myKanalNo)
            ' Enabled follows lines().connected alone, whatever the channel's special flag is.
            For Each myControl In Me.TableLayoutPanel1.Controls
                If (TypeOf myControl Is ComboBox) Then
                    myCombobox = CType(myControl, ComboBox)
                    If myName = myCombobox.Name Then
                        If ModLA.lines(myKanalNo).connected Then
                            myCombobox.Enabled = True
                        Else
                            myCombobox.Enabled = False
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
        End Try
        Try
            ' Names are compared for equality, so "cbS1" never matches cbS12. Disconnecting only
            ' hides the row's controls; special, type and the interpreter selection stay as they
            ' are.
            For Each myControl In Me.TableLayoutPanel1.Controls
                ' Each of the four tests matches one control by its exact name. One pass over the
                ' panel sets all of them, and Visible follows connected each time.
                If myControl.Name = "tbCh" + CStr(myKanalNo) Then
                    If ModLA.lines(myKanalNo).connected Then
                        myControl.Visible = True
                    Else
                        myControl.Visible = False
                    End If
                End If
                If myControl.Name = "cbS" + CStr(myKanalNo) Then
                    If ModLA.lines(myKanalNo).connected Then
                        myControl.Visible = True
                    Else
                        myControl.Visible = False
                    End If
                End If
                ' A hidden btnCh cannot be clicked, so btnCh_Click cannot open the dialog for a
                ' disconnected channel.
                If myControl.Name = "btnCh" + CStr(myKanalNo) Then
                    If ModLA.lines(myKanalNo).connected Then
                        myControl.Visible = True
                    Else
                        myControl.Visible = False
                    End If
                End If
                ' cboCh is hidden as well as disabled by the block above. Its SelectedIndex, and
                ' so the channel's assignment row, is unchanged.
                If myControl.Name = "cboCh" + CStr(myKanalNo) Then
                    If ModLA.lines(myKanalNo).connected Then
                        myControl.Visible = True
                    Else
                        myControl.Visible = False
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(myProcedure + ": " + ex.GetType.Name + " / " + ex.Message + "(1)")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the resource string strNotYetRealized in a message box and changes no state.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        MsgBox(My.Resources.LAStrings.strNotYetRealized)
    End Sub

    ''' <summary>
    ''' Like the handler above: a message box with strNotYetRealized and nothing else.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        MsgBox(My.Resources.LAStrings.strNotYetRealized)
    End Sub
End Class
