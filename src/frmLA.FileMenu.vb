' Implements the File menu commands and the two scroll bars of the analyser window. A capture is
' stored as a .la data file plus a configuration pair. The pair's .xsd and .xml names are cut from
' the .la path through an intermediate .conf name, which is kept in myConfFileName so a later
' plain Save can reuse it. Loads and saves go through OpenConfigDS/SaveConfigDS for LA.myLAConf
' and LA.myHWInfo, under SyncLock myLA, and through OpenFile/SaveFile for the data. Each failure
' is turned into a fixed code for ErrHandler. After a load, HScrollBar1 takes the stored position
' and myLA.refreshData rebuilds the view from it; the vertical scroll bar instead shifts which
' channel each trigger picture row shows.
Imports System.IO
Imports basics
Imports modLa
Imports System.Drawing.Printing

Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

    'Declarations

    Private Sub miNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miNew.Click

        ' Built from the startup folder. The branch below depends only on whether Default.la
        ' exists there.
        Dim myConfFile As String                        ' Configuration file
        Dim myDSconfName As String                      ' dsconfName: Name of configuration file with typed Dataset with extension '.xsd'
        Dim myDSconfdata As String                      ' dsconfdata: Name of configuration file with typed Dataset with extension '.xml'
        Dim myColor As Bitmap
        Dim myErr As Integer

        Dim myErrFunc As String = "frmLA: miNew_Click"

        ' New either reloads the configuration that belongs to Default.la next to the executable,
        ' or, when that file is absent, resets the channel rows and triggers in the form by hand.
        myConfFile = System.Windows.Forms.Application.StartupPath & "\Default.la"

        If myConfFile <> "" And My.Computer.FileSystem.FileExists(myConfFile) Then

            ' The name is cut at the last ".la" in the whole path, e.g. C:\Tool\Default.la
            ' becomes C:\Tool\Default.conf. The ".conf" name is then cut again to build the .xsd
            ' and .xml names.
            myConfFile = myConfFile.Substring(0, myConfFile.LastIndexOf(".la")) & ".conf"

            SyncLock myLA

                ' Continuing the example, C:\Tool\Default.conf gives C:\Tool\Default.xsd here and
                ' C:\Tool\Default.xml on the next line.
                myDSconfName = myConfFile.Substring(0, myConfFile.LastIndexOf(".conf")) & ".xsd"
                myDSconfdata = myConfFile.Substring(0, myConfFile.LastIndexOf(".conf")) & ".xml"
                ' OpenConfigDS also receives oldScrollValue; the value that variable holds
                ' afterwards is what HScrollBar1 is set to below.
                myErr = OpenConfigDS(myDSconfName, myDSconfdata, LA.myLAConf, LA.myHWInfo, oldScrollValue)
                If myErr <> 0 Then
                    ' Any nonzero result from OpenConfigDS is replaced by 751, so ErrHandler never
                    ' sees the original code. The reset below still runs.
                    myErr = 751
                    ErrHandler(myErr, myErrFunc, False)
                End If

            End SyncLock

            ' Both trigger-active flags are cleared whether or not the configuration loaded.
            myTrigg1IsActive = False
            myTrigg2IsActive = False

            ' Setting Value raises HScrollBar1_ValueChanged only when the number differs, so the
            ' explicit refreshData below still covers the unchanged case. A value outside
            ' Minimum..Maximum makes the ScrollBar throw ArgumentOutOfRangeException, and nothing
            ' here catches it.
            HScrollBar1.Value = oldScrollValue

            SyncLock myLA
                myLA.refreshData(HScrollBar1.Value)
            End SyncLock

        Else

                ' initialize

                ' clear label text tbCH
                Try
                    ' Inclusive bound, so maxChannels + 1 rows are reset. Names are compared for
                    ' equality, so "tbCh_1" never matches the "tbCh_10" control.
                    For j As Integer = 0 To maxChannels

                        For Each txtBox As Control In TableLayoutPanel1.Controls

                            If txtBox.Name = "tbCh_" & j.ToString Then
                                txtBox.Text = "channel " & j.ToString
                            End If

                            ' clear label text tbC1, tbC2
                            If txtBox.Name = "tbC1_" & j.ToString Then
                                txtBox.Text = " "
                            End If

                            If txtBox.Name = "tbC2_" & j.ToString Then
                                txtBox.Text = " "
                            End If

                        Next
                    Next j
                Catch ex As Exception
                    MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                End Try

                ' The time selection and the pretrigger both fall back to fixed indices, 1 and 0.
                myTime = 1
                tsbTime.SelectedIndex = myTime

                SyncLock myLA
                    ' pretrigger is written inside the lock because LA.myLAConf is shared with the
                    ' configuration load and save paths.
                    LA.myLAConf.pretrigger = 0
                    tsbPreTrigger.SelectedIndex = LA.myLAConf.pretrigger
                End SyncLock

                myColor = Nothing

                For j As Integer = 0 To maxChannels


                    ' Both trigger arrays are set to "B" before the Select below reads them, so in
                    ' this branch each Select takes the "B" case and every trigger picture gets
                    ' BeideRot.
                    trigger1(j) = "B"c

                    trigger2(j) = "B"c

                    ' KEIN is the fallback image; any character not listed in the Select keeps it.
                    myColor = My.Resources.KEIN

                    Try

                        Select Case trigger1(j)

                            Case "U"c
                                myColor = My.Resources.UntenRot


                            Case "O"c
                                myColor = My.Resources.ObenRot


                            Case "B"c
                                myColor = My.Resources.BeideRot


                            Case "S"c
                                myColor = My.Resources.SteigRot


                            Case "F"c
                                myColor = My.Resources.FallRot


                            Case "X"c
                                myColor = My.Resources.EgalRot


                            Case Else ' do nothing

                        End Select

                    Catch ex As Exception
                        MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                    End Try

                    Try

                        For Each picBox As Control In TableLayoutPanel1.Controls

                            If picBox.Name = "pbTR1_" & j.ToString Then
                                ' DirectCast throws InvalidCastException if a control with this
                                ' name is not a PictureBox. The Catch turns that into a message
                                ' box and goes on with the next channel.
                                Dim myPictureBox = DirectCast(picBox, PictureBox)
                                myPictureBox.Image = myColor
                            End If

                        Next

                    Catch ex As Exception
                        MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                    End Try

                    ' Reset before the second lookup, so a trigger 2 character without its own
                    ' case does not inherit trigger 1's image.
                    myColor = My.Resources.KEIN

                    Try

                        Select Case trigger2(j)

                            Case "U"c
                                myColor = My.Resources.UntenRot


                            Case "O"c
                                myColor = My.Resources.ObenRot


                            Case "B"c
                                myColor = My.Resources.BeideRot


                            Case "S"c
                                myColor = My.Resources.SteigRot


                            Case "F"c
                                myColor = My.Resources.FallRot


                            Case "X"c
                                myColor = My.Resources.EgalRot


                            Case Else ' do nothing

                        End Select

                    Catch ex As Exception
                        MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                    End Try

                    Try

                        For Each picBox2 As Control In TableLayoutPanel1.Controls

                            If picBox2.Name = "pbTR2_" & j.ToString Then
                                Dim myPictureBox2 = DirectCast(picBox2, PictureBox)
                                myPictureBox2.Image = myColor
                            End If

                        Next

                    Catch ex As Exception
                        MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                    End Try

                Next j

            End If
            ' Sits after End If, so the view is redrawn in both the reload and the reset branch.
            pbView.Refresh()
    End Sub

    Private Sub miOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miOpen.Click

        Dim myErrFunc As String = "frmLA: miOpen_Click "
        Dim myDialogResut As DialogResult
        Dim myErr As Integer
        Dim myDSconfdata As String                          ' data file with typed dataset 
        Dim myDSconfName As String
        Dim myRetVal As Boolean

        ' Starts nonzero so that a cancelled dialog, a caught exception or any failed step leaves
        ' myErr <> 0 and skips the trigger copy at the end.
        myErr = -1

        OpenFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        OpenFileDialog1.Filter = "LA-Daten|*.la"

        Try

            myDialogResut = OpenFileDialog1.ShowDialog()

            If myDialogResut = Windows.Forms.DialogResult.OK Then

                Try

                    If OpenFileDialog1.FileName <> "" Then


                        ' myLa has to be initialised first
                        myRetVal = myLA.refreshDevices(False)

                        myFileName = OpenFileDialog1.FileName

                        ' If the chosen path contains no ".la", LastIndexOf returns -1 and
                        ' Substring throws ArgumentOutOfRangeException. The inner Catch then sets
                        ' myErr to 120.
                        myConfFileName = myFileName.Substring(0, myFileName.LastIndexOf(".la")) & ".conf"

                        SyncLock myLA

                            myDSconfName = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xsd"
                            myDSconfdata = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xml"
                            ' The configuration is loaded before the data file, and a failure here
                            ' stops both the data load and the scroll restore.
                            myErr = OpenConfigDS(myDSconfName, myDSconfdata, LA.myLAConf, LA.myHWInfo, oldScrollValue)

                        End SyncLock


                        If myErr <> 0 Then
                            ' Replaces the original code with 761. This code is also what blocks
                            ' the myErr = 0 block that follows.
                            myErr = 761
                            ErrHandler(myErr, myErrFunc, False)

                        End If

                        If myErr = 0 Then

                            ' OpenFile runs only after OpenConfigDS succeeded. Its failure is
                            ' reported as 760, but the scroll restore below still runs.
                            myErr = OpenFile(myFileName)

                            If myErr <> 0 Then
                                myErr = 760
                                ErrHandler(myErr, myErrFunc, False)
                            End If

                            ' Each step runs only after the one before succeeded, so the trigger
                            ' copy at the end needs OpenFile, interpreterData and
                            ' restartInterpreter to succeed.
                            If myErr = 0 Then
                                myErr = myLA.interpreterData()
                                If myErr = 0 Then myErr = frmConfigCh.restartInterpreter()
                                ' A failed interpreter step is reported as the load errors above are.
                                If myErr <> 0 Then ErrHandler(myErr, myErrFunc, False)
                            End If

                            ' Runs whenever the configuration loaded, even if OpenFile or the
                            ' interpreter steps failed, because it lies outside the inner myErr =
                            ' 0 test.
                            HScrollBar1.Value = oldScrollValue

                            SyncLock myLA
                                myLA.refreshData(HScrollBar1.Value)
                            End SyncLock

                        End If

                    End If

                Catch ex As Exception
                    ' Sets a nonzero code so the trigger copy after the outer Try is skipped when
                    ' loading throws.
                    myErr = 120
                    MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                End Try

            ElseIf myDialogResut = Windows.Forms.DialogResult.Cancel Then ' Cancelled

            Else

                ' Only dialog results other than OK and Cancel reach this branch.
                myErr = 762
                ErrHandler(myErr, myErrFunc, False)

            End If

        Catch ex As Exception
            MsgBox("Fehler:" & ex.GetType.Name & "/" & ex.Message)
        End Try

        ' Only a fully successful open reaches this point: configuration, data file and both
        ' interpreter steps.
        If myErr = 0 Then

            SyncLock myLA
                ' triggers are provided in configuration file
                LA.TR0(0, 0) = LA.myLAConf.triggArr(0)
                ' triggArr holds 32 entries in blocks of eight, TR0, TR1, TRSF, TRFF in that
                ' order. Within a block, index = row * 4 + column; for example triggArr(13) = 8 +
                ' 1 * 4 + 1 lands in TR1(1, 1).
                LA.TR0(0, 1) = LA.myLAConf.triggArr(1)
                LA.TR0(0, 2) = LA.myLAConf.triggArr(2)
                LA.TR0(0, 3) = LA.myLAConf.triggArr(3)
                LA.TR0(1, 0) = LA.myLAConf.triggArr(4)
                LA.TR0(1, 1) = LA.myLAConf.triggArr(5)
                LA.TR0(1, 2) = LA.myLAConf.triggArr(6)
                LA.TR0(1, 3) = LA.myLAConf.triggArr(7)

                LA.TR1(0, 0) = LA.myLAConf.triggArr(8)
                LA.TR1(0, 1) = LA.myLAConf.triggArr(9)
                LA.TR1(0, 2) = LA.myLAConf.triggArr(10)
                LA.TR1(0, 3) = LA.myLAConf.triggArr(11)
                LA.TR1(1, 0) = LA.myLAConf.triggArr(12)
                LA.TR1(1, 1) = LA.myLAConf.triggArr(13)
                LA.TR1(1, 2) = LA.myLAConf.triggArr(14)
                LA.TR1(1, 3) = LA.myLAConf.triggArr(15)

                LA.TRSF(0, 0) = LA.myLAConf.triggArr(16)
                LA.TRSF(0, 1) = LA.myLAConf.triggArr(17)
                LA.TRSF(0, 2) = LA.myLAConf.triggArr(18)
                LA.TRSF(0, 3) = LA.myLAConf.triggArr(19)
                LA.TRSF(1, 0) = LA.myLAConf.triggArr(20)
                LA.TRSF(1, 1) = LA.myLAConf.triggArr(21)
                LA.TRSF(1, 2) = LA.myLAConf.triggArr(22)
                LA.TRSF(1, 3) = LA.myLAConf.triggArr(23)

                LA.TRFF(0, 0) = LA.myLAConf.triggArr(24)
                LA.TRFF(0, 1) = LA.myLAConf.triggArr(25)
                LA.TRFF(0, 2) = LA.myLAConf.triggArr(26)
                LA.TRFF(0, 3) = LA.myLAConf.triggArr(27)
                LA.TRFF(1, 0) = LA.myLAConf.triggArr(28)
                LA.TRFF(1, 1) = LA.myLAConf.triggArr(29)
                LA.TRFF(1, 2) = LA.myLAConf.triggArr(30)
                LA.TRFF(1, 3) = LA.myLAConf.triggArr(31)

                ' The pretrigger combo box is synced to the value just loaded into LA.myLAConf.
                tsbPreTrigger.SelectedIndex = LA.myLAConf.pretrigger

            End SyncLock

            pbView.Refresh()

        End If

    End Sub

    Private Sub miSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSave.Click

        Dim myErrFunc As String = "frmLA: miSave_Click "
        Dim myErr As Integer
        Dim dataErr As Integer                              ' result of the data file save
        Dim myDSconfdata As String                          ' data file with typed dataset 
        Dim myDSconfName As String

        ' With a known file name, Save writes to it without asking. Otherwise it behaves like Save
        ' As, except that the suggested name is not preset.
        If myFileName <> "" Then
            If File.Exists(myFileName) Then
                Dim soFileInfo As System.IO.FileInfo = New System.IO.FileInfo(myFileName)
                ' Any set attribute, such as ReadOnly or Hidden, is replaced by Normal before
                ' writing, so SaveFile can overwrite the existing file.
                If Not soFileInfo.Attributes = 0 Then
                    soFileInfo.Attributes = System.IO.FileAttributes.Normal
                End If
            End If

            myErr = SaveFile(myFileName)

            If myErr <> 0 Then
                myErr = 770
                ErrHandler(myErr, myErrFunc, False)
            End If
            ' The data-save result is kept here because myErr is overwritten by the configuration
            ' save.
            dataErr = myErr

            SyncLock myLA

                ' myConfFileName is not derived in this branch. In this file it is set next to
                ' myFileName by Open, by the dialog branch of Save and by Save As.
                myDSconfName = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xsd"
                myDSconfdata = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xml"

                myErr = SaveConfigDS(myDSconfName, myDSconfdata, LA.myLAConf, LA.myHWInfo)

            End SyncLock

            ' isSaved needs both the data file and the configuration saved. A failed SaveFile is
            ' reported as 770 above and does not stop the configuration save.
            If myErr <> 0 Then
                myErr = 771
                ErrHandler(myErr, myErrFunc, False)
            ElseIf dataErr = 0 Then
                isSaved = True
            End If

        Else

            ' Reached only when no file name is known yet. A dialog result other than OK does
            ' nothing.
            SaveFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
            SaveFileDialog1.Filter = "LA-Daten|*.la"

            Try

                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Try

                        If SaveFileDialog1.FileName <> "" Then
                            myFileName = SaveFileDialog1.FileName

                            If File.Exists(myFileName) Then
                                Dim soFileInfo As System.IO.FileInfo = New System.IO.FileInfo(myFileName)
                                If Not soFileInfo.Attributes = 0 Then
                                    soFileInfo.Attributes = System.IO.FileAttributes.Normal
                                End If
                            End If

                            myErr = SaveFile(myFileName)

                            If myErr <> 0 Then
                                ' The dialog branch uses 772 and 773 instead of 770 and 771, so
                                ' the codes tell which path failed.
                                myErr = 772
                                ErrHandler(myErr, myErrFunc, False)
                            End If
                            dataErr = myErr

                            ' Rebuilt from the newly chosen name so that a later plain Save writes
                            ' the configuration beside this file.
                            myConfFileName = myFileName.Substring(0, myFileName.LastIndexOf(".la")) & ".conf"

                            SyncLock myLA

                                myDSconfName = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xsd"
                                myDSconfdata = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xml"

                                myErr = SaveConfigDS(myDSconfName, myDSconfdata, LA.myLAConf, LA.myHWInfo)

                            End SyncLock

                            ' isSaved is set only when both the configuration save and the data
                            ' save returned 0.
                            If myErr <> 0 Then
                                myErr = 773
                                ErrHandler(myErr, myErrFunc, False)
                            ElseIf dataErr = 0 Then
                                isSaved = True
                            End If

                        End If

                    Catch ex As Exception
                        MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                    End Try

                End If

            Catch ex As Exception
                MsgBox("Fehler:" & ex.GetType.Name & "/" & ex.Message)
            End Try

        End If

    End Sub

    Private Sub miSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSaveAs.Click

        Dim myErrFunc As String = "frmLA: miSaveAs_Click "
        Dim myErr As Integer
        Dim dataErr As Integer                              ' result of the data file save
        Dim myDSconfdata As String = ""                     ' data file with typed dataset 
        Dim myDSconfName As String = ""

        ' Save As always asks and preselects LA.la. The chosen name then replaces myFileName and
        ' myConfFileName, so later plain Saves write there.
        SaveFileDialog1.FileName = "LA.la"
        SaveFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        SaveFileDialog1.Filter = "LA-Daten|*.la"

        Try

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Try

                    If SaveFileDialog1.FileName <> "" Then

                        myFileName = SaveFileDialog1.FileName

                        If File.Exists(myFileName) Then
                            Dim soFileInfo As System.IO.FileInfo = New System.IO.FileInfo(myFileName)
                            If Not soFileInfo.Attributes = 0 Then
                                soFileInfo.Attributes = System.IO.FileAttributes.Normal
                            End If
                        End If

                        myErr = SaveFile(myFileName)

                        If myErr <> 0 Then
                            ' Save As has its own codes, 780 for the data file and 781 for the
                            ' configuration.
                            myErr = 780
                            ErrHandler(myErr, myErrFunc, False)
                        End If
                        dataErr = myErr

                        myConfFileName = myFileName.Substring(0, myFileName.LastIndexOf(".la")) & ".conf"

                        SyncLock myLA

                            myDSconfName = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xsd"
                            myDSconfdata = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xml"

                            myErr = SaveConfigDS(myDSconfName, myDSconfdata, LA.myLAConf, LA.myHWInfo)

                        End SyncLock

                        If myErr <> 0 Then
                            myErr = 781
                            ErrHandler(myErr, myErrFunc, False)

                        ElseIf dataErr = 0 Then
                            isSaved = True
                        End If

                    End If

                Catch ex As Exception
                    MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                End Try

            End If

        Catch ex As Exception
            MsgBox("Fehler:" & ex.GetType.Name & "/" & ex.Message)
        End Try

    End Sub

    Private Sub miXMLToolStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miXLSToolStrip.Click

        Dim myErrFunc As String = "frmLA: miXMLToolStrip_Click "
        Dim myErr As Integer
        Dim myDSconfName As String = ""
        Dim myExcelFile As String = ""

        ' Exports the current capture to an .xls file. Neither the .la file nor the configuration
        ' is touched.
        SaveFileDialog1.FileName = "LA.xls"
        SaveFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        SaveFileDialog1.Filter = "LA-Daten|*.xls"


        Try

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Try

                    If SaveFileDialog1.FileName <> "" Then

                        ' The lock is held while the table is filled and while it is written, so
                        ' other SyncLock myLA blocks cannot run in between.
                        SyncLock myLA
                            myExcelFile = SaveFileDialog1.FileName
                            ' The Table tab's routine fills dgvChannels from the current capture.
                            TabPage2_Enter(sender, e)
                            ' SaveFileEXCEL receives the chosen path and LA.myChannels.
                            myErr = SaveFileEXCEL(myExcelFile, LA.myChannels)
                        End SyncLock

                        If myErr <> 0 Then
                            ' Reuses code 780, which Save As also uses for a failed data save.
                            ' The export saves neither the data file nor the configuration, so
                            ' isSaved stays as it is.
                            myErr = 780
                            ErrHandler(myErr, myErrFunc, False)
                        End If

                    End If

                Catch ex As Exception
                    MsgBox("Fehler: " & myErrFunc & ex.GetType.Name & " / " & ex.Message)
                End Try

            End If

        Catch ex As Exception
            MsgBox("Fehler:" & ex.GetType.Name & "/" & ex.Message)
        End Try

    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click
        Dim myErrFunc As String = "frmLA: miPrint_Click"

        ' Printing is delegated to printLA, which receives the menu's sender and event arguments
        ' unchanged.
        printLA(sender, e)

    End Sub

    Private Sub miPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrintPreview.Click
        Dim myErrFunc As String = "frmLA: miPrintPreview_Click"
        ' Preview is delegated to printPreviewLA in the same way.
        printPreviewLA(sender, e)

    End Sub

    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
        Dim myErrFunc As String = "frmLA: miExit_Click"

        ' Close goes through the form's normal closing events instead of ending the application
        ' directly.
        Me.Close()

    End Sub


    Private Sub HScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged

        Dim myErrFunc As String = "frmLA: HScrollBar1_ValueChanged"

        ' Value changes can arrive while myLA is Nothing; in that case nothing is refreshed or
        ' redrawn.
        If Not (IsNothing(myLA)) Then

            ' Also triggered whenever New or Open assigns HScrollBar1.Value, not only when the
            ' user scrolls. Unlike those callers, it calls refreshData without SyncLock myLA.
            myLA.refreshData(HScrollBar1.Value)

            ' Refresh Screen
            pbView.Refresh()

        End If

    End Sub


    ''' <summary>
    ''' Shifts the channel shown in each fixed row by VScrollBar1.Value. Rows whose shifted channel
    ''' falls beyond noOfChannelsDefault are hidden.
    ''' </summary>
    Private Sub VScrollBar1_valueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        Dim myErrFunc As String = "frmLA: VScrollBar1_ValueChanged"
        If Not (IsNothing(myLA)) Then

            For Each myCTRL As Control In TableLayoutPanel1.Controls
                If TypeOf (myCTRL) Is PictureBox Then

                    Dim myPB As PictureBox = DirectCast(myCTRL, PictureBox)

                    If myPB.Name.Contains("pbTR1_") Then

                        Dim myCh As Integer
                        ' "pbTR1_" is six characters long, so Substring(6) leaves the row number;
                        ' for example "pbTR1_3" gives 3. With VScrollBar1.Value = 4, that row
                        ' shows channel 7.
                        myCh = CInt(myPB.Name.Substring(6))

                        ' A row is redrawn only while its shifted channel is below
                        ' noOfChannelsDefault; rows at or above it are handled by the hiding loop
                        ' further down.
                        If (myCh + VScrollBar1.Value) < noOfChannelsDefault Then
                            showPbTR1(myPB, myCh + VScrollBar1.Value)
                        End If

                    End If
                End If

            Next

            For Each myCTRL As Control In TableLayoutPanel1.Controls
                If TypeOf (myCTRL) Is PictureBox Then

                    Dim myPB As PictureBox = DirectCast(myCTRL, PictureBox)

                    If myPB.Name.Contains("pbTR2_") Then

                        Dim myCh As Integer
                        ' "pbTR2_" is also six characters long, so the same offset arithmetic
                        ' applies to the trigger 2 pictures.
                        myCh = CInt(myPB.Name.Substring(6))

                        If (myCh + VScrollBar1.Value) < noOfChannelsDefault Then
                            showPbTR2(myPB, myCh + VScrollBar1.Value)
                        End If

                    End If


                End If

            Next

            For Each myCTRL As Control In TableLayoutPanel1.Controls
                If TypeOf (myCTRL) Is PictureBox Then

                    Dim myPB As PictureBox = DirectCast(myCTRL, PictureBox)

                    If myPB.Name.Contains("pbTR1_") Or myPB.Name.Contains("pbTR2_") Then
                        Dim myCh As Integer
                        myCh = CInt(myPB.Name.Substring(6))
                        ' If noOfChannelsDefault were 16 and Value 4, rows 12 and up would be
                        ' hidden here. This method itself never sets Visible back to True.
                        If (myCh + VScrollBar1.Value) >= noOfChannelsDefault Then
                            myPB.Visible = False

                        End If

                    End If


                End If

            Next

            For Each myCTRL As Control In TableLayoutPanel1.Controls
                If TypeOf (myCTRL) Is TextBox Then

                    Dim myTB As TextBox = DirectCast(myCTRL, TextBox)

                    If myTB.Name.Contains("tbC1_") Or myTB.Name.Contains("tbC2_") Or myTB.Name.Contains("tbCh_") Then
                        Dim myCh As Integer
                        ' The text box prefixes "tbC1_", "tbC2_" and "tbCh_" are five characters
                        ' long, so Substring(5) gives the row number; for example "tbCh_12" gives
                        ' 12.
                        myCh = CInt(myTB.Name.Substring(5))
                        If (myCh + VScrollBar1.Value) >= noOfChannelsDefault Then
                            myTB.Visible = False

                        End If

                    End If

                End If

            Next

            ' Refresh Screen
            pbView.Refresh()
            ' Called after the redraw, with the current left edges of the two trigger labels.
            refreshC1C2(labTrigger1.Left, labTrigger2.Left)
        End If

    End Sub


End Class
