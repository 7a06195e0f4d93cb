' Shows a progress window while a hardware sampling run is underway, and reads the captured data
' once the run finishes. When the form is activated, a BackgroundWorker starts and polls the
' device status and sample count through LAdll.LA_GetStatus while holding the frmLA.myLA lock,
' reporting a percentage and a status string back to the UI thread. When the worker completes, LA
' is marked ready, and unless the mode was set to "A" (abort) the buffer is read, interpreted and
' shown on frmLA. Closing or aborting sets basics.myMode to "A", requests cancellation and
' re-enables frmLA's menus and panels.
Imports System.ComponentModel
Imports System.Reflection
Imports System.IO
Imports System.Runtime.InteropServices


Public Class frmProgress

    ''' <summary>
    ''' Setting mode "A" before closing makes RunWorkerCompleted skip reading the buffer, and the
    ''' close then requests cancellation of the worker in FormClosing.
    ''' </summary>
    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        basics.myMode = "A"c
        Me.Close()
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the IsBusy guard stops a second
    ''' RunWorkerAsync call, which BackgroundWorker rejects while a run is active.
    ''' </summary>
    Private Sub frmProgress_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not (Me.BackgroundWorker1.IsBusy) Then
            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub


    ''' <summary>
    ''' Repeats the abort and cancel steps of FormClosing, in case the form is closed without that
    ''' event having run.
    ''' </summary>
    Private Sub frmProgress_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        basics.myMode = "A"c
        If (Me.BackgroundWorker1.IsBusy) Then
            Me.BackgroundWorker1.CancelAsync()
        End If
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending; DoWork sees it after its next ReportProgress and
    ''' then ends with e.Cancel set. The main form's controls are re-enabled here because they stay
    ''' disabled for as long as this window is up.
    ''' </summary>
    Private Sub frmProgress_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        basics.myMode = "A"c
        If (Me.BackgroundWorker1.IsBusy) Then
            Me.BackgroundWorker1.CancelAsync()
        End If

        frmLA.MenuStrip1.Enabled = True
        frmLA.ToolStrip1.Enabled = True
        frmLA.TableLayoutPanel1.Enabled = True
        frmLA.MenuStrip1.Focus()

    End Sub

    ''' <summary>
    ''' Builds the help file path by appending the help file name to the directory of the running
    ''' assembly, using the German file when myLanguage is "de".
    ''' </summary>
    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fInfo As FileInfo

        fInfo = New FileInfo(Assembly.GetExecutingAssembly.Location)

        If myLanguage = "de" Then
            HelpProvider1.HelpNamespace = fInfo.DirectoryName & myHelpFile_de      ' Help file
        Else
            HelpProvider1.HelpNamespace = fInfo.DirectoryName & myHelpFile      ' Help file
        End If

        Me.lblMessage.Text = ""
        Me.lblMessage2.Text = ""

    End Sub

    ''' <summary>
    ''' The UI culture is changed before InitializeComponent so the form's localized resources load
    ''' in the chosen language.
    ''' </summary>
    Public Sub New()
        Dim myForm As String = "frmLA: New"

        ' set UI Language
        My.Application.ChangeUICulture(myLanguage)

        Try
            InitializeComponent()

        Catch ex As Exception
            MsgBox("Fehler: " & myForm & ex.GetType.Name & " / " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on a worker thread and loops until the device reports status 4 (sampling done),
    ''' cancellation is requested, or status returns to 0 after status 2 was seen. Each pass holds
    ''' the frmLA.myLA lock, so it cannot overlap with readData and close in RunWorkerCompleted,
    ''' which take the same lock.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim myForm As String = "frmLA: BackgroundWorker1_DoWork"
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim status As Integer
        Dim myStatus As Integer
        Dim sampleCount As Long
        Dim inx As Integer
        Dim pctInt As Long
        Dim sts As String
        Dim z As Integer

        ' z records that status 2 ("waiting for trigger") has been seen. Because And binds tighter
        ' than Or, the loop's exit test reads as status 4, or cancelled, or (status 0 and z = 2).
        z = 0
        LA.OutputDebugString("|PC| start backgroundworker...")
        pctInt = 0
        status = 5

        Do
            SyncLock frmLA.myLA
                ' When LA.isReady is already set, the pass does nothing and the loop repeats under
                ' the same exit test.
                If Not (LA.isReady) Then
                    inx = 0
                    ' Makes at most two attempts to read the state; -3 is treated as a busy
                    ' condition and retried after 1 ms, while -2 and -4 are reported and end the
                    ' retries at once.
                    Do
                        status = LAdll.LA_GetStatus(0)

                        Select Case status
                            Case 0

                            Case -1
                                myStatus = 2610
                                ErrHandler(2610, myForm, False, "")

                            Case -2
                                myStatus = 2613
                                ErrHandler(2613, myForm, False, "")

                            Case -3
                                myStatus = 2611
                                System.Threading.Thread.Sleep(1)

                            Case -4
                                myStatus = 2612
                                ErrHandler(2612, myForm, False, "")

                        End Select

                        inx = inx + 1
                    Loop Until status = 0 Or inx = 2 Or myStatus = 2612 Or myStatus = 2613

                    ' Any negative status left after the attempts cancels the run;
                    ' RunWorkerCompleted then takes its Cancelled branch.
                    If status < 0 Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    LA.OutputDebugString("|PC| backgroundworker | LA_GetStatus(0): result=" + status.ToString)

                    inx = 0
                    ' Same retry scheme, applied to the sample count read through LA_GetStatus(1).
                    Do
                        sampleCount = LAdll.LA_GetStatus(1)

                        Select Case sampleCount
                            Case -1
                                myStatus = 2610
                                ErrHandler(2610, myForm, False, "")

                            Case -2
                                myStatus = 2613
                                ErrHandler(2613, myForm, False, "")

                            Case -3
                                myStatus = 2611
                                System.Threading.Thread.Sleep(1)

                            Case -4
                                myStatus = 2612
                                ErrHandler(2612, myForm, False, "")

                        End Select

                        inx = inx + 1
                    Loop Until sampleCount >= 0 Or inx = 2 Or myStatus = 2612 Or myStatus = 2613

                    ' With the second trigger selection active, a third value from LA_GetStatus(2)
                    ' is read with the same retry scheme and later appended to the status text.
                    If LA.triggSel2 = 1 Then
                        inx = 0
                        Do
                            myStatus = LAdll.LA_GetStatus(2)

                            Select Case myStatus
                                Case 0

                                Case -1
                                    myStatus = 2610
                                    ErrHandler(2610, myForm, False, "")

                                Case -2
                                    myStatus = 2613
                                    ErrHandler(2613, myForm, False, "")

                                Case -3
                                    myStatus = 2611
                                    System.Threading.Thread.Sleep(1)

                                Case -4
                                    myStatus = 2612
                                    ErrHandler(2612, myForm, False, "")

                            End Select

                            inx = inx + 1
                        Loop Until (myStatus >= 0 And myStatus <> 2611) Or inx = 2 Or myStatus = 2612 Or myStatus = 2613

                    End If
                    If sampleCount < 0 Then
                        e.Cancel = True
                        Exit Sub
                    Else
                        ' Percent of the hardware maximum, for example 512 samples of a 2048
                        ' maximum gives 25. A value above 100, or a zero maximum, shows 0 so the
                        ' ProgressBar value stays in range.
                        If LA.myHWInfo.samples_max <> 0 Then
                            pctInt = CLng(Math.Round(sampleCount * (100.0 / LA.myHWInfo.samples_max), 0))
                            If pctInt > 100 Then
                                pctInt = 0
                            End If
                        Else
                            pctInt = 0
                        End If

                        sts = ""
                        ' The status text pads each state name to a common width and appends the
                        ' sample count; codes outside 0 to 4 leave it empty.
                        Select Case status
                            Case 0
                                sts = "LA-ready                  " + sampleCount.ToString

                            Case 1
                                sts = "filling pretrigger buffer " + sampleCount.ToString

                            Case 2
                                sts = "waiting for trigger       " + sampleCount.ToString
                                z = 2

                            Case 3
                                sts = "sampling ...              " + sampleCount.ToString

                            Case 4
                                sts = "sampling READY            " + sampleCount.ToString
                        End Select
                        ' The underscore separates the trigger value so that ProgressChanged can
                        ' put it into lblMessage2.
                        If LA.triggSel2 = 1 Then
                            sts = sts + "_" + myStatus.ToString()
                        End If

                        ' ReportProgress marshals the value and text to ProgressChanged on the UI
                        ' thread; the worker never touches controls directly.
                        worker.ReportProgress(CInt(pctInt), sts)
                        If (worker.CancellationPending = True) Then
                            e.Cancel = True
                        End If
                    End If
                End If
            End SyncLock
        Loop Until status = 4 Or e.Cancel = True Or status = 0 And z = 2

        LA.OutputDebugString("|PC| backgroundworker finished...")
        ' The last device status goes to e.Result, which RunWorkerCompleted writes to the debug
        ' output after reading.
        e.Result = status


    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The text is split at its first underscore, for example "waiting for
    ''' trigger       1234_1" shows "waiting for trigger       1234" in lblMessage and "1" in
    ''' lblMessage2; with no underscore the second label is cleared.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        Me.ProgressBar1.Value = e.ProgressPercentage

        LA.OutputDebugString("|PC| ProgressChanged | prct=" + e.ProgressPercentage.ToString + " Text=" & e.UserState)

        Dim ind As Integer = 0

        ind = e.UserState.ToString.IndexOf("_")
        If ind > 0 Then
            Me.lblMessage.Text = e.UserState.ToString.Substring(0, ind)
            Me.lblMessage2.Text = e.UserState.ToString.Substring(ind + 1)
        Else
            Me.lblMessage.Text = e.UserState.ToString
            Me.lblMessage2.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, whether by error, cancellation or normal
    ''' completion.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim myForm As String = "frmLA: BackgroundWorker1_RunWorkerCompleted"
        Dim status As Integer
        Dim inx As Integer
        Dim errNo As Integer
        Dim buff As String = ""
        Dim sts As String
        Dim rowId As Integer
        Dim suffix As String


        LA.OutputDebugString("|PC| backgroundworker | LA_Done !")
        ' Marks the analyser ready and no longer sampling, under the same lock DoWork uses, so a
        ' later polling pass skips the device.
        SyncLock frmLA.myLA
            LA.isReady = True
            LA.samplingStarted = False

        End SyncLock

        SyncLock frmLA.myBasics

            ' A worker exception is reported as error 2000, and cancellation sets the abort mode.
            ' In both cases the window is hidden and no data is read.
            If Not (e.Error Is Nothing) Then
                Me.Hide()
                errNo = 2000
                ErrHandler(errNo, myForm, False, "")

            ElseIf (e.Cancelled = True) Then
                Me.Hide()
                basics.myMode = "A"c
                errNo = 2001

            Else
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)

                ' Mode "A", set by the abort button or by closing the form, skips reading the data
                ' even when the worker finished normally.
                If basics.myMode <> "A" Then
                    SyncLock frmLA.myLA
                        'read Buffer 
                        inx = 0
                        ' Reads the sample buffer in at most two attempts, retrying after 1 ms
                        ' only when readData returns -2 (mapped to 2611). The label is refreshed
                        ' by hand because the UI thread stays busy here until the method returns.
                        Do
                            sts = "reading data ...              "
                            Me.lblMessage.Text = sts
                            Me.lblMessage.Refresh()
                            status = frmLA.myLA.readData(buff, CInt(LA.buffLen))
                            LA.OutputDebugString("|PC| backgroundworker | readData: result=" + status.ToString & " bufflen: " & LA.buffLen.ToString + "status=" + e.Result.ToString)
                            Select Case status
                                Case 0

                                Case -1
                                    status = 2610
                                    ErrHandler(2610, myForm, False, "")

                                Case -2
                                    status = 2611
                                    System.Threading.Thread.Sleep(1)

                                Case -3
                                    status = 2612
                                    ErrHandler(2612, myForm, False, "")

                            End Select
                            inx = inx + 1
                        Loop Until status <> 2611 Or inx = 2

                        sts = "reading data READY            "
                        Me.lblMessage.Text = sts
                        Me.lblMessage.Refresh()

                        Me.Hide()
                        ' Any non-zero result, including a retry that did not succeed, is reported
                        ' as error 2002 and nothing is interpreted.
                        If status <> 0 Then
                            errNo = 2002
                            ErrHandler(errNo, myForm, False, "")
                        Else

                            ' close LA
                            If basics.myMode <> "C" Then
                                ' In mode "C" the device is not closed after reading; other modes
                                ' close it and report a non-zero result through ErrHandler using
                                ' that result as the error number.
                                status = frmLA.myLA.close
                                LA.OutputDebugString("|PC| backgroundworker | LA_Close: result=" + status.ToString)
                                If status <> 0 Then
                                    ErrHandler(status, myForm, False, "")
                                End If

                            End If


                            ' interpreterData
                            LA.buffHandle = frmLA.myLA.getBufferAddress()
                            ' The buffer address is stored in LA.buffHandle before interpreterData
                            ' is called.
                            status = frmLA.myLA.interpreterData()

                            ' Clears the tbC1_ text boxes whose numeric suffix is below
                            ' noOfChannelsDefault; boxes with non-numeric suffixes are left as
                            ' they are.
                            For Each ctrl As Control In frmLA.TableLayoutPanel1.Controls
                                If TypeOf ctrl Is TextBox Then
                                    If ctrl.Name.Substring(0, 5) = "tbC1_" Then
                                        suffix = ctrl.Name.Substring(5)
                                        If IsNumeric(suffix) Then
                                            rowId = CInt(suffix)
                                            If rowId <= noOfChannelsDefault - 1 Then ctrl.Text = ""
                                        End If
                                    End If
                                End If
                            Next

                            ' Same clearing pass for the tbC2_ text boxes.
                            For Each ctrl As Control In frmLA.TableLayoutPanel1.Controls
                                If TypeOf ctrl Is TextBox Then
                                    If ctrl.Name.Substring(0, 5) = "tbC2_" Then
                                        suffix = ctrl.Name.Substring(5)
                                        If IsNumeric(suffix) Then
                                            rowId = CInt(suffix)
                                            If rowId <= noOfChannelsDefault - 1 Then ctrl.Text = ""
                                        End If
                                    End If
                                End If
                            Next
                            ' Recomputes the scroll steps from the current scroll position and
                            ' moves the view to the trigger point; DoEvents lets the main form
                            ' repaint before the lock is released.
                            frmLA.computeScrollsteps(frmLA.HScrollBar1.Value)
                            frmLA.goToTrigger()
                            Application.DoEvents()
                        End If

                    End SyncLock

                End If
            End If

        End SyncLock

        ' Re-enables the main form in every branch, including the error and cancelled paths.
        frmLA.MenuStrip1.Enabled = True
        frmLA.ToolStrip1.Enabled = True
        frmLA.TableLayoutPanel1.Enabled = True
        frmLA.MenuStrip1.Focus()

    End Sub

End Class
