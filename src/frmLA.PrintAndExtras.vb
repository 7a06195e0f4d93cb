' Handles the main form's toolbar and menu commands: saving the data file with its configuration,
' stopping a measurement, printing and previewing, help, language choice, channel dialogs and
' switching to the internal sampling clock. Most handlers take SyncLock on myLA before touching
' the measurement object or its configuration, so they do not interleave with other holders of
' that lock. Printing runs from printPreviewLA or printLA through PrintDocument1. Its PrintPage
' handler points the shared screen width and time origin at the paper, redraws with the painting
' routines and then restores both. Entering the third tab maps trigger characters to images, and
' four checked list boxes are kept to a single checked item that mirrors a field of myLA. Failures
' go to ErrHandler with a fixed code per site, or to a message box for caught exceptions.
Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

    Friend ds As DataSet = New DataSet
    ''' <summary>
    ''' Print state: -1 outside a print job, set to 1 when PrintPage draws, and set back to -1 by
    ''' EndPrint.
    ''' </summary>
    Private pageNr As Integer = -1

#Region " Shared Objects for Commonly Used Classes "
#End Region ' Shared Objects for Commonly Used Classes 


#Region " Form Events "
    ''' <summary>
    ''' Saves to myFileName when one is known; otherwise it asks for a name first and keeps it in
    ''' myFileName and a matching myConfFileName. In both branches SaveFile writes the data file,
    ''' and then the configuration and hardware info are written as an .xsd/.xml pair beside the
    ''' configuration name. Each failure has its own code: 940/941 for a known name, 942/943 after
    ''' the dialog. isSaved is set only when both saves return zero; a failed save leaves it as it
    ''' was.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim procName As String = "frmLA: tsbSave_Click "
        Dim fehler As Integer
        Dim dataErr As Integer                              ' result of the data file save
        Dim conf As String
        Dim xml As String
        Dim fInfo As System.IO.FileInfo

        If myFileName <> "" Then
            'default
            If System.IO.File.Exists(myFileName) = True Then
                fInfo = New System.IO.FileInfo(myFileName)
                ' Any attribute at all, such as ReadOnly or Archive, is replaced with Normal, so
                ' the file is no longer read-only when SaveFile writes it.
                If fInfo.Attributes <> 0 Then
                    fInfo.Attributes = IO.FileAttributes.Normal
                End If
            End If
            ' A failed data save is reported but does not stop the configuration save. isSaved
            ' needs both saves to succeed.
            fehler = SaveFile(myFileName)
            If fehler <> 0 Then
                fehler = 940
                ErrHandler(fehler, procName, False, "")
            End If
            ' fehler is reused for the configuration save, so the data result is kept here for the
            ' isSaved decision below.
            dataErr = fehler
            'conf
            SyncLock myLA
                ' myConfFileName must contain ".conf". The text from its last occurrence on is
                ' replaced, so run.conf gives run.xsd and run.xml.
                conf = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xsd"
                xml = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xml"
                fehler = SaveConfigDS(conf, xml, myLA.myLAConf, myLA.myHWInfo)
            End SyncLock
            If fehler <> 0 Then
                fehler = 941
                ErrHandler(fehler, procName, False, "")
            ElseIf dataErr = 0 Then
                basics.isSaved = True
            End If
        Else
            ' With no file name yet, the dialog opens in the program folder and offers only .la
            ' files.
            SaveFileDialog1.InitialDirectory = Application.StartupPath
            SaveFileDialog1.Filter = "LA-Daten|*.la"
            Try
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Try
                        If SaveFileDialog1.FileName <> "" Then
                            myFileName = SaveFileDialog1.FileName
                            ' default
                            If System.IO.File.Exists(myFileName) = True Then
                                fInfo = New System.IO.FileInfo(myFileName)
                                If fInfo.Attributes <> 0 Then
                                    fInfo.Attributes = IO.FileAttributes.Normal
                                End If
                            End If

                            fehler = SaveFile(myFileName)
                            If fehler <> 0 Then
                                fehler = 942
                                ErrHandler(fehler, procName, False, "")
                            End If
                            dataErr = fehler
                            'conf
                            myConfFileName = myFileName.Substring(0, myFileName.LastIndexOf(".la")) & ".conf"
                            SyncLock myLA
                                conf = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xsd"
                                xml = myConfFileName.Substring(0, myConfFileName.LastIndexOf(".conf")) & ".xml"
                                fehler = SaveConfigDS(conf, xml, myLA.myLAConf, myLA.myHWInfo)
                            End SyncLock
                            If fehler <> 0 Then
                                fehler = 943
                                ErrHandler(fehler, procName, False, "")
                            ElseIf dataErr = 0 Then
                                basics.isSaved = True
                            End If
                        End If
                    Catch expt As Exception
                        MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
                    End Try
                End If
            Catch expt As Exception
                MsgBox("Fehler:" & expt.GetType.Name & "/" & expt.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Stops the running measurement while holding the myLA lock; any nonzero result from
    ''' stopMeasure is reported as code 670.
    ''' </summary>
    Private Sub tsbModeStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbModeStop.Click
        Dim procName As String = "frmLA:tsbModeStop_Click"
        Dim fehler As Integer = 0

        SyncLock myLA
            fehler = myLA.stopMeasure
            If fehler <> 0 Then
                fehler = 670
                ErrHandler(fehler, procName, False, "")
            End If
        End SyncLock
    End Sub

    Private Sub tsbPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintPreview.Click
        Dim procName As String = "frmLA: tsbPrintPreview_Click"
        Call printPreviewLA(sender, e)
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Dim procName As String = "frmLA: tsbPrint_Click"
        Call printLA(sender, e)
    End Sub

    ''' <summary>
    ''' The help file name is appended directly to StartupPath, which has no trailing separator, so
    ''' the name must carry its own leading one, as "\LANG.txt" does below.
    ''' </summary>
    Private Sub miHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHelp.Click
        Dim procName As String = "frmLA: miHelp_Click"

        If myLanguage = "de" Then
            Help.ShowHelp(Me, Application.StartupPath & myHelpFile_de)
        Else
            Help.ShowHelp(Me, Application.StartupPath & myHelpFile)
        End If

    End Sub

#End Region ' Form Events 

#Region " Constructors "
    ''' <summary>
    ''' Order matters here. The UI culture is changed before InitializeComponent, so resources
    ''' loaded while the controls are built use the chosen language. An exception in
    ''' InitializeComponent is only shown, and the form goes on with whatever controls were created.
    ''' </summary>
    Sub New()
        Dim procName As String = "frmLA: New"
        ''' <summary>Initialize the basics-class, which helps to centralize commonly 
        ''' used data structures, variables and procedures.
        ''' </summary> 
        myBasics = New basics
        ' myBasics is set up before anything else in the constructor, ahead of both the culture
        ' change and the creation of the controls.
        myBasics.init()

        ' Change language of program, where language is "de" or "en".
        My.Application.ChangeUICulture(myLanguage)

        Try
            ' Runs the default Form Constructor 
            Me.InitializeComponent()
        Catch expt As Exception
            MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
        End Try
    End Sub

#Region " Shared Objects for Commonly Used Classes "
#End Region ' Shared Objects for Commonly Used Classes 
#End Region ' Constructors 


#Region "Procedures"
    Private Sub printLA(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim procName As String = "frmLA: printLA"
        With PrintDialog1
            Try
                .Document = PrintDocument1
                .AllowSomePages = False
                .AllowPrintToFile = False
                .AllowSelection = False
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' These page settings are applied only after OK, so they override what the
                    ' user picked in the dialog. Margins are in hundredths of an inch: 20 is 0.2
                    ' in on the left and 39 is about 0.4 in on the other sides.
                    PrintDocument1.DefaultPageSettings.Landscape = True
                    PrintDocument1.DefaultPageSettings.Margins.Left = 20
                    PrintDocument1.DefaultPageSettings.Margins.Right = 39
                    PrintDocument1.DefaultPageSettings.Margins.Top = 39
                    PrintDocument1.DefaultPageSettings.Margins.Bottom = 39
                    ' Print raises PrintPage, which draws the single page, and then EndPrint,
                    ' which resets pageNr.
                    PrintDocument1.Print()
                End If
            Catch expt As Exception
                MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Applies the same landscape and margin settings as printLA without showing the print dialog,
    ''' attaches PrintDocument1 to the preview form's control and shows that form modally. The
    ''' preview is rendered by the same PrintPage handler. Only an OK result from the preview goes
    ''' on to printLA, which then shows the print dialog. Each step catches its own exceptions, so
    ''' the preview form is disposed afterwards whatever the result.
    ''' </summary>
    Private Sub printPreviewLA(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim procName As String = "frmLA: printPreviewLA"
        Dim diaPrintPreview As frmPrintPreview = New frmPrintPreview
        Dim myDR As DialogResult

        With Me.PrintDialog1
            Try
                .Document = Me.PrintDocument1
                .AllowSomePages = False
                .AllowPrintToFile = False
                .AllowSelection = False
                PrintDocument1.DefaultPageSettings.Landscape = True
                PrintDocument1.DefaultPageSettings.Margins.Left = 20
                PrintDocument1.DefaultPageSettings.Margins.Right = 39
                PrintDocument1.DefaultPageSettings.Margins.Top = 39
                PrintDocument1.DefaultPageSettings.Margins.Bottom = 39
            Catch expt As Exception
                MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
            End Try
        End With

        With diaPrintPreview.PrintPreviewControl1
            Try
                .Document = Me.PrintDocument1
                .AutoZoom = True
            Catch expt As Exception
                MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
            End Try
        End With

        Try
            myDR = diaPrintPreview.ShowDialog
            If myDR = Windows.Forms.DialogResult.OK Then
                printLA(sender, e)
            End If
        Catch expt As Exception
            MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
        End Try

        diaPrintPreview.Dispose()
    End Sub

#End Region


#Region "Menu Events"
    ''' <summary>
    ''' myInputLang holds the language from before the dialog, and comparing it afterwards shows
    ''' whether frmChangeLang changed myLanguage. If ShowDialog throws, myDR keeps its default value
    ''' None, which is not OK, so the old language is restored.
    ''' </summary>
    Private Sub miChangeLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChangeLanguage.Click
        Dim procName As String = "frmLA: miChangeLanguage_Click"
        Dim strFile As String
        Dim myDR As DialogResult
        Dim myInputLang As String = myLanguage
        Dim fehler As Integer
        Dim strMessage As String

        Try
            myDR = frmChangeLang.ShowDialog()
        Catch expt As Exception
            MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
        End Try

        If myDR = Windows.Forms.DialogResult.OK Then
            If myInputLang <> myLanguage Then
                ' The chosen language is stored in LANG.txt in the program folder, overwriting the
                ' file. WriteAllText reports failure by throwing, which sets fehler.
                strFile = Application.StartupPath & "\LANG.txt"
                If strFile <> "" Then
                    fehler = 0
                    Try
                        My.Computer.FileSystem.WriteAllText(strFile, myLanguage, False)
                    Catch expt As Exception
                        fehler = 1010
                    End Try
                    If fehler <> 0 Then
                        fehler = 1010
                        ErrHandler(fehler, procName, False, "")
                    Else
                        ' The note appears only after a successful write, while the language line
                        ' below is shown either way.
                        MsgBox(My.Resources.LAStrings.strNote1012, , My.Resources.LAStrings.strInfo)
                    End If
                Else
                    fehler = 1011
                    ErrHandler(fehler, procName, False, "")
                End If
                strMessage = My.Resources.LAStrings.strLanguage & ": " & myLanguage
                MsgBox(strMessage)
            End If
        Else
            ' Not OK: the language from before the dialog is kept.
            myLanguage = myInputLang
        End If
    End Sub

    ''' <summary>
    ''' Shows the assignment form modally; the main form is shown again only after OK.
    ''' </summary>
    Private Sub miChannelAssignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChannelAssignment.Click
        Dim procName As String = "frmLA: miChannelAssignment_Click"
        Dim myDR As DialogResult

        '1.1.12:  modeless -> modal
        myDR = frmAssignment2.ShowDialog()
        If myDR = Windows.Forms.DialogResult.OK Then
            Me.Show()
        End If
    End Sub

    Private Sub miChannelConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miChannelConfiguration.Click
        Dim procName As String = "frmLA: miChannelConfiguration_Click"

        ' TabPages(2) is the third page, so the control needs at least three pages.
        Me.TabControl1.SelectedTab = Me.TabControl1.TabPages(2)
        Me.Refresh()
    End Sub

    Private Sub miCheckHardware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCheckHardware.Click
        Dim procName As String = "frmLA: miCheckHardware_Click"

        MsgBox(My.Resources.LAStrings.strNotYetRealized)
    End Sub
#End Region


#Region "Tab Events"
    ''' <summary>
    ''' Runs each time the third tab is entered and refreshes the trigger images from trigger1 and
    ''' trigger2. A PictureBox named pbTTR1_5 yields "5" and so reads trigger1(5). Its character
    ''' picks the image, and any character not listed, including Chr(0), keeps the KEIN image.
    ''' </summary>
    Private Sub TabPage3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        Dim procName As String = "frmLA: TabPage3_Enter"
        Dim fehler As Integer
        Dim picbox As Control
        Dim strNr As String
        Dim pb_PicBox As PictureBox
        Dim Bitmap As System.Drawing.Bitmap
        Dim myChar As Char

        For Each picbox In Me.TableLayoutPanel2.Controls
            ' Because AndAlso short-circuits, only PictureBoxes reach the name test. Their names
            ' need at least seven characters for Substring(0, 7).
            If TypeOf picbox Is PictureBox AndAlso _
               picbox.Name.Substring(0, 7) = "pbTTR1_" Then
                strNr = picbox.Name.Substring(7)
                If IsNumeric(strNr) Then
                    pb_PicBox = CType(picbox, PictureBox)
                    myChar = Chr(0)
                    myChar = trigger1(CInt(strNr))
                    Bitmap = My.Resources.KEIN
                    Select Case myChar
                        Case "U"c
                            Bitmap = My.Resources.UntenBlau
                        Case "O"c
                            Bitmap = My.Resources.ObenBlau
                        Case "B"c
                            Bitmap = My.Resources.BeideBlau
                        Case "S"c
                            Bitmap = My.Resources.SteigBlau
                        Case "F"c
                            Bitmap = My.Resources.FallBlau
                        Case "X"c
                            Bitmap = My.Resources.EgalBlau
                    End Select
                    pb_PicBox.Image = Bitmap
                Else
                    ' A non-numeric suffix is reported once per box, and the loop goes on with the
                    ' next control.
                    fehler = 950
                    ErrHandler(fehler, procName, False, "")
                End If
            End If
        Next

        ' Same mapping for the second trigger, with boxes pbTTR2_n in TableLayoutPanel3, trigger2
        ' and error code 951.
        For Each picbox In Me.TableLayoutPanel3.Controls
            If TypeOf picbox Is PictureBox AndAlso _
               picbox.Name.Substring(0, 7) = "pbTTR2_" Then
                strNr = picbox.Name.Substring(7)
                If IsNumeric(strNr) Then
                    pb_PicBox = CType(picbox, PictureBox)
                    myChar = Chr(0)
                    myChar = trigger2(CInt(strNr))
                    Bitmap = My.Resources.KEIN
                    Select Case myChar
                        Case "U"c
                            Bitmap = My.Resources.UntenBlau
                        Case "O"c
                            Bitmap = My.Resources.ObenBlau
                        Case "B"c
                            Bitmap = My.Resources.BeideBlau
                        Case "S"c
                            Bitmap = My.Resources.SteigBlau
                        Case "F"c
                            Bitmap = My.Resources.FallBlau
                        Case "X"c
                            Bitmap = My.Resources.EgalBlau
                    End Select
                    pb_PicBox.Image = Bitmap
                Else
                    fehler = 951
                    ErrHandler(fehler, procName, False, "")
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Turns the checked list box into a single choice under the myLA lock: the selected index is
    ''' stored in myLA.helper0, that item is checked and all others are unchecked. Selecting item 2
    ''' of 4, for example, checks 2 and unchecks 0, 1 and 3. SetItemChecked raises ItemCheck, not
    ''' SelectedIndexChanged, so this handler does not call itself. If SelectedIndex is -1, helper0
    ''' still gets -1 before SetItemChecked throws, and the Catch shows the message.
    ''' </summary>
    Private Sub clbHelper0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbHelper0.SelectedIndexChanged
        Dim procName As String = "frmLA: clbHelper0_SelectedIndexChanged"
        Dim i As Integer
        If Not IsNothing(frmLA.myLA) Then
            SyncLock myLA
                Try
                    myLA.helper0 = clbHelper0.SelectedIndex
                    clbHelper0.SetItemChecked(clbHelper0.SelectedIndex, True)
                    For i = 0 To clbHelper0.Items.Count - 1
                        If i <> myLA.helper0 Then clbHelper0.SetItemChecked(i, False)
                    Next
                Catch expt As Exception
                    MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
                End Try
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same single-choice pattern as clbHelper0, stored in myLA.helper1.
    ''' </summary>
    Private Sub clbHelper1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbHelper1.SelectedIndexChanged
        Dim procName As String = "frmLA: clbHelper1_SelectedIndexChanged"
        Dim i As Integer
        If Not IsNothing(frmLA.myLA) Then
            SyncLock myLA
                Try
                    myLA.helper1 = clbHelper1.SelectedIndex
                    clbHelper1.SetItemChecked(clbHelper1.SelectedIndex, True)
                    For i = 0 To clbHelper1.Items.Count - 1
                        If i <> myLA.helper1 Then clbHelper1.SetItemChecked(i, False)
                    Next
                Catch expt As Exception
                    MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
                End Try
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same single-choice pattern, stored in myLA.triggSel1.
    ''' </summary>
    Private Sub clbTriggSel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbTriggSel1.SelectedIndexChanged
        Dim procName As String = "frmLA: clbTriggSel1_SelectedIndexChanged"
        Dim i As Integer
        If Not IsNothing(frmLA.myLA) Then
            SyncLock myLA
                Try
                    myLA.triggSel1 = clbTriggSel1.SelectedIndex
                    clbTriggSel1.SetItemChecked(clbTriggSel1.SelectedIndex, True)
                    For i = 0 To clbTriggSel1.Items.Count - 1
                        If i <> myLA.triggSel1 Then clbTriggSel1.SetItemChecked(i, False)
                    Next
                Catch expt As Exception
                    MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
                End Try
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same single-choice pattern, stored in myLA.triggSel2.
    ''' </summary>
    Private Sub clbTriggSel2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbTriggSel2.SelectedIndexChanged
        Dim procName As String = "frmLA: clbTriggSel2_SelectedIndexChanged"
        Dim i As Integer
        If Not IsNothing(frmLA.myLA) Then
            SyncLock myLA
                Try
                    myLA.triggSel2 = clbTriggSel2.SelectedIndex
                    clbTriggSel2.SetItemChecked(clbTriggSel2.SelectedIndex, True)
                    For i = 0 To clbTriggSel2.Items.Count - 1
                        If i <> myLA.triggSel2 Then clbTriggSel2.SetItemChecked(i, False)
                    Next
                Catch expt As Exception
                    MsgBox("Fehler: " & procName & expt.GetType.Name & " / " & expt.Message)
                End Try
            End SyncLock
        End If
    End Sub
#End Region


#Region "PrintDocument1 Events"
    ''' <summary>
    ''' Runs after the job and after each preview rendering, putting pageNr back to its idle value.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        Dim procName As String = "frmLA: PrintDocument1_EndPrint"
        pageNr = -1
    End Sub

    ''' <summary>
    ''' Draws the whole chart on one page: a header with the date and data file name, a frame around
    ''' the print area, up to ten characters of each channel description, and then the ruler, binary
    ''' lines and special traces from the painting routines. To fit the paper, the shared screen
    ''' length is set to the print area width and the data is refreshed from LA.tMin. Both values
    ''' are then restored and the data refreshed again, so the screen view is recomputed from them.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim procName As String = "frmLA: PrintDocument1_PrintPage"
        Dim oldColor As String = myColour
        Dim pBig As Graphics
        Dim pFont As Font   'System.Drawing.Font
        Dim j As Integer
        Dim strHead As String
        Dim hMargin As Single
        Dim vMargin As Single
        Dim printAreaLeft As Integer
        Dim printAreaTop As Integer
        Dim printAreaHight As Integer
        Dim printAreaWidth As Integer

        Dim fehler As Integer
        Dim ti As Long
        Dim li As Integer


        pBig = e.Graphics
        fehler = 0
        pFont = New Font("Arial", 6)

        ' Without a measurement object nothing is drawn. HasMorePages keeps its default False, so
        ' the job ends after this page.
        If myLA Is Nothing Then
            Exit Sub
        End If

        pageNr = 1

        Dim strDataFile As String
        If myFileName = "" Then
            strDataFile = Application.StartupPath & "\Default.la"
        Else
            strDataFile = myFileName
        End If
        ' "yyy" prints the year with at least three digits, so a four-digit year appears in full.
        strHead = My.Resources.LAStrings.strDate & " " & Now.ToString("dd.MM.yyy") & " : " & strDataFile

        'set area
        printAreaLeft = e.MarginBounds.Left + 35
        ' The left edge sits 35 units right of the margin bound (page units are hundredths of an
        ' inch by default), leaving a strip for the labels drawn from hMargin = printAreaLeft -
        ' 58.
        printAreaTop = e.MarginBounds.Top
        printAreaWidth = e.MarginBounds.Width - 1
        printAreaHight = e.MarginBounds.Height

        ' Only a zero width or height is caught. After error 960 the method still goes on to draw
        ' the labels and traces below.
        If printAreaWidth = 0 Or printAreaHight = 0 Then
            fehler = 960
            ErrHandler(fehler, procName, False, "")
        Else
            'draft
            oldColor = myColour
            ' myColour is "wh" only while this page is drawn and is restored from oldColor at the
            ' end.
            myColour = "wh"
            'box & head
            pBig.DrawString(strHead, pFont, Brushes.Black, 0, 0)
            pBig.DrawRectangle(Pens.Black, printAreaLeft, printAreaTop, printAreaWidth, printAreaHight)
        End If

        ' Labels are placed 20 units apart starting at y = 61 (vMargin 68 minus 7): channel 0 at
        ' 61, channel 1 at 81, channel 2 at 101. lines needs noOfChannels entries with non-null
        ' descriptions.
        hMargin = printAreaLeft - 58
        vMargin = 68
        For j = 0 To noOfChannels - 1
            If lines(j).description.Length <= 10 Then
                pBig.DrawString(lines(j).description, pFont, Brushes.Black, hMargin, vMargin - 7)
            Else
                pBig.DrawString(lines(j).description.Substring(0, 10), pFont, Brushes.Black, hMargin, vMargin - 7)
            End If
            vMargin = vMargin + 20
        Next j

        'save default
        ti = LA.tMin
        ' tMin and myScreenLen are saved because refreshData and the painting routines work from
        ' these shared values. Setting the length to printAreaWidth makes them compute for the
        ' paper width instead of the screen.
        li = basics.myScreenLen
        basics.myScreenLen = printAreaWidth
        myLA.refreshData(LA.tMin)
        ' After this shift the paint routines draw with (0,0) at the top-left corner of the frame.
        pBig.TranslateTransform(printAreaLeft, printAreaTop)

        'LINEAL
        paintLineal(pBig)
        'LINES
        paintBinary(pBig)
        'SPECIAL
        paintSpecial(pBig)
        pBig.TranslateTransform(0, 0)

        'reset default
        basics.myScreenLen = li
        LA.tMin = ti
        myLA.refreshData(LA.tMin)

        ' Each print job is one page.
        e.HasMorePages = False

        myColour = oldColor
        ' pFont was created in this handler, so it is disposed here.
        pFont.Dispose()

    End Sub
#End Region

#Region "FTDI Hardware Clocks"
    ''' <summary>
    ''' Switches to the internal sampling clock and rebuilds the sampling-rate list. It reopens the
    ''' device, asks getParams for the number of rates, and then for each rate asks for its value
    ''' and its NUL-terminated label. timArr and tsbTime are filled in the same order, so index i of
    ''' the combo matches timArr(i). Each failure in this chain is reported and ends the
    ''' application. Without FTDIok, only the menu check marks change.
    ''' </summary>
    Private Sub InternalClockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternalClockToolStripMenuItem.Click
        Dim procName As String = "InternalClockToolStripMenuItem_Click: frmLA"
        ' The external clock item is unchecked only when the internal one ends up checked.
        If InternalClockToolStripMenuItem.Checked = True Then
            ExternalClockToolStripMenuItem.Checked = False
        End If
        If FTDIok = True Then
            LA.OutputDebugString("InternalClockToolStripMenuItem_Click")
            SyncLock myLA
                ' The configuration is set to 0 before the close/open cycle below.
                LA.myLAConf.sample_intern_extern = 0
            End SyncLock

            ToolStripLabel2.Text = My.Resources.LAStrings.strSamplingRate
            myLA.close()

            Dim result As Integer = -1
            result = myLA.open()
            ' Exits only when open fails and devArr(0).value is nonzero; And evaluates both sides.
            ' Application.Exit returns to this method, so the handler returns as well.
            If result <> 0 And devArr(0).value <> 0 Then
                Application.Exit()
                Exit Sub
            End If

            result = -1
            Dim s As String = ""
            Dim mR As Integer
            Dim i As Integer

            ' The selection is cleared before the items, so no entry stays selected while the list
            ' is rebuilt.
            tsbTime.SelectedIndex = -1
            tsbTime.Items.Clear()
            ' Entries 0 to maxTimes are cleared, so timArr must have at least 51 elements; the cap
            ' of maxTimes below keeps the rate count inside that size.
            For i = 0 To maxTimes
                timArr(i).freq = 0
                timArr(i).sc = 0
                timArr(i).str = ""
            Next i

            SyncLock myLA
                ' With these arguments getParams returns the number of available rates; 0, or more
                ' than maxTimes, ends the program. An Exit Sub inside SyncLock still releases the
                ' lock.
                mR = myLA.getParams(0, 0, 0, s, 0)
                If mR = 0 Then
                    result = 571
                    ErrHandler(result, procName, False, "")
                    Application.Exit()
                    Exit Sub
                End If
                If mR > maxTimes Then
                    result = 572
                    ErrHandler(result, procName, False, "")
                    Application.Exit()
                    Exit Sub
                End If

                For i = 0 To mR - 1
                    timArr(i).str = ""
                    result = myLA.getParams(0, 1, i, s, 100)
                    ' Zero, negative values and 2610 to 2613 count as failure. Any other value is
                    ' kept as the rate's sc.
                    If result <= 0 Or (result >= 2610 And result <= 2613) Then
                        result = 573
                        ErrHandler(result, procName, False, "")
                        Application.Exit()
                        Exit Sub
                    End If
                    timArr(i).sc = result
                    ' s must hold the label followed by Chr(0), and u must be at least 1. An empty
                    ' label or a missing terminator (u = -1) is error 574. "abc" & Chr(0) gives u
                    ' = 3 and the label "abc".
                    Dim u As Integer = s.IndexOf(Chr(0))
                    If u >= 1 Then
                        timArr(i).str = s.Substring(0, u)
                    Else
                        result = 574
                        ErrHandler(result, procName, False, "")
                        Application.Exit()
                        Exit Sub
                    End If

                    ' / is floating-point division in VB, so sc = 4 gives 0.25 before any
                    ' conversion to the type of freq.
                    timArr(i).freq = 1 / timArr(i).sc
                    tsbTime.Items.Add(timArr(i).str)
                Next i
                ' The first rate is preselected once the list is complete.
                tsbTime.SelectedIndex = 0
            End SyncLock
        End If
    End Sub
#End Region


End Class
