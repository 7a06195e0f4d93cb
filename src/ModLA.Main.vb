' Starts the application and sets up the state that the rest of the program shares. It first asks
' CheckInstance for another running process of the same executable, and only when there is none
' does it continue. It then reads optional language, colour-scheme and colour-table files from the
' startup folder, fills the module-wide defaults, pens and per-channel arrays, and adds empty
' table schemas to the shared dataset dsConfig. Finally it shows frmLA and runs the message loop.
' The order of these steps matters: pens are built from colours only after the colour file has
' been read, and the channel loops run only after maxChannels has been set.
Option Explicit On 

Imports System


Module ModLA

    Friend Const maxDev As Integer = 20
    ''' <summary>
    ''' Highest channel index, not a count. Main sets it to noOfChannels - 1 (35), and every
    ''' per-channel loop runs 0 To maxChannels.
    ''' </summary>
    Friend maxChannels As Integer
    ''' <summary>
    ''' Number of channels per page (36 after Main). This is one more than maxChannels.
    ''' </summary>
    Friend noOfChannels As Integer
    Friend myLanguage As String
    Friend myColour As String
    Friend myZoom As Single
    Friend anzInterpreter As Integer
    ''' <summary>
    ''' Starting value for the scroll bar, set to 100 in Main. The inline comment there describes it
    ''' as the pixel distance change of the scroll bar.
    ''' </summary>
    Friend oldScrollValue As Long
    Friend maxDatLen As Long
    Friend myDatLen As Long
    Friend myFileName As String
    Friend myConfFileName As String
    Friend myTime As Integer
    Friend myConfTime As Integer
    Friend myTriggerIgnore As Boolean
    ''' <summary>
    ''' These tables are created and named by Main inside dsConfig, which owns them. The fields only
    ''' keep references so that Main can build their columns.
    ''' </summary>
    Private dtConfig As System.Data.DataTable
    Private dtTriggArr As System.Data.DataTable
    Private dtLines As System.Data.DataTable
    Private dtCVal1 As System.Data.DataTable
    Private dtCVal2 As System.Data.DataTable
    Private dtAssignment As System.Data.DataTable
    Private dtInterprArr As System.Data.DataTable
    Private dtselInterpreter As System.Data.DataTable

    ' Main Entrypoint
    <STAThread()> Public Sub Main()
        ' Receives the other running instance, if CheckInstance finds one. Main uses it only to
        ' choose between starting up and reporting error 163.
        Dim myProc As System.Diagnostics.Process 'Hauptprozess
        ' Prefix for every error message box in Main, so the user can see which routine raised it.
        Dim myProcStr As String ="modLA:Main "


        ' CheckInstance returns a different process that has the same process name and whose main
        ' module path equals this assembly's location. A copy of the executable started from
        ' another folder therefore does not count as a second instance.
        myProc = CheckInstance()

        ' Beim Programmstart ueberpruefen ob, eine instanz des Programms laeuft
        If myProc Is Nothing Then
            ' Applikation ist noch nicht gestartet
            ' Initialisierungen durchführen

            Dim mylayout As String=""
            Dim myDevice As Integer
            Dim sFile As String
            Dim sConf As String

            ' The language defaults from the default input layout name, compared exactly.
            ' "Deutsch" gives German; any other name, including a longer German layout name such
            ' as "Deutsch (Schweiz)", gives English.
            mylayout = InputLanguage.DefaultInputLanguage.LayoutName
            If mylayout = "Deutsch" Then
                myLanguage = "de"
            Else
                myLanguage = "en"
            End If

            ' An optional LANG.txt next to the executable overrides the layout-based choice.
            sFile = Application.StartupPath & "\LANG.txt"
            If My.Computer.FileSystem.FileExists(sFile) Then
                Try
                    sConf = My.Computer.FileSystem.ReadAllText(sFile)
                    ' The whole file content must equal "en" or "de" exactly. Any other content,
                    ' including one of these followed by a line break, leaves the earlier choice
                    ' in place.
                    If (sConf = "en") Or (sConf = "de") Then
                        myLanguage = sConf
                    End If
                Catch ex As Exception
                    ' A read failure is shown and logged, but start-up continues with the language
                    ' chosen from the keyboard layout.
                    MsgBox("Fehler: " & myProcStr & ex.GetType().Name & " / " & ex.Message)
                    ErrHandler(160, "modLA:Main", False, "")
                End Try
            End If

            ' The scheme "bl" is the default whenever COL.txt is absent, unreadable or holds
            ' anything other than exactly "bl" or "wh".
            myColour = "bl"
            sFile = Application.StartupPath & "\COL.txt"
            If My.Computer.FileSystem.FileExists(sFile) Then
                Try
                    sConf = My.Computer.FileSystem.ReadAllText(sFile)
                    If (sConf = "bl") Or (sConf="wh") Then
                        myColour = sConf
                    Else
                        myColour = "bl"
                    End If
                Catch ex As Exception
                    MsgBox("Fehler: " & myProcStr & ex.GetType().Name & " / " & ex.Message)
                    ErrHandler(164, "modLA:Main", False, "")
                    myColour = "bl"
                End Try
            Else
                myColour = "bl"
            End If

            ' Anzahl der Kanaele pro Seite
            noOfChannelsDefault = 36
            ' This is the highest channel index: with 36 channels the indices run 0 to 35.
            maxChannelsDefault = noOfChannelsDefault - 1

            ' Farben einlesen
            sFile = Application.StartupPath & "\COLORS.txt"
            ' All 256 colour slots start as Cyan, so any index that COLORS.txt does not name keeps
            ' Cyan.
            For myDevice = 0 To 255 Step 1
                myColors(myDevice) = Drawing.Color.Cyan
            Next
            ' lesen aus Konfigurationsdatei
            If My.Computer.FileSystem.FileExists(sFile) Then
                Dim strRead As System.IO.StreamReader = Nothing
                Try
                    Dim strLine As String
                    ' The file is read with the system default encoding, not UTF-8.
                    strRead = New System.IO.StreamReader(sFile, System.Text.Encoding.Default)

                    ' read a line until the end
                    Do Until strRead.EndOfStream
                        ' read a line from the file
                        strLine = strRead.ReadLine
                        ' Each line needs a three-character index, one separator character, then a
                        ' colour name. For example, "012 Red" gives index 12 and "Red". A line
                        ' shorter than four characters, or one with a non-numeric prefix, throws;
                        ' reading then stops, but the lines already applied are kept.
                        myDevice = Integer.Parse(strLine.Substring(0, 3))
                        strLine = strLine.Substring(4)
                        ' Color.FromName accepts known colour names such as "Red" or "DarkBlue".
                        myColors(myDevice) = Drawing.Color.FromName(strLine)
                    Loop

                    ' close the reader
                    strRead.Close()
                Catch ex As Exception
                    MsgBox("Fehler: " & myProcStr & ex.GetType().Name & " / " & ex.Message)
                    ErrHandler(165, "modLA:Main", False, "")
                    ' Close inside the Try runs only on success, so the reader is closed here when
                    ' a line fails part-way through the file.
                    If strRead IsNot Nothing Then strRead.Close()
                End Try
            End If

            ' Pens are created only after the colour table is final, so each pen uses the colour
            ' from COLORS.txt or Cyan.
            For myDevice = 0 To 255
                mySpecialPen(myDevice) = New Pen(myColors(myDevice))
            Next

            For myDevice = 0 To 255
                myAttribs(myDevice) = 0
            Next


            ' Initialisierungen
            ' Kanalanzahl initialisieren
            maxChannels = maxChannelsDefault
            noOfChannels = noOfChannelsDefault

            ' Pixelabstand Veraenderung Bildlaufleiste
            oldScrollValue = 100

            ' Default limit for the data length, with the current length starting at zero until
            ' data is loaded.
            maxDatLen = 250000
            myDatLen = 0
            ' The time setting and its configuration copy both start at the same default of 7.
            myTime = 7
            myConfTime = 7
            myZoom = 1
            ' Empty file names mean no data or configuration file is open yet.
            myFileName = ""
            myConfFileName = ""

            ' Pens initialisieren, Gui created
            If noOfChannelsDefault >= 0 Then
                ' Each guard is true for noOfChannelsDefault = 36, so all indices 0 to 35 receive
                ' a pen. The colours repeat a pattern: indices 0-7 and 8-15 share eight colours,
                ' 16 and 17 are red, 18-25 and 26-33 repeat the eight colours, and 34 and 35 are
                ' red. The shared system Pens objects are assigned directly, not new pens.
                myPen(0) = System.Drawing.Pens.Yellow
                myLightPen(0) = System.Drawing.Pens.LightYellow
            End If
            If noOfChannelsDefault >= 1 Then
                myPen(1) = System.Drawing.Pens.Brown
                myLightPen(1) = System.Drawing.Pens.IndianRed
            End If
            If noOfChannelsDefault >= 2 Then
                myPen(2) = System.Drawing.Pens.OrangeRed
                myLightPen(2) = System.Drawing.Pens.Coral
            End If
            If noOfChannelsDefault >= 3 Then
                myPen(3) = System.Drawing.Pens.NavajoWhite
                myLightPen(3) = System.Drawing.Pens.SeaShell
            End If
            If noOfChannelsDefault >= 4 Then
                myPen(4) = System.Drawing.Pens.Green
                myLightPen(4) = System.Drawing.Pens.LightGreen
            End If
            If noOfChannelsDefault >= 5 Then
                myPen(5) = System.Drawing.Pens.Gray
                myLightPen(5) = System.Drawing.Pens.LightGray
            End If
            If noOfChannelsDefault >= 6 Then
                myPen(6) = System.Drawing.Pens.MediumOrchid
                myLightPen(6) = System.Drawing.Pens.Plum
            End If
            If noOfChannelsDefault >= 7 Then
                myPen(7) = System.Drawing.Pens.Blue
                myLightPen(7) = System.Drawing.Pens.LightSkyBlue
            End If
            If noOfChannelsDefault >= 8 Then
                myPen(8) = System.Drawing.Pens.Yellow
                myLightPen(8) = System.Drawing.Pens.LightYellow
            End If
            If noOfChannelsDefault >= 9 Then
                myPen(9) = System.Drawing.Pens.Brown
                myLightPen(9) = System.Drawing.Pens.IndianRed
            End If
            If noOfChannelsDefault >= 10 Then
                myPen(10) = System.Drawing.Pens.OrangeRed
                myLightPen(10) = System.Drawing.Pens.Coral
            End If
            If noOfChannelsDefault >= 11 Then
                myPen(11) = System.Drawing.Pens.NavajoWhite
                myLightPen(11) = System.Drawing.Pens.SeaShell
            End If
            If noOfChannelsDefault >= 12 Then
                myPen(12) = System.Drawing.Pens.Green
                myLightPen(12) = System.Drawing.Pens.LightGreen
            End If
            If noOfChannelsDefault >= 13 Then
                myPen(13) = System.Drawing.Pens.Gray
                myLightPen(13) = System.Drawing.Pens.LightGray
            End If
            If noOfChannelsDefault >= 14 Then
                myPen(14) = System.Drawing.Pens.MediumOrchid
                myLightPen(14) = System.Drawing.Pens.Plum
            End If
            If noOfChannelsDefault >= 15 Then
                myPen(15) = System.Drawing.Pens.Blue
                myLightPen(15) = System.Drawing.Pens.LightSkyBlue
            End If
            If noOfChannelsDefault >= 16 Then
                myPen(16) = System.Drawing.Pens.Red
                myLightPen(16) = System.Drawing.Pens.Tomato
            End If
            If noOfChannelsDefault >= 17 Then
                myPen(17) = System.Drawing.Pens.Red
                myLightPen(17) = System.Drawing.Pens.Tomato
            End If
            If noOfChannelsDefault >= 18 Then
                myPen(18) = System.Drawing.Pens.Yellow
                myLightPen(18) = System.Drawing.Pens.LightYellow
            End If
            If noOfChannelsDefault >= 19 Then
                myPen(19) = System.Drawing.Pens.Brown
                myLightPen(19) = System.Drawing.Pens.IndianRed
            End If
            If noOfChannelsDefault >= 20 Then
                myPen(20) = System.Drawing.Pens.OrangeRed
                myLightPen(20) = System.Drawing.Pens.Coral
            End If
            If noOfChannelsDefault >= 21 Then
                myPen(21) = System.Drawing.Pens.NavajoWhite
                myLightPen(21) = System.Drawing.Pens.SeaShell
            End If
            If noOfChannelsDefault >= 22 Then
                myPen(22) = System.Drawing.Pens.Green
                myLightPen(22) = System.Drawing.Pens.LightGreen
            End If
            If noOfChannelsDefault >= 23 Then
                myPen(23) = System.Drawing.Pens.Gray
                myLightPen(23) = System.Drawing.Pens.LightGray
            End If
            If noOfChannelsDefault >= 24 Then
                myPen(24) = System.Drawing.Pens.MediumOrchid
                myLightPen(24) = System.Drawing.Pens.Plum
            End If
            If noOfChannelsDefault >= 25 Then
                myPen(25) = System.Drawing.Pens.Blue
                myLightPen(25) = System.Drawing.Pens.LightSkyBlue
            End If
            If noOfChannelsDefault >= 26 Then
                myPen(26) = System.Drawing.Pens.Yellow
                myLightPen(26) = System.Drawing.Pens.LightYellow
            End If
            If noOfChannelsDefault >= 27 Then
                myPen(27) = System.Drawing.Pens.Brown
                myLightPen(27) = System.Drawing.Pens.IndianRed
            End If
            If noOfChannelsDefault >= 28 Then
                myPen(28) = System.Drawing.Pens.OrangeRed
                myLightPen(28) = System.Drawing.Pens.Coral
            End If
            If noOfChannelsDefault >= 29 Then
                myPen(29) = System.Drawing.Pens.NavajoWhite
                myLightPen(29) = System.Drawing.Pens.SeaShell
            End If
            If noOfChannelsDefault >= 30 Then
                myPen(30) = System.Drawing.Pens.Green
                myLightPen(30) = System.Drawing.Pens.LightGreen
            End If
            If noOfChannelsDefault >= 31 Then
                myPen(31) = System.Drawing.Pens.Gray
                myLightPen(31) = System.Drawing.Pens.LightGray
            End If
            If noOfChannelsDefault >= 32 Then
                myPen(32) = System.Drawing.Pens.MediumOrchid
                myLightPen(32) = System.Drawing.Pens.Plum
            End If
            If noOfChannelsDefault >= 33 Then
                myPen(33) = System.Drawing.Pens.Blue
                myLightPen(33) = System.Drawing.Pens.LightSkyBlue
            End If
            If noOfChannelsDefault >= 34 Then
                myPen(34) = System.Drawing.Pens.Red
                myLightPen(34) = System.Drawing.Pens.Tomato
            End If
            If noOfChannelsDefault >= 35 Then
                myPen(35) = System.Drawing.Pens.Red
                myLightPen(35) = System.Drawing.Pens.Tomato
            End If


            ' initialisierungen DataSets
            dtConfig = dsConfig.Tables.Add("dtConfig")
            dtTriggArr = dsConfig.Tables.Add("dtTriggArr")
            dtLines = dsConfig.Tables.Add("dtLines")
            dtAssignment = dsConfig.Tables.Add("dtAssignment")
            dtInterprArr = dsConfig.Tables.Add("dtInterprArr")
            dtselInterpreter = dsConfig.Tables.Add("dtselInterpreter")
            dtCVal1 = dsConfig.Tables.Add("dtCVal1")
            dtCVal2 = dsConfig.Tables.Add("dtCVal2")

            With dtConfig
                .Columns.Add("version", GetType(System.String))      ' Version des Programms beim Speichern der Config Daten
                .Columns.Add("confVersion", GetType(System.String))      ' Conf Version
                ' dtConfig holds the scalar settings of a configuration, presumably one row per
                ' saved state. Its columns mirror values such as zoom, trigger positions,
                ' selection bounds and hardware limits.
                .Columns.Add("deviceId", GetType(System.Int32))
                .Columns.Add("zoomState", GetType(System.Single))
                .Columns.Add("scalX", GetType(System.Double))
                .Columns.Add("screenLen", GetType(System.Int32))
                .Columns.Add("scrollbarValue", GetType(System.Int64))
                .Columns.Add("pretrigger", GetType(System.Int32))
                .Columns.Add("clockType", GetType(System.Int32))
                .Columns.Add("sampleClock", GetType(System.Int32))
                .Columns.Add("triggPos", GetType(System.Int64))
                .Columns.Add("trigg1Pos", GetType(System.Int64))
                .Columns.Add("trigg2Pos", GetType(System.Int64))
                .Columns.Add("trigg1active", GetType(System.Boolean))
                .Columns.Add("trigg2active", GetType(System.Boolean))
                .Columns.Add("ignoreTrigger", GetType(System.Boolean))
                .Columns.Add("helper1", GetType(System.Int64))
                .Columns.Add("helper2", GetType(System.Int64))
                .Columns.Add("selection1", GetType(System.Int64))
                .Columns.Add("selection2", GetType(System.Int64))
                .Columns.Add("counter", GetType(System.Int64))
                .Columns.Add("bytesPerSample", GetType(System.Int64))
                .Columns.Add("samplesMax", GetType(System.Int64))
                .Columns.Add("channelMax", GetType(System.Int64))
                .Columns.Add("hwVersion", GetType(System.String))      ' Hardwareversion des Loaders
                .Columns.Add("addressMask", GetType(System.Int64))
                .Columns.Add("anzInterpreter", GetType(System.Int32))
                .Columns.Add("largeChange", GetType(System.Int64))


                ' weitere Felder
                .Columns.Add("ires1", GetType(System.Int32))
                .Columns.Add("ires2", GetType(System.Int32))
                .Columns.Add("ires3", GetType(System.Int32))
                .Columns.Add("ires4", GetType(System.Int32))
                .Columns.Add("ires5", GetType(System.Int32))

                ' weitere Felder
                .Columns.Add("lres1", GetType(System.Int64))
                .Columns.Add("lres2", GetType(System.Int64))
                .Columns.Add("lres3", GetType(System.Int64))
                .Columns.Add("lres4", GetType(System.Int64))
                .Columns.Add("lres5", GetType(System.Int64))

                ' weitere Felder
                .Columns.Add("sres1", GetType(System.String))
                .Columns.Add("sres2", GetType(System.String))
                .Columns.Add("sres3", GetType(System.String))
                .Columns.Add("sres4", GetType(System.String))
                .Columns.Add("sres5", GetType(System.String))

                ' weitere Felder
                .Columns.Add("dres1", GetType(System.Double))
                .Columns.Add("dres2", GetType(System.Double))
                .Columns.Add("dres3", GetType(System.Double))
                .Columns.Add("dres4", GetType(System.Double))
                .Columns.Add("dres5", GetType(System.Double))
            End With

            ' neue Tabelle für Triggerarray
            With dtTriggArr
                ' dtTriggArr stores one Int64 value per id.
                .Columns.Add("id", GetType(System.Int32)) ' Primary Key
                .Columns.Add("value", GetType(System.Int64))
                ' weitere Felder
                .Columns.Add("ires1", GetType(System.Int32))
                .Columns.Add("ires2", GetType(System.Int32))
                .Columns.Add("ires3", GetType(System.Int32))
                .Columns.Add("ires4", GetType(System.Int32))
                .Columns.Add("ires5", GetType(System.Int32))

                ' weitere Felder
                .Columns.Add("lres1", GetType(System.Int64))
                .Columns.Add("lres2", GetType(System.Int64))
                .Columns.Add("lres3", GetType(System.Int64))
                .Columns.Add("lres4", GetType(System.Int64))
                .Columns.Add("lres5", GetType(System.Int64))

                ' weitere Felder
                .Columns.Add("sres1", GetType(System.String))
                .Columns.Add("sres2", GetType(System.String))
                .Columns.Add("sres3", GetType(System.String))
                .Columns.Add("sres4", GetType(System.String))
                .Columns.Add("sres5", GetType(System.String))

                ' weitere Felder
                .Columns.Add("dres1", GetType(System.Double))
                .Columns.Add("dres2", GetType(System.Double))
                .Columns.Add("dres3", GetType(System.Double))
                .Columns.Add("dres4", GetType(System.Double))
                .Columns.Add("dres5", GetType(System.Double))
            End With

            With dtLines
                ' neue Tabelle für Lines
                .Columns.Add("id", GetType(System.Int32)) ' Primary Key
                ' dtLines mirrors the fields of lineDescription, one row per channel id.
                .Columns.Add("description", GetType(System.String)) ' Device description
                .Columns.Add("signal", GetType(System.Int32)) ' Position des Signals im source datenarray
                .Columns.Add("connected", GetType(System.Boolean))
                .Columns.Add("trigger1", GetType(System.String))
                .Columns.Add("trigger2", GetType(System.String))
                .Columns.Add("multi", GetType(System.Boolean))
                .Columns.Add("special", GetType(System.Boolean))
                .Columns.Add("type", GetType(System.String))

                ' weitere Felder
                .Columns.Add("ires1", GetType(System.Int32))
                .Columns.Add("ires2", GetType(System.Int32))
                .Columns.Add("ires3", GetType(System.Int32))
                .Columns.Add("ires4", GetType(System.Int32))
                .Columns.Add("ires5", GetType(System.Int32))

                ' weitere Felder
                .Columns.Add("lres1", GetType(System.Int64))
                .Columns.Add("lres2", GetType(System.Int64))
                .Columns.Add("lres3", GetType(System.Int64))
                .Columns.Add("lres4", GetType(System.Int64))
                .Columns.Add("lres5", GetType(System.Int64))

                ' weitere Felder
                .Columns.Add("sres1", GetType(System.String))
                .Columns.Add("sres2", GetType(System.String))
                .Columns.Add("sres3", GetType(System.String))
                .Columns.Add("sres4", GetType(System.String))
                .Columns.Add("sres5", GetType(System.String))

                ' weitere Felder
                .Columns.Add("dres1", GetType(System.Double))
                .Columns.Add("dres2", GetType(System.Double))
                .Columns.Add("dres3", GetType(System.Double))
                .Columns.Add("dres4", GetType(System.Double))
                .Columns.Add("dres5", GetType(System.Double))
            End With

            With dtAssignment
                ' neue Tabelle für Assignment
                .Columns.Add("id", GetType(System.Int32)) ' Primary Key
                ' The loop runs 0 To noOfChannelsDefault, which gives Boolean columns S0 through
                ' S36 beside id. These are the column form of the assignment matrix.
                For myDevice = 0 To noOfChannelsDefault
                    .Columns.Add("S" + myDevice.ToString(), GetType(System.Boolean))
                Next
            End With

            With dtInterprArr
                ' neue Tabelle für Interpreterdefinitionen im Dictionary
                .Columns.Add("id", GetType(System.Int32)) ' Primary Key, Index in Array
                .Columns.Add("name", GetType(System.String))
                .Columns.Add("no", GetType(System.Int32)) ' Integer, Type of teh Interpreer BusCl, BusSpi etc
                .Columns.Add("cntPar", GetType(System.Int32)) ' Anzahl der in der Dictionary verwendeten parameter
                ' fixe Anzahl 10 Parameter
                For myDevice = 0 To 9
                    .Columns.Add("parType" + myDevice.ToString(), GetType(System.Int32)) ' 0 undefined, 1 = String, 2 = Number, 3 = Channels, 4 = DropDown
                    .Columns.Add("parName" + myDevice.ToString(), GetType(System.String))
                    ' Options: max 10 Auswahlwerte, int = no, string = value
                    For selCnt As Integer = 0 To 9
                        ' Column names combine the parameter and option index. For example,
                        ' parameter 3, option 7 becomes "parSelection3_7".
                        .Columns.Add("parSelection" + myDevice.ToString() + "_" + selCnt.ToString(), GetType(System.String))
                    Next
                Next
            End With

            With dtselInterpreter
                ' neue Tabelle selInterpreter
                .Columns.Add("id", GetType(System.Int32)) ' Laufnummer
                .Columns.Add("selName", GetType(System.String)) ' Name des Interpreters
                .Columns.Add("selNo", GetType(System.Int32)) ' Kennzahl des Interpreters
                .Columns.Add("selIndex", GetType(System.Int32)) ' Index im Interpreterarray der Sourceseite
                ' fixe Anzahl 10 Parameter
                For myDevice = 0 To 9
                    .Columns.Add("selChannel" + myDevice.ToString, GetType(System.String)) ' Kanal Name, with index 0 undefined
                    .Columns.Add("selChannelNo" + myDevice.ToString, GetType(System.Int32)) ' Kanal Nummer, undefined kann so nicht ausgewaehlt werden, da index beginnend ab 1
                    .Columns.Add("selText" + myDevice.ToString, GetType(System.String)) ' Parametername, with index 0 undefined
                    .Columns.Add("selTextNo" + myDevice.ToString, GetType(System.Int32)) ' Parameternummer, undefined kann so nicht ausgewaehlt werden, da index beginnend ab 1
                    .Columns.Add("selFreitext" + myDevice.ToString, GetType(System.Int32))
                Next
            End With

            ' Table for temporary storage
            With dtCVal1
                ' dtCVal1 and dtCVal2 have the same layout: an id, a String value and the spare
                ' columns. They correspond to the cval1 and cval2 arrays initialised below.
                .Columns.Add("id", GetType(System.Int32)) ' Primary Key
                .Columns.Add("value", GetType(System.String))
                ' weitere Felder
                .Columns.Add("ires1", GetType(System.Int32))
                .Columns.Add("ires2", GetType(System.Int32))
                .Columns.Add("ires3", GetType(System.Int32))
                .Columns.Add("ires4", GetType(System.Int32))
                .Columns.Add("ires5", GetType(System.Int32))

                ' weitere Felder
                .Columns.Add("lres1", GetType(System.Int64))
                .Columns.Add("lres2", GetType(System.Int64))
                .Columns.Add("lres3", GetType(System.Int64))
                .Columns.Add("lres4", GetType(System.Int64))
                .Columns.Add("lres5", GetType(System.Int64))

                ' weitere Felder
                .Columns.Add("sres1", GetType(System.String))
                .Columns.Add("sres2", GetType(System.String))
                .Columns.Add("sres3", GetType(System.String))
                .Columns.Add("sres4", GetType(System.String))
                .Columns.Add("sres5", GetType(System.String))

                ' weitere Felder
                .Columns.Add("dres1", GetType(System.Double))
                .Columns.Add("dres2", GetType(System.Double))
                .Columns.Add("dres3", GetType(System.Double))
                .Columns.Add("dres4", GetType(System.Double))
                .Columns.Add("dres5", GetType(System.Double))
            End With

            ' Table for temporary storage
            With dtCVal2
                .Columns.Add("id", GetType(System.Int32)) ' Primary Key
                .Columns.Add("value", GetType(System.String))
                ' weitere Felder
                .Columns.Add("ires1", GetType(System.Int32))
                .Columns.Add("ires2", GetType(System.Int32))
                .Columns.Add("ires3", GetType(System.Int32))
                .Columns.Add("ires4", GetType(System.Int32))
                .Columns.Add("ires5", GetType(System.Int32))

                ' weitere Felder
                .Columns.Add("lres1", GetType(System.Int64))
                .Columns.Add("lres2", GetType(System.Int64))
                .Columns.Add("lres3", GetType(System.Int64))
                .Columns.Add("lres4", GetType(System.Int64))
                .Columns.Add("lres5", GetType(System.Int64))

                ' weitere Felder
                .Columns.Add("sres1", GetType(System.String))
                .Columns.Add("sres2", GetType(System.String))
                .Columns.Add("sres3", GetType(System.String))
                .Columns.Add("sres4", GetType(System.String))
                .Columns.Add("sres5", GetType(System.String))

                ' weitere Felder
                .Columns.Add("dres1", GetType(System.Double))
                .Columns.Add("dres2", GetType(System.Double))
                .Columns.Add("dres3", GetType(System.Double))
                .Columns.Add("dres4", GetType(System.Double))
                .Columns.Add("dres5", GetType(System.Double))
            End With


            ' Initialisierung Array lines
            For myDevice = 0 To maxChannels
                trigger1(myDevice) = "B"c
                trigger2(myDevice) = "B"c
                cval1(myDevice) = ""
                cval2(myDevice) = ""
                lines(myDevice).signal = myDevice
                If myLanguage = "de" Then
                    ' The default name follows the chosen language. Channel 5 becomes "Kanal 5" in
                    ' German or "Channel 5" otherwise.
                    lines(myDevice).description = "Kanal " & myDevice.ToString
                Else
                    lines(myDevice).description = "Channel " & myDevice.ToString
                End If
                ' Every line starts out connected, with multi and special cleared and no type.
                lines(myDevice).connected = True ' Initialisierung = connected
                lines(myDevice).multi = False
                lines(myDevice).special = False
                lines(myDevice).type = ""
            Next

            ' Initialisierung Assignment array
            For myDevice = 0 To maxChannels
                For myDevice2 As Integer = 0 To maxChannels
                    assignment(myDevice, myDevice2) = False
                    If myDevice = myDevice2 Then
                        ' The cell is first cleared and then set again on the diagonal. Each cell
                        ' is therefore written explicitly, whatever it held before.
                        assignment(myDevice, myDevice) = True
                    End If
                Next
            Next

            ' initialisieren Arraystruktur fuer die Parameterinterpreter 
            For myDevice = 0 To maxChannels
                selInterpreter(myDevice).selName = ""
                selInterpreter(myDevice).selNo = 0
                ' A selIndex of -1 means no interpreter from the interpreter array is selected for
                ' this channel.
                selInterpreter(myDevice).selIndex = -1
                ' ReDim with upper bound 10 gives 11 elements, indices 0 to 10. The loop below
                ' fills only indices 0 to 9, matching the 10 parameter columns of the tables.
                ReDim interprArr(myDevice).par(10)
                ReDim selInterpreter(myDevice).selChannel(10)
                ReDim selInterpreter(myDevice).selChannelNo(10)
                ReDim selInterpreter(myDevice).selText(10)
                ReDim selInterpreter(myDevice).selTextNo(10)
                ReDim selInterpreter(myDevice).selFreitext(10)
                For selCnt As Integer = 0 To 9
                    ' Each parameter's selection list also gets 11 slots, the same size as the 10
                    ' parSelection columns plus index 10.
                    ReDim interprArr(myDevice).par(selCnt).selection(10)
                    ' Slot 0 of channelList is the entry that the structure comments call
                    ' "undefined". Pairing it with selChannelNo 0 marks the parameter as not yet
                    ' bound to a channel.
                    selInterpreter(myDevice).selChannel(selCnt) = channelList(0)
                    selInterpreter(myDevice).selChannelNo(selCnt) = 0
                    selInterpreter(myDevice).selText(selCnt) = ""
                    selInterpreter(myDevice).selTextNo(selCnt) = 0
                    selInterpreter(myDevice).selFreitext(selCnt) = ""
                Next
            Next

            ' Trigger handling starts enabled.
            myTriggerIgnore = False

            ' Create GUI
            Try
                ' If Show throws, the error is reported and the program ends without a message loop.
                frmLA.Show()
            Catch ex As Exception
                MsgBox("Fehler: " & myProcStr & ex.GetType().Name & " / " & ex.Message)
                ErrHandler(161, "modLA:Main", False, "")
                Exit Sub
            End Try

            ' Run the message loop, now!
            ' Application is ready for doing the work
            Try
                ' Application.Run without a form argument is not ended by closing frmLA. The loop
                ' keeps running until Application.Exit or ExitThread is called.
                Application.Run()
            Catch ex As Exception
                MsgBox("Fehler: " & myProcStr & ex.GetType().Name & " / " & ex.Message)
                ErrHandler(162, "modLA:Main", False, "")
            End Try
            ' The program ends here, we are quitting
        Else
            ' When another instance is running, only error 163 is reported. No initialisation
            ' runs, no GUI is created, and Main returns.
            ErrHandler(163, "modLA:Main", False, "")
        End If
    End Sub

    ' structure describing the device line descriptions
    Structure lineDescription
        ''' <summary>
        ''' Initialised in Main to the channel's own index.
        ''' </summary>
        Dim signal As Integer ' original signal position of the line
        Dim description As String ' description of the line
        ''' <summary>
        ''' Main still sets this to True for every line, and dtLines keeps a column for it.
        ''' </summary>
        Dim connected As Boolean ' signal is visible or invisible, not used any more
        ' possible one signal for several channels
        Dim multi As Boolean ' selected for multiassignment (GUI Element)
        Dim special As Boolean ' assigned for multiassignemt (GUI Element)
        Dim type As String ' line type like CAN
        ''' <summary>
        ''' Main's line initialisation does not set this field, so it keeps the default of 0.
        ''' </summary>
        Dim interpreterNo As Integer ' Typ des Interpreters, null = kein Interpreter beiin Laden

    End Structure
    Structure selParameter
        Dim selName As String ' Name des Interpreters
        Dim selNo As Integer ' Kennzahl des Interpreters
        ''' <summary>
        ''' A value of -1 means no interpreter is selected, which is how Main initialises it.
        ''' </summary>
        Dim selIndex As Integer ' index im Interpreterarray der Sourceseite
        ''' <summary>
        ''' These arrays are Nothing until Main ReDims each of them to 11 elements.
        ''' </summary>
        Dim selChannel() As String        ' Kanal Name, with index 0 undefined
        Dim selChannelNo() As Integer ' Kanal Nummer, undefined kann so nicht ausgewaehlt werden, da index beginnend ab 1
        Dim selText() As String ' Parametername, with index 0 undefined
        Dim selTextNo() As Integer ' Parameternummer, undefined kann so nicht ausgewaehlt werden, da index beginnend ab 1
        Dim selFreitext() As String ' Verwendung von Freitext
    End Structure


    ' structure for dictionary entries concerning device specific implementations
    Structure interprDescription
        Dim no As Integer ' no of this entry of the dictionary
        Dim name As String ' unique name of the interpreter
        Dim cntPar As Integer ' no of parameters 
        ''' <summary>
        ''' Main ReDims this array to 11 entries for each channel index 0 to 35.
        ''' </summary>
        Dim par() As parameter ' array of pa aameters
    End Structure

    ' parameter of the dictionary entries concerning device specific implementations
    Structure parameter
        ' Parametername max 13 Zeichen
        Dim type As Integer ' type to define visualisation and behaviour via GUI, 1 = Name, group itwith my current one
        Dim name As String ' unique name of the parameter for the current interpreter
        ''' <summary>
        ''' Main sizes this array to 11 elements. The inline comment limits it to 10 default
        ''' selections, matching the 10 parSelection columns per parameter.
        ''' </summary>
        Dim selection() As String ' integer max 10 - default selection
    End Structure

    ' structure to describe devices
    Structure devices
        Dim value As Integer
        Dim name As String
    End Structure

    ' structure to define the zoom steps on the sourge screen
    Structure zooms
        Dim value As Integer
        Dim prc As Integer
    End Structure

    ' structure to define the context help
    Structure Spezialtexte
        Dim tDe As String
        Dim tEn As String
    End Structure

    ' structure to define time steps on the target screen
    Structure times
        Dim str As String
        Dim freq As Double
        Dim sc As Long
    End Structure

End Module
