' Toolbar and menu handlers for the form: loading a saved capture with its configuration, starting
' and stopping measurements, jumping to trigger positions and changing the zoom. Loading reads the
' configuration first, then the data file, then runs the interpreter steps, and only then copies
' the trigger tables and pretrigger setting into the UI. Most access to the shared myLA object is
' done inside SyncLock myLA. The view is driven by myZoom, myScreenLen and HScrollBar1. The scroll
' value is the first sample position handed to myLA.refreshData, always computed as an anchor
' sample minus half the screen width divided by the zoom. The inZoom flag guards the four zoom
' routines.
Imports System.IO.Path
Imports System.IO.Ports

Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

#Region "Symbols"

#End Region

#Region "Handlers"
    ''' <summary>
    ''' Loads a capture chosen by the user. Error codes are 801 for the configuration, 800 for the
    ''' data file, or whatever the interpreter steps return. The trigger tables are filled only when
    ''' erg ends at 0.
    ''' </summary>
    Private Sub tsbOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOpen.Click
        Dim erg As Integer = -1
        Dim erg1 As Boolean
        Dim myFile As String
        Dim myTestFile As String
        Dim retError As String = "frmLA:tsbOpenClick "
        ' The dialog starts in the program folder and lists only *.la files.
        With OpenFileDialog1
            .InitialDirectory = Application.StartupPath
            .Filter = "LA-Daten|*.la"
            Try
                Select Case .ShowDialog
                    Case DialogResult.OK
                        Try
                            ' An empty file name is ignored and leaves erg at -1.
                            If .FileName = "" Then
                            Else
                                'Retrieve devices available and groups
                                erg1 = myLA.refreshDevices(False)
                                myFileName = .FileName
                                ' The name is cut at the last ".la" in the full path, so
                                ' "cap\run1.la" gives "cap\run1.conf".
                                myConfFileName = myFileName.Substring(0, myFileName.LastIndexOf(".la")) + ".conf"
                                'open configuration
                                SyncLock myLA
                                    ' The schema and XML names share the configuration's base
                                    ' name, so "cap\run1.conf" gives "cap\run1.xsd" and
                                    ' "cap\run1.xml".
                                    myTestFile = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) + ".xsd"
                                    myFile = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) + ".xml"
                                    ' OpenConfigDS receives the schema path, the XML path, the
                                    ' configuration and hardware-info objects, and oldScrollValue.
                                    ' oldScrollValue is later used as the scroll position. Any
                                    ' result other than 0 is reported as 801.
                                    erg = OpenConfigDS(myTestFile, myFile, LA.myLAConf, LA.myHWInfo, oldScrollValue)
                                End SyncLock
                                If erg <> 0 Then
                                    erg = 801
                                    ErrHandler(erg, retError, False, "")
                                End If
                                ' The data file is opened only after the configuration loaded,
                                ' because the later steps use the configuration just read.
                                If erg = 0 Then
                                    Dim myError As String = ""
                                    erg = OpenFile(myFileName)
                                    If erg <> 0 Then
                                        erg = 800
                                        ErrHandler(erg, retError, False, "")
                                    End If
                                    'import raw data and analog/digi-subsystem
                                    If erg = 0 Then
                                        ' restartInterpreter runs only when interpreterData
                                        ' returned 0, so the first failing step's code is the one
                                        ' reported.
                                        erg = myLA.interpreterData()

                                        'initialize data for digi
                                        If erg = 0 Then erg = frmConfigCh.restartInterpreter()
                                        ' A failed interpreter step is reported as the load errors above are.
                                        If erg <> 0 Then ErrHandler(erg, retError, False, "")
                                    End If
                                    ' The saved scroll position is applied and the view refreshed
                                    ' whenever the configuration opened, even if a data step
                                    ' failed. A value outside Minimum..Maximum makes the scroll
                                    ' bar throw ArgumentOutOfRangeException, which lands in the
                                    ' Catch below.
                                    HScrollBar1.Value = oldScrollValue
                                    SyncLock myLA
                                        myLA.refreshData(HScrollBar1.Value)
                                    End SyncLock
                                End If
                            End If
                        Catch ex As Exception
                            ' An exception here keeps the erg value reached so far. If it is
                            ' thrown after erg became 0, for example at the scroll assignment, the
                            ' trigger tables below are still filled.
                            MsgBox("Fehler: " + retError + ex.GetType.Name + " / " + ex.Message)
                        End Try
                    Case DialogResult.Cancel
                    Case Else
                        ' Any dialog result other than OK or Cancel is reported with a resource
                        ' message. Cancel does nothing.
                        MsgBox(My.Resources.LAStrings.strErr802)
                End Select
            Catch ex As Exception
                ' This catches exceptions from showing the dialog itself.
                MsgBox("Fehler:" + ex.GetType.Name + "/" + ex.Message)
            End Try
        End With
        ' erg starts at -1, so Cancel, a failed configuration (801) or an early exception leaves
        ' the trigger tables untouched. After a load, erg here is 0 only when the data file,
        ' interpreterData and restartInterpreter all succeeded; a failed load keeps 800.
        If erg = 0 Then
            SyncLock myLA
                Try
                    ' triggArr is read as four 2x4 tables in the order TR0, TR1, TRSF, TRFF, with
                    ' index = table*8 + row*4 + column. For example, triggArr(13) = 8 + 4 + 1 goes
                    ' to TR1(1,1).
                    LA.TR0(0, 0) = LA.myLAConf.triggArr(0)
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
                Catch ex As Exception
                    MsgBox("Fehler: " + retError + ex.GetType.Name + " / " + ex.Message)
                End Try
                ' The pretrigger selection is applied even when the copy above threw, because it
                ' sits outside that Try.
                tsbPreTrigger.SelectedIndex = LA.myLAConf.pretrigger
            End SyncLock
            ' The view is repainted once here, after the tables and pretrigger index are in place.
            pbView.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Starts a single measurement that honours the trigger. It clears isSaved because a new
    ''' capture will replace the shown data.
    ''' </summary>
    Private Sub tsbModeSingle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbModeSingle.Click
        Dim retError As String = "frmLA: tsbModeSingle_Click"
        Dim erg As Integer
        myTriggerIgnore = False
        isSaved = False
        SyncLock myLA
            ' A non-numeric counter is stored as 0 and reported as 810. The measurement still
            ' starts afterwards.
            If IsNumeric(txtCounter.Text) = True Then
                LA.myCounter = CInt(txtCounter.Text)
            Else
                LA.myCounter = 0
                erg = 810
                ErrHandler(erg, retError, False, "")
            End If
        End SyncLock
        ' runSingle is called in its own lock section after the counter is set. A nonzero result
        ' is reported as 811.
        SyncLock myLA
            erg = myLA.runSingle
            If erg <> 0 Then
                erg = 811
                ErrHandler(erg, retError, False, "")
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Same as a single run, but myTriggerIgnore is True and the counter text is not read. A
    ''' nonzero result is reported as 820.
    ''' </summary>
    Private Sub tsbTriggerIgnore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTriggerIgnore.Click
        Dim retError As String = "frmLA: tsbTriggerIgnore_Click"
        Dim erg As Integer
        myTriggerIgnore = True
        isSaved = False
        SyncLock myLA
            erg = myLA.runSingle
        End SyncLock
        If erg <> 0 Then
            erg = 820
            ErrHandler(erg, retError, False, "")
        End If
    End Sub

    ''' <summary>
    ''' Starts a continuous measurement. The counter is handled as in single mode, with codes 830
    ''' for bad input and 831 for a failed start.
    ''' </summary>
    Private Sub tsbStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStart.Click
        Dim retError As String = "frmLA:tsbStart_Click"
        Dim erg As Integer
        myTriggerIgnore = False
        isSaved = False
            If IsNumeric(txtCounter.Text) = True Then
                LA.myCounter = CInt(txtCounter.Text)
            Else
                LA.myCounter = 0
                erg = 830
                ErrHandler(erg, retError, False, "")
            End If

            erg = myLA.startMeasure
            If erg <> 0 Then
                erg = 831
                ErrHandler(erg, retError, False, "")
            End If
    End Sub

    ''' <summary>
    ''' Stops the measurement. A nonzero result from stopMeasure is reported as 840.
    ''' </summary>
    Private Sub tsbStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim retError As String = "frmLA: tsbStop_Click"
        Dim erg As Integer = 0
        SyncLock myLA
            erg = myLA.stopMeasure
        End SyncLock
        If erg <> 0 Then
            erg = 840
            ErrHandler(erg, retError, False, "")
        End If
    End Sub

    ''' <summary>
    ''' Scrolls so that myTriggPos sits half a screen right of the scroll value. With myTriggPos
    ''' 5000, myScreenLen 1000 and myZoom 2, the value becomes 5000 - 1000/2/2 = 4750.
    ''' </summary>
    Friend Sub goToTrigger()
        Dim retError As String = "frmLA: miGoTrigger_Click"
        Dim myTemp As Long
        SyncLock myLA
            myTemp = myTriggPos - (myScreenLen / 2 / myZoom)
            ' Clamping keeps the value inside the scroll bar's range, which the bar would
            ' otherwise reject with an exception. A trigger near the start gives Minimum.
            If myTemp < HScrollBar1.Minimum Then
                myTemp = HScrollBar1.Minimum
            End If
            If myTemp > HScrollBar1.Maximum Then
                myTemp = HScrollBar1.Maximum
            End If
            HScrollBar1.Value = myTemp
            myLA.refreshData(HScrollBar1.Value)
        End SyncLock
        pbView.Refresh()
    End Sub
    Private Sub miGoTrigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miGoTrigger.Click
        goToTrigger()
    End Sub
    ''' <summary>
    ''' Same centring as goToTrigger, using trigger 1's position.
    ''' </summary>
    Private Sub miGoTrigger1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miGoTrigger1.Click
        Dim retError As String = "frmLA: miGoTrigger1_Click"
        Dim myTemp As Long
        ' A position of 0 is treated as nothing to jump to, so the view stays where it is.
        If myTrigg1Pos = 0 Then
            Exit Sub
        Else
            SyncLock myLA
                myTemp = myTrigg1Pos - (myScreenLen / 2 / myZoom)
                If myTemp < HScrollBar1.Minimum Then
                    myTemp = HScrollBar1.Minimum
                End If
                If myTemp > HScrollBar1.Maximum Then
                    myTemp = HScrollBar1.Maximum
                End If
                HScrollBar1.Value = myTemp
                myLA.refreshData(HScrollBar1.Value)
            End SyncLock
            pbView.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same as the trigger 1 jump, using myTrigg2Pos. A position of 0 again exits without
    ''' scrolling.
    ''' </summary>
    Private Sub miGoTrigger2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miGoTrigger2.Click
        Dim retError As String = "frmLA: miGoTrigger2_Click"
        Dim myTemp As Long
        If myTrigg2Pos = 0 Then
            Exit Sub
        Else
            SyncLock myLA
                myTemp = myTrigg2Pos - (myScreenLen / 2 / myZoom)
                If myTemp < HScrollBar1.Minimum Then
                    myTemp = HScrollBar1.Minimum
                End If
                If myTemp > HScrollBar1.Maximum Then
                    myTemp = HScrollBar1.Maximum
                End If
                HScrollBar1.Value = myTemp
                myLA.refreshData(HScrollBar1.Value)
            End SyncLock
            pbView.Refresh()
        End If

    End Sub

    Private Sub tsbZoomMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomMinus.Click
        Dim retError As String = "frmLA: tsbZoomMinus_Click"
        'refactored into a subroutine
        zoomMinus()
    End Sub
    ''' <summary>
    ''' Halves myZoom and keeps the anchor sample at the same place in the view. The anchor is
    ''' trigger 1 when myTrigg1IsActive is True, otherwise the current view centre.
    ''' </summary>
    Private Sub zoomMinus()
        Dim retError As String = "frmLA: zoomMinus"
        Dim myTrigPos As Long
        Dim myTrigPosNew As Long
        ' Nothing is done without an analyser object or when samples_max is 0, so the
        ' screen/samples ratio below always has a nonzero divisor.
        If IsNothing(myLA) = True Then
            Exit Sub
        End If
        If LA.myHWInfo.samples_max = 0 Then
            Exit Sub
        End If
        ' inZoom and the disabled buttons and menu items stop a second zoom from starting before
        ' this one has set the scroll bar and redrawn.
        If inZoom = False Then
            inZoom = True
            tsbZoomMinus.Enabled = False
            tsbZoomPlus.Enabled = False
            tsbZoomMin.Enabled = False
            tsbZoomMax.Enabled = False
            miZoomMinus.Enabled = False
            miZoomPlus.Enabled = False
            miZoomMin.Enabled = False
            miZoomMax.Enabled = False
            'do not zoom beyond the point where myZoom = 0
            If myZoom >= myScreenLen / LA.myHWInfo.samples_max Then
                Try
                    'retrieve the trigger Position if trigger 1 is active
                    If myTrigg1IsActive = True Then
                        myTrigPos = myTrigg1Pos
                    Else
                        ' The centre anchor is LA.tMin plus half the screen width divided by
                        ' ModLA.myZoom. It is read before myZoom is halved.
                        myTrigPos = LA.tMin + (myScreenLen / 2 / ModLA.myZoom)
                    End If
                    myZoom = myZoom / 2
                    ' The screen width is read again only after the anchor is computed, so the
                    ' anchor uses the previous width.
                    myScreenLen = pbView.Width
                    txtZoom.Text = myZoom.ToString
                Catch ex As Exception
                    MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
                End Try
                Try
                    'calculate the position for the scrollbar
                    If myTrigg1IsActive = False Then
                        ' With the new zoom, half a screen covers twice as many samples. Anchor
                        ' 10500, width 1000 and zoom 1 give 10500 - 500 = 10000.
                        myTrigPosNew = myTrigPos - ((myScreenLen / 2) / myZoom)
                    Else
                        myTrigPosNew = myTrigg1Pos - ((myScreenLen / 2) / ModLA.myZoom)
                    End If
                    ' Clamped as in goToTrigger, so the bar accepts the value.
                    If myTrigPosNew < HScrollBar1.Minimum Then
                        myTrigPosNew = HScrollBar1.Minimum
                    End If
                    If myTrigPosNew > HScrollBar1.Maximum Then
                        myTrigPosNew = HScrollBar1.Maximum
                    End If

                    HScrollBar1.Value = myTrigPosNew

                Catch ex As Exception
                    MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(1)")
                End Try
                ' The value is assigned again after computeScrollsteps has run with the same
                ' position. Each assignment has its own Catch so either failure is reported with
                ' its tag.
                computeScrollsteps(myTrigPosNew)
                Try
                    HScrollBar1.Value = myTrigPosNew
                Catch ex As Exception
                    MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
                End Try
                ' The view is refreshed from the final scroll value, which may differ from
                ' myTrigPosNew if an assignment failed.
                myLA.refreshData(HScrollBar1.Value)
                pbView.Refresh()
            End If
            ' The controls are re-enabled and inZoom cleared on every path through this block,
            ' including when halving was refused.
            inZoom = False
            tsbZoomMinus.Enabled = True
            tsbZoomPlus.Enabled = True
            tsbZoomMin.Enabled = True
            tsbZoomMax.Enabled = True
            miZoomMinus.Enabled = True
            miZoomPlus.Enabled = True
            miZoomMin.Enabled = True
            miZoomMax.Enabled = True
        End If
    End Sub

    Private Sub tsbZoomPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomPlus.Click
        Dim retError As String = "frmLA: tsbZoomPlus_Click"
        zoomPlus()
    End Sub
    ''' <summary>
    ''' Doubles myZoom up to maxZoomState, using the same anchor, clamping and refresh steps as
    ''' zoomMinus.
    ''' </summary>
    Private Sub zoomPlus()
        Dim retError As String = "frmLA: zoomPlus"
        Dim myTemp As Long
        Dim myTrigPosNew As Long
        If IsNothing(myLA) = True Then
            Exit Sub
        End If
        If LA.myHWInfo.samples_max = 0 Then
            Exit Sub
        End If
        If inZoom = False Then
            LA.OutputDebugString("zoom plus...")
            inZoom = True
            tsbZoomMinus.Enabled = False
            tsbZoomPlus.Enabled = False
            tsbZoomMin.Enabled = False
            tsbZoomMax.Enabled = False
            miZoomMinus.Enabled = False
            miZoomPlus.Enabled = False
            miZoomMin.Enabled = False
            miZoomMax.Enabled = False
            'set screen draw length

            If myZoom < maxZoomState Then
                Try
                    If myTrigg1IsActive = True Then
                        myTemp = myTrigg1Pos
                    Else
                        ' Example: tMin 10000, width 1000 and ModLA.myZoom 1 give anchor 10500.
                        ' After doubling, the new value is 10500 - 1000/2/2 = 10250.
                        myTemp = LA.tMin + (myScreenLen / 2 / ModLA.myZoom)
                    End If
                    myZoom = myZoom * 2
                    myScreenLen = pbView.Width
                Catch ex As Exception
                    MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
                End Try
                txtZoom.Text = myZoom.ToString
                Try
                    If myTrigg1IsActive = False Then
                        ' The offset uses the doubled zoom, so half a screen now covers half as
                        ' many samples as before.
                        myTrigPosNew = myTemp - ((myScreenLen / 2) / myZoom)
                    Else
                        myTrigPosNew = myTrigg1Pos - ((myScreenLen / 2) / myZoom)
                    End If
                    If myTrigPosNew < HScrollBar1.Minimum Then
                        myTrigPosNew = HScrollBar1.Minimum
                    End If
                    If myTrigPosNew > HScrollBar1.Maximum Then
                        myTrigPosNew = HScrollBar1.Maximum
                    End If
                    HScrollBar1.Value = myTrigPosNew

                Catch ex As Exception
                    MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(1)")
                End Try
                ' As in zoomMinus, the bar is set before and after computeScrollsteps, each step
                ' with its own error tag.
                computeScrollsteps(myTrigPosNew)
                Try
                    HScrollBar1.Value = myTrigPosNew
                Catch ex As Exception
                    MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(2)")
                End Try
                myLA.refreshData(HScrollBar1.Value)
                pbView.Refresh()
            End If
            inZoom = False
            tsbZoomMinus.Enabled = True
            tsbZoomPlus.Enabled = True
            tsbZoomMin.Enabled = True
            tsbZoomMax.Enabled = True
            miZoomMinus.Enabled = True
            miZoomPlus.Enabled = True
            miZoomMin.Enabled = True
            miZoomMax.Enabled = True
        End If
    End Sub

    Private Sub tsbZoomMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomMin.Click
        Dim retError As String = "frmLA: tsbZoomMin_Click"
        zoomMin()
    End Sub
    ''' <summary>
    ''' Sets the zoom so the whole capture fits on screen, keeping the anchor sample in place as the
    ''' other zoom routines do.
    ''' </summary>
    Private Sub zoomMin()
        Dim retError As String = "frmLA: zoomMin"
        Dim myTemp As Long
        Dim myTrigPosNew As Long
        Dim myDeltaZoom As Single
        If IsNothing(myLA) = True Then
            Exit Sub
        End If
        If LA.myHWInfo.samples_max = 0 Then
            Exit Sub
        End If
        If inZoom = False Then
            inZoom = True
            tsbZoomMinus.Enabled = False
            tsbZoomPlus.Enabled = False
            tsbZoomMin.Enabled = False
            tsbZoomMax.Enabled = False
            miZoomMinus.Enabled = False
            miZoomPlus.Enabled = False
            miZoomMin.Enabled = False
            miZoomMax.Enabled = False
            'set screen draw length
            myDeltaZoom = 1
            ' halve the zoom until all samples fit into the screen width
            While myDeltaZoom >= myScreenLen / LA.myHWInfo.samples_max
                myDeltaZoom = myDeltaZoom / 2
            End While
            ' The loop leaves the largest power of two strictly below myScreenLen / samples_max.
            ' With 1000 px and 64000 samples (0.015625) that gives 0.0078125. If the ratio is above
            ' 1 the loop does not run and the zoom stays 1. It uses the screen length from
            ' before the width is read again below.
            Try
                If myTrigg1IsActive = True Then
                    myTemp = myTrigg1Pos
                Else
                    myTemp = LA.tMin + myScreenLen / 2 / ModLA.myZoom
                End If
                ' myZoom is replaced outright, not halved from its current value. Several clicks
                ' therefore give the same result.
                myZoom = myDeltaZoom
                myScreenLen = pbView.Width
                txtZoom.Text = myZoom.ToString
            Catch ex As Exception
                MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
            End Try

            Try
                If myTrigg1IsActive = False Then
                    ' Example: anchor 32000, width 1000 and zoom 0.0078125 give 32000 - 64000 =
                    ' -32000. That is clamped to Minimum, so the view starts at the first
                    ' position.
                    myTrigPosNew = myTemp - (myScreenLen / 2 / myZoom)
                Else
                    myTrigPosNew = myTrigg1Pos - (myScreenLen / 2 / myZoom)
                End If
                If myTrigPosNew < HScrollBar1.Minimum Then
                    myTrigPosNew = HScrollBar1.Minimum
                End If
                If myTrigPosNew > HScrollBar1.Maximum Then
                    myTrigPosNew = HScrollBar1.Maximum
                End If

                HScrollBar1.Value = myTrigPosNew

            Catch ex As Exception
                MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(1)")
            End Try
            ' The scroll steps are recomputed for the new zoom before the final value is set and
            ' the data refreshed.
            computeScrollsteps(myTrigPosNew)
            Try
                HScrollBar1.Value = myTrigPosNew
            Catch ex As Exception
                MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(2)")
            End Try
            myLA.refreshData(HScrollBar1.Value)
            pbView.Refresh()

            inZoom = False
            tsbZoomMinus.Enabled = True
            tsbZoomPlus.Enabled = True
            tsbZoomMin.Enabled = True
            tsbZoomMax.Enabled = True
            miZoomMinus.Enabled = True
            miZoomPlus.Enabled = True
            miZoomMin.Enabled = True
            miZoomMax.Enabled = True
        End If
    End Sub
    Private Sub tsbZoomMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomMax.Click
        Dim retError As String = "frmLA: tsbZoomMax_Click"
        zoomMax()
    End Sub

    ''' <summary>
    ''' Jumps straight to maxZoomState in one step, keeping the anchor sample, with no check of the
    ''' current zoom.
    ''' </summary>
    Private Sub zoomMax()
        Dim retError As String = "frmLA: zoomMax"
        Dim myTemp As Long
        Dim myTrigPosNew As Long
        If IsNothing(myLA) = True Then
            Exit Sub
        End If
        If LA.myHWInfo.samples_max = 0 Then
            Exit Sub
        End If
        If inZoom = False Then
            inZoom = True
            tsbZoomMinus.Enabled = False
            tsbZoomPlus.Enabled = False
            tsbZoomMin.Enabled = False
            tsbZoomMax.Enabled = False
            miZoomMinus.Enabled = False
            miZoomPlus.Enabled = False
            miZoomMin.Enabled = False
            miZoomMax.Enabled = False
            'set screen draw length
            Try
                If myTrigg1IsActive = True Then
                    myTemp = myTrigg1Pos
                Else
                    myTemp = LA.tMin + myScreenLen / 2 / ModLA.myZoom
                End If

                ' With maxZoomState 8 and width 1000, half a screen is 1000/2/8 = 62.5 samples.
                ' The scroll value becomes the anchor minus that, rounded to a Long.
                myZoom = maxZoomState
                myScreenLen = pbView.Width
                txtZoom.Text = myZoom.ToString
            Catch ex As Exception
                MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(0)")
            End Try
            Try
                If myTrigg1IsActive = False Then
                    myTrigPosNew = myTemp - (myScreenLen / 2 / myZoom)
                Else
                    myTrigPosNew = myTrigg1Pos - (myScreenLen / 2 / myZoom)
                End If
                If myTrigPosNew < HScrollBar1.Minimum Then
                    myTrigPosNew = HScrollBar1.Minimum
                End If
                If myTrigPosNew > HScrollBar1.Maximum Then
                    myTrigPosNew = HScrollBar1.Maximum
                End If
                HScrollBar1.Value = myTrigPosNew

            Catch ex As Exception
                MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(1)")
            End Try
            ' As in the other zoom routines, the value is applied again after computeScrollsteps,
            ' and the controls are re-enabled even if a step above reported an error.
            computeScrollsteps(myTrigPosNew)
            Try
                HScrollBar1.Value = myTrigPosNew
            Catch ex As Exception
                MsgBox(retError + ": " + ex.GetType.Name + " / " + ex.Message + "(2)")
            End Try
            myLA.refreshData(HScrollBar1.Value)
            pbView.Refresh()
            inZoom = False
            tsbZoomMinus.Enabled = True
            tsbZoomPlus.Enabled = True
            tsbZoomMin.Enabled = True
            tsbZoomMax.Enabled = True
            miZoomMinus.Enabled = True
            miZoomPlus.Enabled = True
            miZoomMin.Enabled = True
            miZoomMax.Enabled = True
        End If
    End Sub

#End Region

End Class
