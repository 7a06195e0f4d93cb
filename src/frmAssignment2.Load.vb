' Loads the assignment form, queries every interpreter and its parameters from myInterpreter into
' interprArr, and then fills the controls in TableLayoutPanel1 from lines and selInterpreter. The
' load handler works in a fixed order: interpreter names first, because the count it returns
' bounds the configuration loop; then the parameter lists; then default selections for channels
' that have no type; and only then the controls. Each control is tied to a channel row by a name
' prefix followed by the row number. The constructor builds both channel name lists, which the
' load handler later puts into the combo boxes. The reset button restores a one-to-one assignment
' and default channel data, refreshes the controls and writes the result with saveConfig.
#Region "Option/Import"
Option Explicit On 
Option Strict On

Imports System.Xml

#End Region  ' Option/Import

Partial Public Class frmAssignment2
    Inherits System.Windows.Forms.Form

#Region "Attribute"
    ''' <summary>
    ''' Set on every load from the name of devArr(1). When True, the combo boxes get the 18-entry
    ''' list, and any position above 16 is shown as the last entry.
    ''' </summary>
    Private kleinerLogi As Boolean     ' kleiner Logi mit 18 Kanälen

#End Region  ' Attribute
    ''' <summary>
    ''' Errors from the library go through ErrHandler with codes 571 to 574, and exceptions are
    ''' shown in a message box tagged (0) to (6) for each step. Error 572 on the parameter count,
    ''' 573 and 574 leave the sub early, so the control setup further down does not run in those
    ''' cases.
    ''' </summary>
    Private Sub frmAssignment2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Prefix for every message box in this handler, so a message shows which sub and which
        ' numbered step raised it.
        Const THISSUB As String = "frmAssignment2: load "
        Dim ctrl As Control, row As Integer, err As Integer, sel As String, idx As Integer, anz As String
        Dim j As Integer, pos As Integer, i As Integer, cboPos As Integer, str As String

        Dim chbx As CheckBox
        Dim tbx As TextBox
        Dim cbo As ComboBox
        Dim btn As Button
        Dim s() As String
        Dim iStart As Integer, iUpperbound As Integer

        initHelp()

        '------------------------
        ' Form auffrischen:
        '------------------------
        Me.Height = 400
        ' The size is set in code on every load, so it overrides whatever size the designer
        ' stored.
        Me.Width = 600

        ' kleinern Logi:
        If devArr(1).name.Contains("USB-LOGI-100") Then
            ' Only the device at index 1 is checked. When its name contains the fixed model
            ' marker, the smaller channel list is used.
            kleinerLogi = True
        Else
            kleinerLogi = False
        End If

        ' Used as the output buffer for the library calls. It is reused later as the loop variable
        ' over the channel name lists.
        Dim nameBuffer As String = ""

        ' ----------------------------
        ' Bezugsquelle:
        ' ----------------------------
        err = -1
        Dim A As Integer
        ' The bound is inclusive, so maxChannelsDefault + 1 entries are checked. Any entry with
        ' selIndex >= 0 sets interprLoaded. This loop never clears the flag; only the reset button
        ' does.
        For A = 0 To maxChannelsDefault

            If selInterpreter(A).selIndex >= 0 Then
                interprLoaded = True
            End If

        Next

        ' All library queries and the default-selection pass run while holding the lock on
        ' myInterpreter. An Exit Sub inside the block still releases the lock, because SyncLock
        ' wraps its body in Try/Finally.
        SyncLock Me.myInterpreter

            '' ---------------------------------------------------------------------------
            '' Liste aller Interpreters:
            '' ---------------------------------------------------------------------------

            Dim len As Integer

            ' Station 0 with a buffer length of 0 asks only for the number of interpreters. No
            ' name is read here.
            anzInterpreter = myInterpreter.getInterpreterNames(0, nameBuffer, 0)

            If anzInterpreter = 0 Then
                err = 571 ' "Interpreters not initialised"
                ErrHandler(err, THISSUB, False, "")
                Application.Exit()

            ElseIf anzInterpreter > maxInterpreters Then
                err = 572
                ErrHandler(err, THISSUB, False, "")
                Application.Exit()

            Else
                ' Station numbers start at 1 while the array starts at 0. For example, with 3
                ' interpreters, interprArr(0..2).no becomes 1, 2, 3.
                For row = 1 To anzInterpreter ' StationNo......

                    ' set array:
                    interprArr(row - 1).no = row '      ' den Interpreters

                    ' Interpreter :
                    ' name/stationNo.
                    err = myInterpreter.getInterpreterNames(CUInt(row), nameBuffer, 100)

                    If Not IsNumeric(err) Then
                        err = 573 '"wrong return from function"
                        ErrHandler(err, THISSUB, False, "")
                        Application.Exit()
                    End If

                    ' The library fills nameBuffer up to a Chr(0) terminator, and only the text before
                    ' it is the name. A missing terminator (-1) or an empty name (0) both count as
                    ' error 574.
                    len = nameBuffer.IndexOf(Chr(0))
                    If len >= 1 Then
                        ' Example: a buffer holding "Name", Chr(0), then leftover characters gives
                        ' IndexOf 4 and the stored name "Name".
                        interprArr(row - 1).name = nameBuffer.Substring(0, len)
                    Else
                        err = 574 '"wrong return of configuration"
                        ErrHandler(err, THISSUB, False, "")
                        Application.Exit()
                    End If
                Next ' StationNo......

            End If ' Stations einsortiert

            ' Cleared before the count query of the first interpreter. Inside the parameter loop
            ' it is cleared again before each query.
            sel = ""
            ' Semicolon separator used to split each returned option list into the selection
            ' array.
            Dim separator1 As Char() = New Char(0) {";"c} ' das Trennzeichen
            ' This loop runs from 0, so every library call passes row + 1 to match the 1-based
            ' station numbers used above.
            For row = 0 To anzInterpreter - 1 ' StationNo......

                ' Parameter number 0 asks only for the count of parameters. With a zero count there
                ' is nothing to read for this interpreter, and the next one follows.
                pos = myInterpreter.getInterpreterConfiguration(CUInt(row + 1), 0, nameBuffer, 0, sel, 0)
                '' get count of parameters
                interprArr(row).cntPar = pos
                If pos = 0 Then
                    Continue For
                End If
                ' A count above maxParamsDefault raises 572 and ends the whole load. Later
                ' interpreters stay unread, and the controls are not filled.
                If pos > maxParamsDefault Then
                    err = 572
                    ErrHandler(err, THISSUB, False, "")
                    Exit Sub
                End If

                ' Parameter IDs sent to the library are j + 1, because ID 0 is reserved for the
                ' count query above.
                For j = 0 To pos - 1 ' ' Parameters aller Stations

                    Try
                        ' -----------------------
                        ' Datensatz Interpreter:
                        ' -----------------------
                        iStart = 0
                        iUpperbound = 0

                        nameBuffer = ""
                        sel = "" ' Down/UpLink/DownUp; Baud;Bits;Stopbit; usw.....
                        '' get type:
                        '' in: StationNo.; ParameterID
                        '' out: ParameterTypeID, ' name
                        '' type = 1 --> Text
                        '' type = 2 --> combobox
                        interprArr(row).par(j).name = ""
                        ' The parameter type is the return value, while the name and the option
                        ' list come back through nameBuffer and sel, each with a buffer length of 100.
                        anz = CStr(myInterpreter.getInterpreterConfiguration(CUInt(row + 1), CUInt(j + 1), nameBuffer, 100, sel, 100))

                        If Not IsNumeric(anz) Then
                            err = 573 '"wrong return from function"
                            ErrHandler(err, THISSUB, False, "")
                            Exit Sub
                        End If

                    Catch ex As Exception
                        MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
                    End Try

                    Try

                        ' ReDim without Preserve gives 11 empty slots. Types 2 to 4 replace this
                        ' array with the split result, so only type 1 keeps these 11 empty
                        ' entries.
                        ReDim interprArr(row).par(j).selection(10)

                        ' The type is stored before the Select Case, so an unknown type is still
                        ' recorded in interprArr before the sub exits.
                        interprArr(row).par(j).type = CInt(anz)
                        ' Type 1 reads only a name. Types 2, 3 and 4 also read a
                        ' semicolon-separated option list from sel. Type 4 also renames the plain
                        ' "Baudrate" label.
                        Select Case CInt(anz)
                            Case 1
                                ' Name
                                len = nameBuffer.IndexOf(Chr(0))
                                If len >= 1 Then
                                    interprArr(row).par(j).name = nameBuffer.Substring(0, len)
                                Else
                                    err = 574 '"wrong return of configuration"
                                    ErrHandler(err, THISSUB, False, "")
                                    Exit Sub
                                End If

                            Case 2     ' cbo: den Typ, 
                                ' Name + selektierten Inhalt
                                ' Beispiele: "DownUpLink"
                                len = nameBuffer.IndexOf(Chr(0))
                                If len >= 1 Then
                                    interprArr(row).par(j).name = nameBuffer.Substring(0, len)
                                Else
                                    err = 574 '"wrong return of configuration"
                                    ErrHandler(err, THISSUB, False, "")
                                    Exit Sub
                                End If
                                len = sel.IndexOf(Chr(0))
                                If len >= 1 Then
                                    ' Example: sel holding "Down;Up;DownUp" followed by Chr(0)
                                    ' becomes the selection {"Down", "Up", "DownUp"}.
                                    interprArr(row).par(j).selection = sel.Substring(0, len).Split(separator1)
                                Else
                                    err = 574 '"wrong return of configuration"
                                    ErrHandler(err, THISSUB, False, "")
                                    Exit Sub
                                End If
                            Case 3
                                ' Name + selektierten Inhalt
                                ' boolean, evt. mit Label
                                len = nameBuffer.IndexOf(Chr(0))
                                If len >= 1 Then
                                    interprArr(row).par(j).name = nameBuffer.Substring(0, len)
                                Else
                                    err = 574 '"wrong return of configuration"
                                    ErrHandler(err, THISSUB, False, "")
                                    Exit Sub
                                End If
                                len = sel.IndexOf(Chr(0))
                                ' This reuses pos, which held the parameter count. A VB For loop
                                ' evaluates its upper bound once at the start, so this assignment
                                ' does not change how many parameters are read.
                                pos = sel.IndexOf(";")
                                If len >= 1 Then
                                    interprArr(row).par(j).selection = sel.Substring(0, len).Split(separator1)
                                Else
                                    err = 574 '"wrong return of configuration"
                                    ErrHandler(err, THISSUB, False, "")
                                    Exit Sub
                                End If
                            Case 4
                                ' Name + selektierten Inhalt
                                ' Baudrate
                                len = nameBuffer.IndexOf(Chr(0))
                                If len >= 1 Then
                                    interprArr(row).par(j).name = nameBuffer.Substring(0, len)
                                    ' Only an exact match of "Baudrate" gets the unit added. Any
                                    ' other type-4 name is kept as returned.
                                    If interprArr(row).par(j).name = "Baudrate" Then
                                        interprArr(row).par(j).name = "Baudrate (Bits/sec.)"
                                    End If
                                Else
                                    err = 574 '"wrong return of configuration"
                                    ErrHandler(err, THISSUB, False, "")
                                    Exit Sub
                                End If
                                len = sel.IndexOf(Chr(0))
                                If len >= 1 Then
                                    interprArr(row).par(j).selection = sel.Substring(0, len).Split(separator1)
                                Else
                                    err = 574 '"wrong return of configuration"
                                    ErrHandler(err, THISSUB, False, "")
                                    Exit Sub
                                End If

                            ' Any type other than 1 to 4 raises 573 and ends the load, leaving the
                            ' remaining parameters and interpreters unread.
                            Case Else
                                err = 573 '"wrong return from function"
                                ErrHandler(err, THISSUB, False, "")
                                Exit Sub
                        End Select

                    Catch ex As Exception
                        MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(1)")
                    End Try
                Next '' alle Parameter eines Interprs fertig eingelesen
            Next '' alle Interpr(StationNo......) fertig eingelesen

            '' ----------------------------------------------------------------------------
            '' Vorbelegung Zuordnungstabelle, GUI und Signale zu Kanal:
            For A = 0 To maxChannels
                ' The loop runs to maxChannels, but only rows up to noOfChannelsDefault are
                ' touched. A row whose lines(A).type is empty gets default selection data. Rows
                ' that already have a type keep the selection loaded elsewhere.
                If A <= noOfChannelsDefault Then
                    Try
                        If lines(A).type = "" Then
                            selInterpreter(A).selNo = 0
                            selInterpreter(A).selName = ""
                            selInterpreter(A).selIndex = -1

                            ' There are ten slots, 0 to 9. Number fields default to 1 and text
                            ' fields to empty, the same values the reset button writes.
                            For pos = 0 To 9
                                selInterpreter(A).selChannelNo(pos) = 1
                                selInterpreter(A).selChannel(pos) = ""
                                selInterpreter(A).selTextNo(pos) = 1
                                selInterpreter(A).selText(pos) = ""
                                selInterpreter(A).selFreitext(pos) = ""
                            Next
                        End If
                    Catch ex As Exception
                        MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(2)")
                    End Try
                End If
            Next
        End SyncLock
        '' ----------------------------------------------------------------------------
        '' GUI aufbauen:

        '' ----------------------------------------------------------------------------
        '' global Visibility init:
        Try
            '' check
            For Each ctrl In Me.TableLayoutPanel1.Controls
                ' The row comes from the digits after the prefix. For example, "cbS12" gives
                ' Substring(3) = "12", so row 12, and "cbConn5" gives Substring(6) = "5". Names
                ' starting with "cbConn" never match "cbS", so each box is handled once.
                If TypeOf ctrl Is CheckBox Then
                    If ctrl.Name.StartsWith("cbS") Then
                        chbx = CType(ctrl, CheckBox)
                        row = CInt(ctrl.Name.Substring(3))
                        chbx.Checked = lines(row).special '' Punkt ist special ? JA/NEIN
                        ' The old-style menu is cleared, so right-clicking shows ContextMenuStrip1
                        ' only.
                        chbx.ContextMenu = Nothing
                        chbx.ContextMenuStrip = Me.ContextMenuStrip1
                    End If
                    If ctrl.Name.StartsWith("cbConn") Then
                        chbx = CType(ctrl, CheckBox)
                        row = CInt(ctrl.Name.Substring(6))
                        chbx.Checked = lines(row).connected '' Punkt ist verbunden ? JA/NEIN
                        chbx.ContextMenu = Nothing
                        chbx.ContextMenuStrip = Me.ContextMenuStrip1
                    End If
                End If

            Next

        Catch ex As Exception
            MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(3)")
        End Try

        Try
            '' textbox:
            For Each ctrl In Me.TableLayoutPanel1.Controls
                If TypeOf ctrl Is TextBox AndAlso ctrl.Name.StartsWith("tbCh") Then
                    tbx = CType(ctrl, TextBox)
                    ' Example: "tbCh7" gives row 7, and the box shows lines(7).description.
                    row = CInt(ctrl.Name.Substring(4))
                    tbx.Text = lines(row).description '' ersatzweise Alias-Name
                    tbx.ContextMenu = Nothing
                    tbx.ContextMenuStrip = Me.ContextMenuStrip1
                End If
            Next

        Catch ex As Exception
            MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(4)")
        End Try

        Try
            '' combobox: enthält alle Punkte: CH0..31, X0..3
            For Each ctrl In Me.TableLayoutPanel1.Controls
                If TypeOf ctrl Is ComboBox Then
                    cbo = CType(ctrl, ComboBox)
                    cbo.ContextMenu = Nothing
                    cbo.ContextMenuStrip = Me.ContextMenuStrip1
                    ' Every combo box in the panel is parsed without a prefix check. Each one must
                    ' therefore have a 5-character prefix followed by its number; otherwise CInt
                    ' throws and step (5) shows a message.
                    cboPos = CInt(cbo.Name.Substring(5))

                    If Not kleinerLogi Then
                        cbo.Items.Clear()
                        For Each nameBuffer In myChannelList
                            cbo.Items.Add(nameBuffer) ' CH0..31,X0..3
                        Next
                        ' The full list has 36 entries, so positions 0 to 31 select CH0 to CH31
                        ' and positions 32 to 35 select X0 to X3.
                        cbo.SelectedIndex = cboPos
                    Else
                        cbo.Items.Clear()
                        For Each nameBuffer In myChannelList18
                            cbo.Items.Add(nameBuffer) ' CH0..15,X0..1
                        Next
                        ' The small list has indices 0 to 17. Positions up to 16 are used
                        ' directly, and anything higher selects index 17. For example, position 16
                        ' shows "X0", and position 20 shows "X1".
                        If cboPos <= 16 Then
                            cbo.SelectedIndex = cboPos
                        Else
                            cbo.SelectedIndex = 17
                        End If

                    End If
                End If

            Next

        Catch ex As Exception
            MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(5)")
        End Try
        '' -------------------------------------------------------------------------------

        '' -------------------------------------------------------------------------------
        '' button array anzeigen:
        Try
            For Each ctrl In Me.TableLayoutPanel1.Controls
                If TypeOf ctrl Is Button Then
                    btn = CType(ctrl, Button)
                    If btn.Name.StartsWith("btnCh") Then
                        row = CInt(btn.Name.Substring(5))
                        ' A special row gets an enabled button labeled with the selected
                        ' interpreter name. Any other row gets a blank, disabled, light sky blue
                        ' button, the same state the reset button sets.
                        If lines(row).special Then
                            btn.Text = selInterpreter(row).selName
                            btn.BackColor = Color.AliceBlue

                            btn.Enabled = True
                        Else
                            btn.Text = ""
                            btn.BackColor = Color.LightSkyBlue
                            btn.Enabled = False
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(6)")
        End Try

        '' -------------------------------------------------------------------------------


    End Sub

    ''' <summary>
    ''' The channel lists are assigned before InitializeComponent, so they exist before the form can
    ''' load. The UI culture is changed first, so the resources that InitializeComponent loads
    ''' follow myLanguage.
    ''' </summary>
    Sub New()

        Const THISSUB As String = "frmAssignment2: New"

        Me.myChannelList = New String() {"CH0", _
           "CH1", _
           "CH2", _
           "CH3", _
           "CH4", _
           "CH5", _
           "CH6", _
           "CH7", _
           "CH8", _
           "CH9", _
           "CH10", _
           "CH11", _
           "CH12", _
           "CH13", _
           "CH14", _
           "CH15", _
           "CH16", _
           "CH17", _
           "CH18", _
           "CH19", _
           "CH20", _
           "CH21", _
           "CH22", _
           "CH23", _
           "CH24", _
           "CH25", _
           "CH26", _
           "CH27", _
           "CH28", _
           "CH29", _
           "CH30", _
           "CH31", _
           "X0", _
           "X1", _
           "X2", _
           "X3"}
        ' Reduced list with 18 entries: CH0 to CH15, then X0 and X1 at indices 16 and 17.
        Me.myChannelList18 = New String() {"CH0", _
           "CH1", _
           "CH2", _
           "CH3", _
           "CH4", _
           "CH5", _
           "CH6", _
           "CH7", _
           "CH8", _
           "CH9", _
           "CH10", _
           "CH11", _
           "CH12", _
           "CH13", _
           "CH14", _
           "CH15", _
           "X0", _
           "X1"}

        '' ------------------------------------------------------------------
        '' use current language:
        My.Application.ChangeUICulture(myLanguage)
        '' ------------------------------------------------------------------
        Try
            ' This call is required by the designer.
            InitializeComponent()
        Catch ex As Exception
            ' A failure while building the controls is only shown in a message box, and
            ' construction goes on.
            MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
        End Try
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#Region "GUI manipulate"

    ''' <summary>
    ''' One handler serves all text boxes from tbCh0 to tbCh35. On a right click it keeps the name
    ''' of the clicked box in strContext and opens ContextMenuStrip1 at the click point, relative to
    ''' that box.
    ''' </summary>
    Private Sub tbCh_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
      Handles tbCh35.MouseDown, tbCh33.MouseDown, tbCh32.MouseDown, tbCh31.MouseDown, tbCh30.MouseDown, tbCh29.MouseDown, tbCh28.MouseDown, tbCh27.MouseDown, tbCh26.MouseDown, tbCh25.MouseDown, tbCh24.MouseDown, tbCh23.MouseDown, tbCh22.MouseDown, tbCh21.MouseDown, tbCh20.MouseDown, tbCh19.MouseDown, tbCh18.MouseDown, tbCh17.MouseDown, tbCh16.MouseDown, tbCh15.MouseDown, tbCh14.MouseDown, tbCh13.MouseDown, tbCh12.MouseDown, tbCh11.MouseDown, tbCh10.MouseDown, tbCh9.MouseDown, tbCh8.MouseDown, tbCh6.MouseDown, tbCh5.MouseDown, tbCh4.MouseDown, tbCh3.MouseDown, tbCh2.MouseDown, tbCh1.MouseDown, tbCh0.MouseDown, tbCh7.MouseDown, tbCh34.MouseDown
        '' ----------------------------------------------------------------------------------
        '' use contextMenuStrip:
        If e.Button = MouseButtons.Right Then
            strContext = CType(sender, TextBox).Name
            Me.ContextMenuStrip1.Show(CType(sender, TextBox), e.Location)

        End If
    End Sub

#End Region

#Region "Button"

    ''' <summary>
    ''' Resets the assignment matrix, every line and every interpreter selection to their defaults.
    ''' It then updates the controls and writes the configuration with saveConfig.
    ''' </summary>
    Private Sub btnReset2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset2.Click

        Const THISSUB As String = "frmAssignment2: btnReset2_Click"
        Dim ctrl As Control, pos As Integer, row As Integer, col As Integer, ret As Integer
        Dim chbx As CheckBox
        Dim btn As Button
        Dim cbo As ComboBox

        For row = 0 To maxChannels
            For col = 0 To maxChannels
                assignment(row, col) = False
                ' Each cell is cleared and then the diagonal is set, giving one-to-one routing.
                ' For example, with maxChannels = 35, 36 of the 36 x 36 cells end up True.
                If row = col Then assignment(row, row) = True
            Next
        Next

        ' Each row's data is reset inside its own Try, so a failure on one row shows message (0)
        ' and the remaining rows are still reset.
        For row = 0 To maxChannels

            Try
                '' ' description:
                lines(row).signal = row
                ' Default description by language. For example, row 3 becomes "Kanal 3" when
                ' myLanguage is "de" and "Channel 3" otherwise.
                If myLanguage = "de" Then
                    lines(row).description = "Kanal " & row.ToString '                      ' specials-No ohne value
                Else
                    lines(row).description = "Channel " & row.ToString '                      ' specials-No ohne value
                End If
                lines(row).connected = True
                lines(row).multi = False
                lines(row).special = False '             ' specials-No ohne value
                lines(row).type = ""

                '' selected Punkt
                selInterpreter(row).selNo = 0
                selInterpreter(row).selName = ""
                ' selIndex -1 marks the row as having no interpreter selection. This is what keeps
                ' interprLoaded False on the next load.
                selInterpreter(row).selIndex = -1
                For col = 0 To 9
                    selInterpreter(row).selChannel(col) = ""
                    selInterpreter(row).selChannelNo(col) = 1
                    selInterpreter(row).selText(col) = ""
                    selInterpreter(row).selTextNo(col) = 1
                    selInterpreter(row).selFreitext(col) = ""
                Next

                '' ----------------------------------------------------------------------------
                '' global Visibility init:

                For Each ctrl In Me.TableLayoutPanel1.Controls
                    ' Every special box is cleared and every connection box is checked, matching
                    ' special = False and connected = True in lines.
                    If TypeOf ctrl Is CheckBox Then
                        chbx = CType(ctrl, CheckBox)
                        If chbx.Name.StartsWith("cbS") Then
                            '' 1. check

                            chbx.Checked = False '' Punkt ist special ? JA/NEIN
                        End If

                        If chbx.Name.StartsWith("cbConn") Then
                            '' 2. check

                            chbx.Checked = True '' Punkt ist verbunden ? JA/NEIN

                        End If
                    End If
                Next

                '' ---------------------------------------------------------------------------
                '' button array löschen
                For Each ctrl In Me.TableLayoutPanel1.Controls
                    If TypeOf ctrl Is Button Then
                        btn = CType(ctrl, Button)
                        ' Every channel button is blanked and disabled, since no row is special
                        ' after the reset.
                        If btn.Name.StartsWith("btnCh") Then
                            '' 3. check

                            btn.Text = ""
                            btn.BackColor = Color.LightSkyBlue
                            btn.Enabled = False

                        End If
                    End If
                Next

                For Each ctrl In Me.TableLayoutPanel1.Controls
                    If TypeOf ctrl Is ComboBox Then

                        '' 4. check
                        cbo = CType(ctrl, ComboBox)
                        If cbo.Name.StartsWith("cboCh") Then

                            pos = CInt(cbo.Name.Substring(5))
                            ' This is the same rule as the load handler. With the full list the
                            ' position is used directly; with the small list, positions above 16
                            ' select index 17.
                            If pos <= 16 OrElse Not kleinerLogi Then
                                cbo.SelectedIndex = pos
                            Else
                                cbo.SelectedIndex = 17
                            End If
                        End If

                    End If
                Next

                '' ---------------------------------------------------------------------------
            Catch ex As Exception
                MsgBox(THISSUB & ": " & ex.GetType.Name & " / " & ex.Message & "(0)")
            End Try
        Next
        '' ------------------------------------------------------------------

        '' ------------------------------------------------------------------
        '' Daten in config.xml oeffnen und schreiben, dabei ist config schon geoeffnet:
        ret = saveConfig()
        '' ------------------------------------------------------------------

        btnCancel.Enabled = False
        ' Cleared because every selIndex is now -1. The next load sets the flag again only if a
        ' selection is restored.
        interprLoaded = False

    End Sub


#End Region

  
End Class
