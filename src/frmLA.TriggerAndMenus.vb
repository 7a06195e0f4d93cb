' Handles the toolbar selections, the two rows of trigger picture boxes and the mode, trigger,
' zoom and info menu items of frmLA. Each trigger picture box stands for one channel slot. The
' number in the box name, plus VScrollBar1.Value, is an index into trigger1 or trigger2, and each
' element there holds one state character (U, X, O, S, F or B) that decides the box's picture. The
' mouse handlers change a state and redraw the clicked box, showPbTR1 and showPbTR2 redraw a box
' for a given index, and ResetTrigger sets every state back to B. Most calls into myLA run inside
' SyncLock myLA, and failures go to ErrHandler with a fixed code per action and the pMe text
' naming the caller.
Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

#Region " allg. Variablen / Konstante "


#End Region

#Region " Menu-Ereignisse "

    Private Sub tsbTime_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTime.SelectedIndexChanged

        Const pMe As String = "frmLA: tsbTime_SelectedIndexChanged"

        ' Only the list position is kept, not the entry text, so the meaning of myTime depends on
        ' the order of the items in tsbTime; with no selection SelectedIndex is -1 and that value
        ' is stored.
        myTime = tsbTime.SelectedIndex
    End Sub

    Private Sub tsbPreTrigger_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPreTrigger.SelectedIndexChanged

        Const pMe As String = "frmLA: tsbPreTrigger_SelectedIndexChanged"

        SyncLock myLA
        End SyncLock


    End Sub

    Private Sub tsbDevice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDevice.SelectedIndexChanged

        Const pMe As String = "frmLA: tsbDevice_SelectedIndexChanged"

        SyncLock myLA
            ' Combo position k maps to devArr(k + 1), so devArr is shifted by one against the
            ' list; if the selection is cleared, SelectedIndex is -1 and devArr(0) is read. The
            ' value is converted to UInteger and written while myLA is locked, so other code
            ' holding the same lock never sees the change halfway.
            LA.devHandler = CUInt(devArr(tsbDevice.SelectedIndex + 1).value)
        End SyncLock

    End Sub

#End Region

#Region " Ereignisse "

    'Eventhandler für Ereignis in Form front
    Private Sub pbTR1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles pbTR1_35.MouseUp, pbTR1_3.MouseUp, pbTR1_1.MouseUp, pbTR1_0.MouseUp, pbTR1_2.MouseUp, pbTR1_4.MouseUp, pbTR1_5.MouseUp, pbTR1_6.MouseUp, pbTR1_7.MouseUp, pbTR1_8.MouseUp, pbTR1_9.MouseUp, pbTR1_10.MouseUp, pbTR1_11.MouseUp, pbTR1_12.MouseUp, pbTR1_13.MouseUp, pbTR1_14.MouseUp, pbTR1_15.MouseUp, pbTR1_16.MouseUp, pbTR1_17.MouseUp, pbTR1_18.MouseUp, pbTR1_19.MouseUp, pbTR1_20.MouseUp, pbTR1_21.MouseUp, pbTR1_22.MouseUp, pbTR1_23.MouseUp, pbTR1_24.MouseUp, pbTR1_25.MouseUp, pbTR1_26.MouseUp, pbTR1_27.MouseUp, pbTR1_28.MouseUp, pbTR1_29.MouseUp, pbTR1_30.MouseUp, pbTR1_31.MouseUp, pbTR1_32.MouseUp, pbTR1_33.MouseUp, pbTR1_34.MouseUp

        Const pMe As String = "frmLA: pbTR1_MouseUp"

        'trigger erhöhen und Bild anzeigen
        'Trigger1:    ACHTUNG x Byte => x* 100000000 Byte

        Dim l_index As Integer = VScrollBar1.Value
        Dim Zahl As String
        Dim picName As String
        Dim I As Integer
        Dim txtPicSender As System.Windows.Forms.PictureBox

        ' The direct cast throws InvalidCastException if sender is not a PictureBox; every event
        ' in the Handles list comes from a pbTR1_ control.
        txtPicSender = CType(sender, System.Windows.Forms.PictureBox)
        picName = txtPicSender.Name

        'sende channel : wandle channel aus picture-Name
        Zahl = picName.Substring(6)
        ' Names have the form pbTR1_<n>, whose prefix is six characters, so Substring(6) leaves
        ' only the digits, e.g. "pbTR1_12" gives "12". If that rest is not numeric, the handler
        ' reports code 600 and changes neither state nor picture.
        If Not IsNumeric(Zahl) Then
            's.o. pMe damit verknüpfen, d.h. 601 aufrufen und falls etwas in 601
            'matcht Message ausgeben. Es kann in "Case Else" natürlich
            'selbsttätig irgendwas gemacht werden, d.h. Programmverhalten geregelt
            'werden
            I = 600
            ' Every ErrHandler call in this file passes False and an empty string; only the code
            ' and pMe differ.
            ErrHandler(I, pMe, False, "")
        Else
            'nun haben wir einen good guy
            I = CInt(Zahl) + l_index

            Dim bild As System.Drawing.Bitmap
            bild = My.Resources.KEIN
            Select Case e.Button
                ' A left click steps through a closed cycle of six states, U → O → S → F → X → B →
                ' U, so six clicks bring a channel back to where it started; each new state gets
                ' its own picture.
                Case MouseButtons.Left
                    Select Case trigger1(I)
                        Case "U"c
                            trigger1(I) = "O"c
                            bild = My.Resources.ObenBlau
                        Case "X"c
                            trigger1(I) = "B"c
                            bild = My.Resources.BeideBlau
                        Case "O"c
                            trigger1(I) = "S"c
                            bild = My.Resources.SteigBlau
                        Case "S"c
                            trigger1(I) = "F"c
                            bild = My.Resources.FallBlau
                        Case "F"c
                            trigger1(I) = "X"c
                            bild = My.Resources.EgalBlau
                        Case "B"c
                            trigger1(I) = "U"c
                            bild = My.Resources.UntenBlau
                    End Select
                ' A middle click only alternates between S and F: S becomes F, and every other
                ' known state, F included, becomes S.
                Case MouseButtons.Middle
                    Select Case trigger1(I)
                        Case "U"c
                            trigger1(I) = "S"c
                            bild = My.Resources.SteigBlau
                        Case "X"c
                            trigger1(I) = "S"c
                            bild = My.Resources.SteigBlau
                        Case "O"c
                            trigger1(I) = "S"c
                            bild = My.Resources.SteigBlau
                        Case "S"c
                            trigger1(I) = "F"c
                            bild = My.Resources.FallBlau
                        Case "F"c
                            trigger1(I) = "S"c
                            bild = My.Resources.SteigBlau
                        Case "B"c
                            trigger1(I) = "S"c
                            bild = My.Resources.SteigBlau
                    End Select
                ' A right click sets B from any state, even an unknown character; this is the same
                ' value ResetTrigger uses.
                Case MouseButtons.Right
                    bild = My.Resources.BeideBlau
                    trigger1(I) = "B"c
            End Select
            ' If the button is none of the three, or trigger1(I) holds a character outside the
            ' six, the box shows KEIN while trigger1(I) stays as it was. Refresh repaints the box
            ' at once instead of waiting for the next paint message.
            txtPicSender.Image = bild
            txtPicSender.Refresh()

        End If

    End Sub 'pbTR1_MouseUp

    ''' <summary>
    ''' Draws the picture for trigger1(n) into the given box. The caller supplies the array index n,
    ''' so any scroll offset must already be in it. The digits in the box name are only checked to
    ''' be numeric and are not used as the index.
    ''' </summary>
    Private Sub showPbTR1(ByVal txtPicSender As PictureBox, ByVal n As Integer)
        Const pMe As String = "frmLA: showPbTR1"

        Dim bild As System.Drawing.Bitmap
        Dim I As Integer
        Dim picName As String
        Dim Zahl As String

        picName = txtPicSender.Name
        'sende channel : wandle channel aus picture-Name
        Zahl = picName.Substring(6)
        If Not IsNumeric(Zahl) Then
            'wie oben Behandlung von Fehler
            I = 600
            ErrHandler(I, pMe, False, "")
        Else
            'nun haben wir einen good guy
            bild = My.Resources.KEIN

            ' Uses the same character-to-picture mapping as pbTR1_MouseUp; an unknown character
            ' leaves KEIN in the box.
            Select Case trigger1(n)
                Case "U"c
                    bild = My.Resources.UntenBlau
                Case "X"c
                    bild = My.Resources.EgalBlau
                Case "O"c
                    bild = My.Resources.ObenBlau
                Case "S"c
                    bild = My.Resources.SteigBlau
                Case "F"c
                    bild = My.Resources.FallBlau
                Case "B"c
                    bild = My.Resources.BeideBlau
            End Select

            txtPicSender.Image = bild
            txtPicSender.Refresh()
        End If
    End Sub 'showPbTR1

    ''' <summary>
    ''' Counterpart of showPbTR1 for trigger2. It uses the same name check, takes n as the index
    ''' unchanged and draws the same blue pictures for each state.
    ''' </summary>
    Private Sub showPbTR2(ByVal txtPicSender As PictureBox, ByVal n As Integer)
        Const pMe As String = "frmLA: showPbTR2"

        Dim bild As System.Drawing.Bitmap
        Dim Zahl As String, I As Integer
        Dim picName As String

        picName = txtPicSender.Name
        'sende channel : wandle channel aus picture-Name
        Zahl = picName.Substring(6)
        If Not IsNumeric(Zahl) Then
            'wie oben Behandlung von Fehler
            I = 600
            ErrHandler(I, pMe, False, "")
        Else
            'nun haben wir einen good guy
            bild = My.Resources.KEIN

            Select Case trigger2(n)
                Case "U"c
                    bild = My.Resources.UntenBlau
                Case "X"c
                    bild = My.Resources.EgalBlau
                Case "O"c
                    bild = My.Resources.ObenBlau
                Case "S"c
                    bild = My.Resources.SteigBlau
                Case "F"c
                    bild = My.Resources.FallBlau
                Case "B"c
                    bild = My.Resources.BeideBlau
            End Select

            txtPicSender.Image = bild
            txtPicSender.Refresh()
        End If
    End Sub 'showPbTR2

    'Eventhandler für Ereignis in Form front
    Private Sub pbTR2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles pbTR2_35.MouseUp, pbTR2_3.MouseUp, pbTR2_1.MouseUp, pbTR2_0.MouseUp, pbTR2_2.MouseUp, pbTR2_4.MouseUp, pbTR2_5.MouseUp, pbTR2_6.MouseUp, pbTR2_7.MouseUp, pbTR2_8.MouseUp, pbTR2_9.MouseUp, pbTR2_10.MouseUp, pbTR2_11.MouseUp, pbTR2_12.MouseUp, pbTR2_13.MouseUp, pbTR2_14.MouseUp, pbTR2_15.MouseUp, pbTR2_16.MouseUp, pbTR2_17.MouseUp, pbTR2_18.MouseUp, pbTR2_19.MouseUp, pbTR2_20.MouseUp, pbTR2_21.MouseUp, pbTR2_22.MouseUp, pbTR2_23.MouseUp, pbTR2_24.MouseUp, pbTR2_25.MouseUp, pbTR2_26.MouseUp, pbTR2_27.MouseUp, pbTR2_28.MouseUp, pbTR2_29.MouseUp, pbTR2_30.MouseUp, pbTR2_31.MouseUp, pbTR2_32.MouseUp, pbTR2_33.MouseUp, pbTR2_34.MouseUp
        'trigger erhöhen und Bild anzeigen
        'Trigger2:    ACHTUNG x Byte => x* 100000000 Byte

        'l_index ist der Offset, auf die der ScrollBarwert gesetzt wird.
        'So soll verhindert werden, daß ein Bild falsch adressiert werden
        'kann
        Const pMe As String = "frmLA: pbTR2_MouseUp"

        ' Follows the same flow as pbTR1_MouseUp but edits trigger2; the pbTR2_ prefix is also six
        ' characters long, so Substring(6) again leaves the digits. The three button tests are
        ' separate If blocks, and since each one tests for equality, at most one of them runs per
        ' event.
        Dim l_index As Integer = VScrollBar1.Value
        Dim Zahl As String
        Dim picName As String
        Dim I As Integer
        Dim txtPicSender As System.Windows.Forms.PictureBox

        txtPicSender = CType(sender, System.Windows.Forms.PictureBox)
        picName = txtPicSender.Name

        'sende channel : wandle channel aus picture-Name
        Zahl = picName.Substring(6)
        If Not IsNumeric(Zahl) Then
            'Fehleranalyse und -behandlung in Routine selbst, alternativ hier tun,
            'nötig wäre auch Fehlernummer
            I = 600
            ErrHandler(I, pMe, False, "")
        Else
            'nun haben wir einen good guy
            I = CInt(Zahl) + l_index

            ' The index is worked out as for trigger1, e.g. pbTR2_0 with the scroll bar at 20
            ' edits trigger2(20); KEIN remains if no block matches.
            Dim bild As System.Drawing.Bitmap
            bild = My.Resources.KEIN

            ' A left click uses the same six-step cycle as trigger1, U → O → S → F → X → B → U.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Select Case trigger2(I)
                    Case "U"c
                        trigger2(I) = "O"c
                        bild = My.Resources.ObenBlau
                    Case "X"c
                        trigger2(I) = "B"c
                        bild = My.Resources.BeideBlau
                    Case "O"c
                        trigger2(I) = "S"c
                        bild = My.Resources.SteigBlau
                    Case "S"c
                        trigger2(I) = "F"c
                        bild = My.Resources.FallBlau
                    Case "F"c
                        trigger2(I) = "X"c
                        bild = My.Resources.EgalBlau
                    Case "B"c
                        trigger2(I) = "U"c
                        bild = My.Resources.UntenBlau
                End Select
            End If

            ' A middle click toggles between S and F; every state except S becomes S.
            If e.Button = Windows.Forms.MouseButtons.Middle Then
                Select Case trigger2(I)
                    Case "U"c
                        trigger2(I) = "S"c
                        bild = My.Resources.SteigBlau
                    Case "X"c
                        trigger2(I) = "S"c
                        bild = My.Resources.SteigBlau
                    Case "O"c
                        trigger2(I) = "S"c
                        bild = My.Resources.SteigBlau
                    Case "S"c
                        trigger2(I) = "F"c
                        bild = My.Resources.FallBlau
                    Case "F"c
                        trigger2(I) = "S"c
                        bild = My.Resources.SteigBlau
                    Case "B"c
                        trigger2(I) = "S"c
                        bild = My.Resources.SteigBlau
                End Select
            End If

            ' A right click forces B whatever the current character.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                bild = My.Resources.BeideBlau
                trigger2(I) = "B"c
            End If
            txtPicSender.Image = bild
            txtPicSender.Refresh()
        End If

    End Sub 'pbTR2_MouseUp

    'Reset Triggerbedingungen
    Private Sub ResetTrigger()
        ' Sets every channel of both arrays to B and repaints all 36 boxes of each row. The loop
        ' bound is inclusive, so trigger1 and trigger2 need at least maxChannels + 1 elements.
        Const pMe As String = "frmLA: ResetTrigger"

        For I As Integer = 0 To maxChannels
            trigger1(I) = "B"c
            trigger2(I) = "B"c
        Next

        ' Pictures are assigned directly to each named box, not through showPbTR1 or showPbTR2,
        ' and do not depend on the scroll position. If an exception occurs, the states are already
        ' reset, the boxes not yet reached keep their old picture, and the error is shown in a
        ' message box.
        Try
            pbTR1_0.Image = My.Resources.BeideBlau
            pbTR1_1.Image = My.Resources.BeideBlau
            pbTR1_2.Image = My.Resources.BeideBlau
            pbTR1_3.Image = My.Resources.BeideBlau
            pbTR1_4.Image = My.Resources.BeideBlau
            pbTR1_5.Image = My.Resources.BeideBlau
            pbTR1_6.Image = My.Resources.BeideBlau
            pbTR1_7.Image = My.Resources.BeideBlau
            pbTR1_8.Image = My.Resources.BeideBlau
            pbTR1_9.Image = My.Resources.BeideBlau
            pbTR1_10.Image = My.Resources.BeideBlau
            pbTR1_11.Image = My.Resources.BeideBlau
            pbTR1_12.Image = My.Resources.BeideBlau
            pbTR1_13.Image = My.Resources.BeideBlau
            pbTR1_14.Image = My.Resources.BeideBlau
            pbTR1_15.Image = My.Resources.BeideBlau
            pbTR1_16.Image = My.Resources.BeideBlau
            pbTR1_17.Image = My.Resources.BeideBlau
            pbTR1_18.Image = My.Resources.BeideBlau
            pbTR1_19.Image = My.Resources.BeideBlau
            pbTR1_20.Image = My.Resources.BeideBlau
            pbTR1_21.Image = My.Resources.BeideBlau
            pbTR1_22.Image = My.Resources.BeideBlau
            pbTR1_23.Image = My.Resources.BeideBlau
            pbTR1_24.Image = My.Resources.BeideBlau
            pbTR1_25.Image = My.Resources.BeideBlau
            pbTR1_26.Image = My.Resources.BeideBlau
            pbTR1_27.Image = My.Resources.BeideBlau
            pbTR1_28.Image = My.Resources.BeideBlau
            pbTR1_29.Image = My.Resources.BeideBlau
            pbTR1_30.Image = My.Resources.BeideBlau
            pbTR1_31.Image = My.Resources.BeideBlau
            pbTR1_32.Image = My.Resources.BeideBlau
            pbTR1_33.Image = My.Resources.BeideBlau
            pbTR1_34.Image = My.Resources.BeideBlau
            pbTR1_35.Image = My.Resources.BeideBlau

            pbTR2_0.Image = My.Resources.BeideRot
            pbTR2_1.Image = My.Resources.BeideRot
            pbTR2_2.Image = My.Resources.BeideRot
            pbTR2_3.Image = My.Resources.BeideRot
            pbTR2_4.Image = My.Resources.BeideRot
            pbTR2_5.Image = My.Resources.BeideRot
            pbTR2_6.Image = My.Resources.BeideRot
            pbTR2_7.Image = My.Resources.BeideRot
            pbTR2_8.Image = My.Resources.BeideRot
            pbTR2_9.Image = My.Resources.BeideRot
            pbTR2_10.Image = My.Resources.BeideRot
            pbTR2_11.Image = My.Resources.BeideRot
            pbTR2_12.Image = My.Resources.BeideRot
            pbTR2_13.Image = My.Resources.BeideRot
            pbTR2_14.Image = My.Resources.BeideRot
            pbTR2_15.Image = My.Resources.BeideRot
            pbTR2_16.Image = My.Resources.BeideRot
            pbTR2_17.Image = My.Resources.BeideRot
            pbTR2_18.Image = My.Resources.BeideRot
            pbTR2_19.Image = My.Resources.BeideRot
            pbTR2_20.Image = My.Resources.BeideRot
            pbTR2_21.Image = My.Resources.BeideRot
            pbTR2_22.Image = My.Resources.BeideRot
            pbTR2_23.Image = My.Resources.BeideRot
            pbTR2_24.Image = My.Resources.BeideRot
            pbTR2_25.Image = My.Resources.BeideRot
            pbTR2_26.Image = My.Resources.BeideRot
            pbTR2_27.Image = My.Resources.BeideRot
            pbTR2_28.Image = My.Resources.BeideRot
            pbTR2_29.Image = My.Resources.BeideRot
            pbTR2_30.Image = My.Resources.BeideRot
            pbTR2_31.Image = My.Resources.BeideRot
            pbTR2_32.Image = My.Resources.BeideRot
            pbTR2_33.Image = My.Resources.BeideRot
            pbTR2_34.Image = My.Resources.BeideRot
            pbTR2_35.Image = My.Resources.BeideRot
        Catch ex As Exception
            MsgBox("Fehler: " & pMe & ex.GetType.Name & " / " & ex.Message)
        End Try

    End Sub 'ResetTrigger


    Private Sub miModeSingle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miModeSingle.Click

        Const pMe As String = "frmLA: miModeSingle_Click"

        ' Clears myTriggerIgnore and marks the data as unsaved before starting a single run, which
        ' happens under the lock on myLA. Any nonzero result from runSingle is replaced by code
        ' 650 for ErrHandler, so the device's own return value is not passed on.
        myTriggerIgnore = False
        basics.isSaved = False

        Dim I As Integer
        SyncLock myLA
            I = myLA.runSingle
            If I <> 0 Then
                I = 650
                ErrHandler(I, pMe, False, "")
            End If
        End SyncLock

    End Sub 'miModeSingle_Click


    Private Sub miModeStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miModeStart.Click

        Const pMe As String = "frmLA:miModeStart_Click"

        ' Prepares the flags the same way as miModeSingle, then calls startMeasure; this call is
        ' not made inside SyncLock myLA. A nonzero result is reported as code 660.
        myTriggerIgnore = False
        basics.isSaved = False

        Dim I As Integer
            I = myLA.startMeasure
            If I <> 0 Then
                I = 660
                ErrHandler(I, pMe, False, "")
            End If
    End Sub 'miModeStart_Click

    Private Sub miModeStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miModeStop.Click

        Const pMe As String = "frmLA:miModeStop_Click"

        ' Calls stopMeasure under the lock on myLA and leaves myTriggerIgnore and basics.isSaved
        ' as they are; a nonzero result is reported as code 670.
        Dim I As Integer = 0
        SyncLock myLA
            I = myLA.stopMeasure()
            If I <> 0 Then
                I = 670
                ErrHandler(I, pMe, False, "")
            End If
        End SyncLock

    End Sub 'miModeStop_Click

    Private Sub miTriggerIgnore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miTriggerIgnore.Click

        Const pMe As String = "frmLA: miTriggerIgnore_Click"

        ' Makes the same runSingle call as miModeSingle, but sets myTriggerIgnore to True before
        ' the run starts. A failure is reported as code 680 instead of 650, so the two menu items
        ' can be told apart.
        myTriggerIgnore = True
        basics.isSaved = False

        Dim I As Integer
        SyncLock myLA
            I = myLA.runSingle
            If I <> 0 Then
                I = 680
                ErrHandler(I, pMe, False, "")
            End If
        End SyncLock

    End Sub 'miTriggerIgnore_Click

    Private Sub miTriggerReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miTriggerReset.Click

        Const pMe As String = "frmLA: miTriggerReset_Click"

        ' Only the trigger states and pictures are reset; myTriggerIgnore, basics.isSaved and the
        ' device state stay unchanged.
        ResetTrigger()

    End Sub 'miTriggerReset_Click

    Private Sub miZoomMinus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoomMinus.Click

        Const pMe As String = "frmLA: miZoomMinus_Click"

        ' Each of the four zoom items forwards to its own zoom routine and does no further work
        ' here.
        zoomMinus()

    End Sub 'miZoomMinus_Click

    Private Sub miZoomPlus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoomPlus.Click

        Const pMe As String = "frmLA: miZoomPlus_Click"

        zoomPlus()

    End Sub 'miZoomPlus_Click


    Private Sub miZoomMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoomMax.Click

        Const pMe As String = "frmLA: miZoomMax_Click"

        zoomMax()

    End Sub 'miZoomMax_Click

    Private Sub miZoomMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miZoomMin.Click

        Const pMe As String = "frmLA: miZoomMin_Click"

        zoomMin()

    End Sub 'miZoomMin_Click

    Private Sub mmiInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmiInfo.Click

        Const pMe As String = "frmLA: mmiInfo_Click"

        Try
            ' Show opens the about box without blocking, so the main form stays usable; any
            ' exception is shown in a message box with pMe, the exception type and its message.
            AboutBox2.Show()
        Catch ex As Exception
            MsgBox("Fehler: " & pMe & ex.GetType.Name & " / " & ex.Message)
        End Try

    End Sub 'mmiInfo_Click

#End Region

#Region " Routinen "
#End Region

End Class
