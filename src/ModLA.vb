Partial Module ModLA
    ''' <summary>
    ''' This is a VB upper bound, so timArr has 51 entries (0..50). myConfTime must stay in that
    ''' range, because computeTime and computeFreq index timArr with it when myConfSC is 0.
    ''' </summary>
    Friend Const maxTimes As Integer = 50
    ''' <summary>
    ''' This is an upper bound, so interprArr holds 52 entries (0..51).
    ''' </summary>
    Friend Const maxInterpreters As Integer = 51
    Friend Const maxParamsDefault As Integer = 10
    Friend Const maxTexts As Integer = 10
    Friend Const maxZoomState As Integer = 128
    Friend Const maxScreenLen As Integer = 1600
    ''' <summary>
    ''' ErrHandler matches this value with Case Is = _INVALID and shows strErr900, so changing it
    ''' changes which error number gets that message.
    ''' </summary>
    Friend Const _INVALID As Integer = 900

    Friend myVersion As String = "2.02.04"             '20180409
    Friend myHWVersion As String = ""                 'LA-Hardware Versionsnummer
    Friend myHelpFile_de As String = "/manual_d_usb-logi.chm"
    Friend myHelpFile As String = "/manual_e_usb-logi.chm"
    ''' <summary>
    ''' Matches the 36 names in channelList (indices 0..35).
    ''' </summary>
    Friend maximumNumberOfChannels As Integer = 36    'max. Anzahl von Kanälen inkl. X0.. definiert im Treiber
    Friend maxChannelsDefault As Integer = 35         'max. Anzahl von Kanälen im Programm defaultmaessig - ohne X0 - 127+1
    ''' <summary>
    ''' The arrays sized with this value below are sized once, when the module is initialised, using
    ''' 36. Assigning a new value later does not resize them.
    ''' </summary>
    Friend noOfChannelsDefault As Integer = 36        'aktuelle Anzahl von Kanälen im Programm defaultmaessig -128+1
    Friend dllVersion As String = ""
    Friend InterpreterVersion As String = "1.0.0"
    'namen der Kanäle selbst: Klassenmodul, constructor
    'neue Verwaltung ab 02.02.02 (vorher in Steuerung)
    Friend channelList() As String = {"CH0", "CH1", "CH2", "CH3", "CH4", "CH5", "CH6", "CH7", "CH8", "CH9",
                                      "CH10", "CH11", "CH12", "CH13", "CH14", "CH15",
                                      "CH16", "CH17", "CH18", "CH19", "CH20", "CH21",
                                      "CH22", "CH23", "CH24", "CH25", "CH26", "CH27",
                                     "CH28", "CH29", "CH30", "CH31",
                                      "X0", "X1", "X2", "X3"}  '36 = 32 CH0..31 + 4 X0...X3
    ''' <summary>
    ''' 18 entries, indices 0..17.
    ''' </summary>
    Friend channelList18() As String = {"CH0", "CH1", "CH2", "CH3", "CH4", "CH5", "CH6", "CH7", "CH8", "CH9",
                                      "CH10", "CH11", "CH12", "CH13", "CH14", "CH15",
                                      "X0", "X1"}  '18 = 16 CH0..15 + 2 X0...X1
    'Anzahl Kanäle für alle Prozeduren: wird über die Konfiguration definiert 20110414
    'Ermittlung des logischen Pegels: GND ($0 = '0'), Vcc ($F = '1'), 'x' = undefinierter Pegel
    Friend FTDIok As Boolean = True
    Friend visionPath As String
    Friend inZoom As Boolean
    Friend currentChannel As Integer
    ' Attribute  - in fakes - nur für die Darstellung auf der Oberfläche
    Friend lines(noOfChannelsDefault) As lineDescription  '35 für alle ohne Device-Spezifikation (35=32 CH + X0, X1, X2, X3)
    Friend selInterpreter(noOfChannelsDefault) As selParameter   'Selection parameter for Interpreter
    ''' <summary>
    ''' This is square, 37 x 37, indexed 0..36 in both dimensions.
    ''' </summary>
    Friend assignment(noOfChannelsDefault, noOfChannelsDefault) As Boolean      'assignment channel to device (Max Kanäle, dim 0..= 35)

    'Beschreibung der Interpreter und deren Attribute
    Friend interprArr(maxInterpreters) As interprDescription       '='Konfiguration'  'Speicher für Interpreterdescription
    'Interpreter cut
    Friend cval1(noOfChannelsDefault) As String
    Friend cval2(noOfChannelsDefault) As String
    ' Scroll
    ' Datenlänge
    'Dateiname und Zeitbasis(Laenge des Buffers,  für Auswertung)
    'für Datei: alte und neue Konfiguration
    ''' <summary>
    ''' When this is non-zero, computeTime and computeFreq use 1/myConfSC as the scale factor and
    ''' ignore timArr.
    ''' </summary>
    Friend myConfSC As Double       ' treiberwirksamer LA-eigener Samplingcode (von Konfiguration)
    Friend myConfSCStr As String = ""
    Friend myScalX As Double = 1
    'Feld mit möglichen Einstellungen für das Vision-Device
    Friend timArr(maxTimes) As times    '=Konfiguration
    ' Device - max 20 devices
    Friend devArr(maxDev) As devices    '= Konfiguration
    Friend inCheck As Boolean           'behandelt Activ-Event des Frameworks vor myInit
    ' Farben der Liniensegmente (0 ...) = Channel1 max noOfChannels
    Friend myPen(noOfChannelsDefault) As Pen
    Friend myLightPen(noOfChannelsDefault) As Pen
    Friend trigger1(noOfChannelsDefault) As Char   'Mod am 13.03.2014
    Friend trigger2(noOfChannelsDefault) As Char   'Mod am 13.03.2014
    Friend myTriggPos As Long             'Puffer Position trigger in Datenreihe
    Friend myTrigg1Pos As Long            'Puffer Position trigger in Datenreihe
    Friend myTrigg2Pos As Long            'Puffer Position trigger in Datenreihe
    Friend myTrigg1IsActive As Boolean
    Friend myTrigg2IsActive As Boolean

#Region "Configuration Tables and Variable"
    'für DataTable
    Private dsConfig As New System.Data.DataSet
#End Region 'Configuration Tables and Variable'

    ' colors and attributes
    Friend myColors(256) As Color
    Friend mySpecialPen(256) As Pen
    ' Colors and Pens for display colors and specialColors (for logic analyser)

    Friend myAttribs(256) As Integer

    ''' <summary>
    ''' Turns a signed sample distance into time text with four decimals and a unit: ns, μs, ms or
    ''' s. The sign is kept, because only the magnitude chooses the unit. ToString follows the
    ''' current culture, so the decimal separator may be a comma.
    ''' </summary>
    Friend Function computeTime(ByVal value As Double) As String
        ' Purpose : convert to correct time representation
        ' Inputs  : value (time)  
        ' Outputs : string
        Const atitle As String = "modLA:computeTime "
        Dim msg As String = ""
        computeTime = ""
        Dim myConfFreq As Double
        ' The scale factor is 1/myConfSC when that is set, otherwise timArr(myConfTime).freq. The
        ' result of the multiplication is then read as seconds.
        If myConfSC <> 0.0 Then
            myConfFreq = 1 / myConfSC
        Else
            myConfFreq = timArr(myConfTime).freq  ' Induziert, da sonst Division durch 0 
        End If
        ' Example: myConfSC = 100000000 gives a factor of 1E-8, so 250 samples is 2.5E-6 s, shown
        ' as "2.5000μs".
        value = value * myConfFreq  'myConfTime_value
        ' The limits are inclusive. A result of exactly 1E-6 s is shown as "1000.0000ns", and
        ' exactly 1 s as "1000.0000ms". Zero gives "0.0000ns".
        If Math.Abs(value) <= 0.000001 Then
            msg = (Math.Round((10 ^ 9 * value), 4)).ToString("#0.0000") & "ns"
        ElseIf Math.Abs(value) <= 0.001 Then
            msg = (Math.Round((10 ^ 6 * value), 4)).ToString("#0.0000") & "μs"
        ElseIf Math.Abs(value) <= 1 Then
            msg = (Math.Round((1000 * value), 4)).ToString("#0.0000") & "ms"
        Else
            msg = (Math.Round(value, 4)).ToString("#0.0000") & "s"
        End If
        computeTime = msg
    End Function
    ''' <summary>
    ''' Turns a sample distance into the matching frequency text with one decimal: Hz, KHz, MHz or
    ''' GHz. It uses the same scale factor as computeTime.
    ''' </summary>
    Friend Function computeFreq(ByVal value As Double) As String
        ' Purpose : convert to correct freq representation
        ' Inputs  : value (time)  
        ' Outputs : string
        Const atitle As String = "modLA:computeFreq "
        Dim msg As String = ""
        computeFreq = ""
        Dim myConfFreq As Double
        If myConfSC <> 0.0 Then
            myConfFreq = 1 / myConfSC
        Else
            myConfFreq = timArr(myConfTime).freq  ' Induziert, da sonst Division durch 0 
        End If
        ' Example: a factor of 1E-8 and 250 samples gives 2.5E-6 s, so 400000 Hz, shown as
        ' "400.0KHz".
        value = value * myConfFreq  'myConfTime_value
        ' For a Double, a zero sample count or a zero factor gives Infinity here, not an
        ' exception, and that falls into the GHz branch.
        value = 1 / value
        ' The unit is chosen before rounding. 999.96 Hz stays in the Hz branch and is shown as
        ' "1000.0Hz".
        If Math.Abs(value) >= 1000000000 Then
            msg = (Math.Round(value / 1000000000, 1)).ToString("#0.0") & "GHz"
        ElseIf Math.Abs(value) >= 1000000 Then
            msg = (Math.Round(value / 1000000, 1)).ToString("#0.0") & "MHz"
        ElseIf Math.Abs(value) >= 1000 Then
            msg = (Math.Round(value / 1000, 1)).ToString("#0.0") & "KHz"
        Else
            msg = (Math.Round(value, 1)).ToString("#0.0") & "Hz"
        End If
        computeFreq = msg
    End Function
    ''' <summary>
    ''' Maps an error number to its resource text and appends a line to LOG.txt. It then shows a
    ''' modal message box. With isCritical it also asks the progress worker to cancel and then exits
    ''' the application. errTxt defaults to empty, which leaves a bare " / " in the text.
    ''' </summary>
    Friend Sub ErrHandler(ByVal ErrNum As Int32, ByVal fctn As String, _
        Optional ByVal isCritical As Boolean = False, Optional ByVal errTxt As String = "")
        '   Zur Fehlerbehandlung unvorhergesehener Fehler  
        '   Parameters: ErrNum = Err.Number
        '               fctn = Funktion welche Fehler verursachte
        '               errTxt welches schief ging (optional)
        '   Returnvalue: None

        Dim myfileName As String
        Dim errLog As String = ""
        Dim fs1 As System.IO.FileStream
        Dim retVal As Integer
        Dim myText As String
        ' Zero means no error. Nothing is logged or shown.
        If ErrNum = 0 Then Exit Sub
        ' The cases match on distinct values, so their order does not matter. Case Is = n behaves
        ' the same as Case n. The four-digit codes (2601, 2610, 2701, 1571...) are separate
        ' entries and are not ranges.
        Select Case ErrNum
            Case 0
                errLog = "Exception:"
            Case 100 'if (max >= MAX_CHANNEL+1)
                errLog = My.Resources.LAStrings.strErr100
            Case 110         'LA_ERR_DATAFILENAME = 110,         //Datafilename wrong!                "mydataFile in SetCom.dll doesn't match dat-File"
                errLog = My.Resources.LAStrings.strErr110
            Case 111         'LA_ERR_DATAFILE_NOT_FOUND,          //Datafilename wrong!                "mydataFile in SetCom.dll doesn't match dat-File"
                errLog = My.Resources.LAStrings.strErr111
            Case 120         'LA_ERR_DATAFILE_INVALID = 120,     //Headereinfo stimmt nicht           "Invalid Data in dataFile!"
                errLog = My.Resources.LAStrings.strErr120
            Case 140         'LA_ERR_FTDI_CYCLEPORT = 140,       //Problem with open()
                errLog = My.Resources.LAStrings.strErr140
            Case 141         'LA_ERR_FTDI_DATATYPE,              //not our format: our format # 1
                errLog = My.Resources.LAStrings.strErr141
            Case 142         'LA_ERR_FTDI_DATATYPE_NOTYET,       //not our format: our format # 2
                errLog = My.Resources.LAStrings.strErr142
            Case 143         'LA_ERR_FTDI_ENCODING               // #ERROR:%d: Invalid encoding %d "%s"!
                errLog = My.Resources.LAStrings.strErr143
            Case 144         'LA_ERR_FTDI_INVALID,               // #ERROR:%d: Invalid encoding!
                errLog = My.Resources.LAStrings.strErr144
            Case 145         'LA_ERR_FTDI_TIMEOUT,               //ty Fehler"                         "Time out error!"
                errLog = My.Resources.LAStrings.strErr145
            Case 146         'LA_ERR_FTDI_CLOSEPORT,             ' Closing Port Fehler beim Schließen
                errLog = My.Resources.LAStrings.strErr146
            Case 150         'LA_ERR_USB_OPEN = &H96             ' USB Fehler beim Öffnen
                errLog = My.Resources.LAStrings.strErr150
            Case 151         'LA_ERR_USB_CLOSE
                errLog = My.Resources.LAStrings.strErr151
            Case 152         'LA_ERR_USB_CTL_READ                ' control read failed
                errLog = My.Resources.LAStrings.strErr152
            Case 153         'LA_ERR_USB_CTL_WRITE               ' control write failed
                errLog = My.Resources.LAStrings.strErr153
            Case 154         'LA_ERR_USB_BLK_READ                ' bulk read failed
                errLog = My.Resources.LAStrings.strErr154
            Case 155         'LA_ERR_USB_BLK_WRITE               ' bulk write failed
                errLog = My.Resources.LAStrings.strErr155
            Case 156         'LA_ERR_USB_INIT                    ' initialize failed
                errLog = My.Resources.LAStrings.strErr156
            Case 157         'LA_ERR_USB_UNINIT                  ' uninitialize failed
                errLog = My.Resources.LAStrings.strErr157
            Case 158         'LA_ERR_USB_FIND                    ' no found device.
                errLog = My.Resources.LAStrings.strErr158
            Case 160         'LA_ERR_USB_TOO_MANY_DEVICES,       //Too many Devices!                  "Too many devices! Max 10 allowed."
                errLog = My.Resources.LAStrings.strErr160
            Case 161         'LA_ERR_USB_NO_DEVICE,              //No device!
                errLog = My.Resources.LAStrings.strErr161
            Case 162         'LA_ERR_USB_ALREADY_OPEN,           //Already open!
                errLog = My.Resources.LAStrings.strErr162
            Case 163         'LA_ERR_USB_READ,                   //could not read Data!"             "Comm-Error Int 14h: could not read!"
                errLog = My.Resources.LAStrings.strErr163
            Case 164         'LA_ERR_USB_WRITE,                  //could not write Data!"            "Comm-Error Int 14h: could not write!"
                errLog = My.Resources.LAStrings.strErr164
            Case 165         'LA_ERR_USB_DELAY,                  //Error with Delay Procedure!"      "Comm-Error Delay-Procedure too slow or Timeout value errorneous!"
                errLog = My.Resources.LAStrings.strErr165
            Case 166         'LA_ERR_USB_EXTERN_GND
                errLog = My.Resources.LAStrings.strErr166
            Case 200         'if (index >= MAX_DATA) return MODE_STOP;
                errLog = My.Resources.LAStrings.strErr200
            Case 201         'LA_ERR_INDEX_INVALID
                errLog = My.Resources.LAStrings.strErr201
            Case 210      '#define MODE_START  1
                errLog = My.Resources.LAStrings.strErr210
            Case 211      '#define MODE_STOP   2
                errLog = My.Resources.LAStrings.strErr211
            Case 212      '#define MODE_SYNCH  3
                errLog = My.Resources.LAStrings.strErr212
            Case 213      '#define MODE_SELF   4
                errLog = My.Resources.LAStrings.strErr213
            Case 214      '#define MODE_TRIG   5
                errLog = My.Resources.LAStrings.strErr214
            Case 215      '#define MODE_ONCE   6     // added to trigger only once (like Scope)
                errLog = My.Resources.LAStrings.strErr215
            Case 216      '#define MODE_TRIG_B 7   externe Trigger
                errLog = My.Resources.LAStrings.strErr216

            Case 220
                errLog = My.Resources.LAStrings.strErr220
            Case 221      'LA_ERR_MODE_INVALID
                errLog = My.Resources.LAStrings.strErr221

            Case 230      'LA_ERR_TRIGGER_MODE                #define TRIGGER_MODE        0 = OFF, #define TRIGGER_MODE        1 = ON   -> Mode = SELF
                errLog = My.Resources.LAStrings.strErr230
            Case 231      'LA_ERR_INTERPRETER_INVALID
                errLog = My.Resources.LAStrings.strErr231
            Case 232      'LA_ERR_NUMSAMPLES_MISMATCH
                errLog = My.Resources.LAStrings.strErr232
            Case 233      'LA_ERR_SYNCHRONIZATION
                errLog = My.Resources.LAStrings.strErr233
            Case 234      'LA_ERR_DATAINVALID - incomplete
                errLog = My.Resources.LAStrings.strErr234

            Case 240     'LA_ERR_CAPTURE_BUFFER
                errLog = My.Resources.LAStrings.strErr240
            Case 241    'LA_ERR_READ_BUFFER
                errLog = My.Resources.LAStrings.strErr241
            Case 242     'LA_ERR_TRIGGER_NOTREACHED
                errLog = My.Resources.LAStrings.strErr242
            Case 243     'LA_ERR_TRIGGER_NOTFOUND
                errLog = My.Resources.LAStrings.strErr243
            Case 244     'LA_ERR_SCREEN_EMPTY
                errLog = My.Resources.LAStrings.strErr244
            Case 245     'LA_ERR_BUFFER_INVALID
                errLog = My.Resources.LAStrings.strErr245

            Case 250     'LA_ERR_INTERPRETER_NOTLOADED
                errLog = My.Resources.LAStrings.strErr250
            Case 251     'LA_ERR_LOADCONFIG
                errLog = My.Resources.LAStrings.strErr251
            ' received message from device 0..19
            Case 260    'LA_ERR_DEVICE_PRESENT
                errLog = My.Resources.LAStrings.strErr260
            Case 261    'LA_ERR_NO_DEVICE
                errLog = My.Resources.LAStrings.strErr261
            Case 2610    'LA_ERR_DEVICE_PRESENT           ' wenn Busy = 0
                errLog = My.Resources.LAStrings.strErr2610
            Case 2612    'LA_ERR_DEVICE_ID           ' Device ID wrong
                errLog = My.Resources.LAStrings.strErr2612
            Case 2613    'LA_ERR_DEVICE_BLOCKED           ' blocked data
                errLog = My.Resources.LAStrings.strErr2613
            Case 262    'LA_ERR_INTERPRET_BUSY           ' wenn Busy = 2
                errLog = My.Resources.LAStrings.strErr262
            Case 263    'LA_ERR_INTERPRETREADY           ' wenn Busy = 7
                errLog = My.Resources.LAStrings.strErr263
            Case 264    'LA_ERR_RUN         		        ' wenn Busy = 8
                errLog = My.Resources.LAStrings.strErr264
            Case 265    'LA_ERR_READY     		        ' wenn Busy = 10
                errLog = My.Resources.LAStrings.strErr265
            Case 266    'LA_ERR_INTERPRETER_NOT_INIT
                errLog = My.Resources.LAStrings.strErr266
            Case 267    'LA_ERR_INTERPRETER_NOT_ARMED
                errLog = My.Resources.LAStrings.strErr267
            Case 268    'LA_ERR_INTERPRETER_ARMED
                errLog = My.Resources.LAStrings.strErr268
            Case 269    'LA_ERR_NO_DEVICE
                errLog = My.Resources.LAStrings.strErr269
            Case 2601    'LA_ERR_NO_DEVICE
                errLog = My.Resources.LAStrings.strErr2601
            Case 2602    'LA_ERR_NO_DEVICE
                errLog = My.Resources.LAStrings.strErr2602
            Case 2603    'LA_ERR_NO_DEVICE
                errLog = My.Resources.LAStrings.strErr2603

            Case Is = 270    'LA_ERR_NO_DEVICE_330
                errLog = My.Resources.LAStrings.strErr270
            Case 271    'LA_ERR_INTERPRETER_NOT_READY
                errLog = My.Resources.LAStrings.strErr271

            Case Is = 272     'LA_ERR_NO_DEVICE_760
                errLog = My.Resources.LAStrings.strErr272
            Case 273     'LA_ERR_NO_DEVICE_8255
                errLog = My.Resources.LAStrings.strErr273
            Case 274     'LA_ERR_VISION_NO_ARMED
                errLog = My.Resources.LAStrings.strErr274
            Case 275    'LA_ERR_LOGMOD_NO_ARMED
                errLog = My.Resources.LAStrings.strErr275
            Case 276    'LA_ERR_VISION_STATE
                errLog = My.Resources.LAStrings.strErr276
            Case 277    'LA_ERR_LOGMOD_STATE
                errLog = My.Resources.LAStrings.strErr277

            Case Is = 278    'LA_ERR_NO_DEVICE_850
                errLog = My.Resources.LAStrings.strErr278
            Case Is = 279
                errLog = My.Resources.LAStrings.strErr279
            Case 2701    'LA_ERR_LOGMOD_START_UP'
                errLog = My.Resources.LAStrings.strErr2701
            Case 2702    'LA_ERR_LOGMOD_ARMED
                errLog = My.Resources.LAStrings.strErr2702
            Case 2703    'LA_ERR_LOGMOD_ARMED_FAILED
                errLog = My.Resources.LAStrings.strErr2703

            Case 280    'LA_ERR_FREQ_ZERO
                errLog = My.Resources.LAStrings.strErr280
            Case 281    'LA_ERR_FREQ_VISION
                errLog = My.Resources.LAStrings.strErr281
            Case 282     'LA_ERR_FREQ_NOTCONFORM_SPEC
                errLog = My.Resources.LAStrings.strErr282
            Case 283     'LA_ERR_FREQ_NOTCONFORM_PHY
                errLog = My.Resources.LAStrings.strErr283
            ' ID-values
            Case 284     'LA_ERR_ID_LOW
                errLog = My.Resources.LAStrings.strErr284
            Case 285     'LA_ERR_ID_HIGH
                errLog = My.Resources.LAStrings.strErr285
            Case 286    'LA_ERR_BAUD_low_vision
                errLog = My.Resources.LAStrings.strErr286
            Case 287    'LA_ERR_BAUD_high_vision
                errLog = My.Resources.LAStrings.strErr287
            Case 288     'LA_ERR_PARITY_visionGND
                errLog = My.Resources.LAStrings.strErr288
            Case 289     'LA_ERR_PARITY_visionVcc
                errLog = My.Resources.LAStrings.strErr289
            Case 290     'LA_ERR_DEPTH_low
                errLog = My.Resources.LAStrings.strErr290
            Case 291     'LA_ERR_DEPTH_high
                errLog = My.Resources.LAStrings.strErr291

            Case Is = 300     'LA_ERR_INITDEVICES
                errLog = My.Resources.LAStrings.strErr300
            Case Is = 301     'LA_ERR_INITCONFIG
                errLog = My.Resources.LAStrings.strErr301
            Case Is = 302     'LA_ERR_DECODEREADY
                errLog = My.Resources.LAStrings.strErr302
            Case Is = 303     'LA_ERR_ADJUST_ALL
                errLog = My.Resources.LAStrings.strErr303
            Case Is = 304     'LA_ERR_LOADALL
                errLog = My.Resources.LAStrings.strErr304

            Case Is = 501     'LA_ERR_UNBALANCED_PAR
                errLog = My.Resources.LAStrings.strErr501
            ' message box procedure
            Case Is = 510     'LA_ERR_CLOSING_SOFTWARE,                                                              //"Program will now close."
                errLog = My.Resources.LAStrings.strErr510

            Case Is = 521     'LA_ERR_MSGBOX_MODULES_NOT_FOUND,                                                      //"Could not find system files 'LA.ocx' !!
                errLog = My.Resources.LAStrings.strErr521

            Case Is = 522     'LA_ERR_MSGBOX_CONFTBL_NOT_FOUND,                                                      //"Could not load the Configuration-Table"
                errLog = My.Resources.LAStrings.strErr522

            Case Is = 523     'LA_ERR_MSGBOX_CONFTBL_INVALID,                                                        //"Inconsistency in the Configuration-Table"
                errLog = My.Resources.LAStrings.strErr523

            Case Is = 530     'LA_ERR_FILEOPEN,                                                                      //4:
                errLog = My.Resources.LAStrings.strErr530

            Case Is = 540     'LA_ERR_DIRECTORY,                                                                     //6:
                errLog = My.Resources.LAStrings.strErr540

            Case Is = 560    'LA_ERR_READ_DATA,
                errLog = My.Resources.LAStrings.strErr560    'LA_
            Case Is = 561    'LA_ERR_READ_DATA1,
                errLog = My.Resources.LAStrings.strErr561    'LA_
            Case Is = 562    'LA_ERR_READ_DATA2,
                errLog = My.Resources.LAStrings.strErr562
            Case Is = 563   'LA_ERR_READ_DATA3,
                errLog = My.Resources.LAStrings.strErr563

            Case Is = 570   'LA_ERR_CAPTURE
                errLog = My.Resources.LAStrings.strErr570
            Case Is = 571   ' whole Point 1
                errLog = My.Resources.LAStrings.strErr571
            Case Is = 572   ' whole Point 2
                errLog = My.Resources.LAStrings.strErr572
            Case Is = 573   ' whole Point 3
                errLog = My.Resources.LAStrings.strErr573
            Case Is = 574   ' whole Point 4
                errLog = My.Resources.LAStrings.strErr574
            Case Is = 575   ' whole screen
                errLog = My.Resources.LAStrings.strErr575
            Case Is = 576   ' whole file
                errLog = My.Resources.LAStrings.strErr576
            Case Is = 577   ' marker
                errLog = My.Resources.LAStrings.strErr577
            Case Is = 578   'time measurement
                errLog = My.Resources.LAStrings.strErr578
            Case Is = 579   'time measurement
                errLog = My.Resources.LAStrings.strErr579

            Case Is = 600  'Freq
                errLog = My.Resources.LAStrings.strErr600

            Case Is = 610  'Cursor
                errLog = My.Resources.LAStrings.strErr610

            Case Is = 620  'Abtastfrequenz-Zeitbasis
                errLog = My.Resources.LAStrings.strErr620

            Case Is = 630  'Konfiguration-Zeitbasis
                errLog = My.Resources.LAStrings.strErr630

            Case Is = 650  'Sampling Clock
                errLog = My.Resources.LAStrings.strErr650

            Case Is = 660  'Basis-Frequenz
                errLog = My.Resources.LAStrings.strErr660

            Case Is = 670  'Logic Analyzer
                errLog = My.Resources.LAStrings.strErr670

            Case Is = 680  'Sprachdatei
                errLog = My.Resources.LAStrings.strErr680

            Case Is = 750       'LA_ERR_CRITICAL_FILE,
                errLog = My.Resources.LAStrings.strErr750
            Case Is = 751       'LA_ERR_CRITICAL_DATA
                errLog = My.Resources.LAStrings.strErr751
            Case Is = 752       'LA_ERR_CRITICAL_BUFFER_TOO_SMALL
                errLog = My.Resources.LAStrings.strErr752
            Case Is = 760       'LA_ERR_CRITICAL_CREATE_FILES,
                errLog = My.Resources.LAStrings.strErr760
            Case Is = 761       'LA_ERR_CRITICAL_OPEN_SER_INTERFACE,
                errLog = My.Resources.LAStrings.strErr761
            Case Is = 762       'LA_ERR_CRITICAL_OPEN_TEMP_FILE,
                errLog = My.Resources.LAStrings.strErr762

            Case 770       'INTERPR_NOT_READY        ' Interpreter not ready
                errLog = My.Resources.LAStrings.strErr770
            Case 771       'FFT_OVERLAP        ' FFT overlap
                errLog = My.Resources.LAStrings.strErr771
            Case 772       'INTERPR_NO_DEVICE        ' interprDev != device
                errLog = My.Resources.LAStrings.strErr772
            Case 773       'CRITICAL_STATE: Scope      ' 'Critical state for Scope interprate
                errLog = My.Resources.LAStrings.strErr773
            Case 780       'ERR_IRS_STATE      ' irs_state < 0 error
                errLog = My.Resources.LAStrings.strErr780
            Case 781       'ERR_ILS_STATE         ' ils_state < 0 error
                errLog = My.Resources.LAStrings.strErr781

            Case 790        'LA_ERR_BREAK_TAG
                errLog = My.Resources.LAStrings.strErr790
            Case Is = 800   'LA_ERR_EXTERN_FILE_TEMPLATE January 2004
                errLog = My.Resources.LAStrings.strErr800
            Case Is = 801   'LA_ERR_FILENAME_WALKER
                errLog = My.Resources.LAStrings.strErr801
            Case Is = 802   'LA_ERR_AVI
                errLog = My.Resources.LAStrings.strErr802
            Case Is = 810   'LA_ERR_HISTO_LENGTH
                errLog = My.Resources.LAStrings.strErr810
            Case Is = 811   'LA_ERR_HISTO_NUM
                errLog = My.Resources.LAStrings.strErr811
            Case Is = 820   'DECODER_VISION    ' VISION#
                errLog = My.Resources.LAStrings.strErr820
            Case Is = 830   'DECODER_VISION    ' BYTEPOSITION
                errLog = My.Resources.LAStrings.strErr830
            Case Is = 831   'DECODER_VISION    ' TRIGGER
                errLog = My.Resources.LAStrings.strErr831
            Case Is = 840   'LA_ERR_COPY_VISION 840     'interpreter values could not be copied between vision
                errLog = My.Resources.LAStrings.strErr840
            Case Is = 850   'additional Language for menus and forms , new in 2013
                errLog = My.Resources.LAStrings.strErr850
            Case Is = _INVALID  '900
                errLog = My.Resources.LAStrings.strErr900
            Case Is = 901    'LA_ERR_FILE_DOES_NOT_EXIST
                errLog = My.Resources.LAStrings.strErr901

            Case Is = 910    'LA_ERR_FILEOPEN,                                                                      //4:
                errLog = My.Resources.LAStrings.strErr910
            Case Is = 911    'LA_ERR_FILECREATE,                                                                      //4:
                errLog = My.Resources.LAStrings.strErr911
            Case Is = 920    'LA_ERR_ASCII_OPEN
                errLog = My.Resources.LAStrings.strErr920
            Case Is = 921    'LA_ERR_ASCII_CREATE
                errLog = My.Resources.LAStrings.strErr921
            Case Is = 930   'LA_ERR_LUT
                errLog = My.Resources.LAStrings.strErr930
            Case Is = 931   'LA_ERR_LUT_VALUE
                errLog = My.Resources.LAStrings.strErr931

            Case Is = 940   'LA_ERR_READ_CONF_FILE
                errLog = My.Resources.LAStrings.strErr940
            Case Is = 941   'LA_ERR_CREATE_CONF_FILE
                errLog = My.Resources.LAStrings.strErr941
            Case Is = 942   'LA_ERR_WRITE_CONF_FILE
                errLog = My.Resources.LAStrings.strErr942
            Case Is = 943   'LA_ERR_NOFILE_CONF_FILE,
                errLog = My.Resources.LAStrings.strErr943
            Case Is = 1010  'LA_ERR_IS_DIFF
                errLog = My.Resources.LAStrings.strErr1010
            Case Is = 1011  'LA_ERR_READ_DATA
                errLog = My.Resources.LAStrings.strErr1011
            Case Is = 1040  'LA_ERR_VISION_DEVICE
                errLog = My.Resources.LAStrings.strErr1040

            Case Is = 1571
                errLog = My.Resources.LAStrings.strErr1571
            Case Is = 1572
                errLog = My.Resources.LAStrings.strErr1572
            Case Is = 1573
                errLog = My.Resources.LAStrings.strErr1573
            Case Is = 1574
                errLog = My.Resources.LAStrings.strErr1574
            ' Fehler und Ausnahmen behandeln 20170706
            Case Is = 2000
                errLog = My.Resources.LAStrings.strErr2000
            'scope 2001...2999
            Case Is = 2001  'LA_ERR_scope  Vin, Timebase
                errLog = My.Resources.LAStrings.strErr2001
            Case Is = 2002  'LA_ERR_scope  Vin, pretrigger
                errLog = My.Resources.LAStrings.strErr2002
            Case Is = 2003  'LA_ERR_scope  Vin, #*
                errLog = My.Resources.LAStrings.strErr2003
            Case Is = 2004  'LA_ERR_scope  Vin, #*
                errLog = My.Resources.LAStrings.strErr2004
            Case Is = 950     'LA_ERR_DLL_VERSION
                errLog = My.Resources.LAStrings.strErr950
            Case Is = 951     'LA_ERR_DLL_VERSION_INVALID
                errLog = My.Resources.LAStrings.strErr951
            Case Is = 960     'LA_ERR_SCREEN
                errLog = My.Resources.LAStrings.strErr960

            Case Is = 961    'LA_ERR_SCREEN_NO_FORMCHANGE_RESIZE
                errLog = My.Resources.LAStrings.strErr961

            Case Is = 962    'LA_ERR_SCREEN_with_more_than_12_Channels
                errLog = My.Resources.LAStrings.strErr962

            Case Is = 963    'LA_ERR_SCREEN_ForDevices
                errLog = My.Resources.LAStrings.strErr963

            Case Is = 964    'LA_ERR_SCREEN_TO_SMALL
                errLog = My.Resources.LAStrings.strErr964

            ' Any number without its own case still gets logged and shown, with the generic text
            ' and the real number.
            Case Else
                errLog = My.Resources.LAStrings.strErrUnknown
        End Select
        ' Example: ErrNum 145, errTxt "read" and fctn "modLA:loadData" give "Error 145: <strErr145
        ' text> / read (modLA:loadData)".
        errLog = "Error " & ErrNum.ToString & ": " & errLog & " / " & errTxt & " (" & fctn & ")"
        ' UserAppDataPath is per user and includes the product version, so each version writes its
        ' own LOG.txt.
        myfileName = Application.UserAppDataPath & "\" & "LOG.txt"
        myText = Now.ToString & "  " & errLog

        ' Append creates the file if it is missing and writes at its end. This open is outside the
        ' Try blocks: if the file cannot be opened, the exception leaves ErrHandler before the
        ' message box or any shutdown.
        fs1 = New IO.FileStream(myfileName, IO.FileMode.Append)
        Dim FileWrite As System.IO.StreamWriter
        FileWrite = New System.IO.StreamWriter(fs1)
        '   Wenn func Null, muss kein File erzeugt werden
        If myfileName <> "" Then
            Try
                FileWrite.WriteLine(myText)
            Catch myErr As Exception
                retVal = 121
                MsgBox("Fehler: " & fctn & myErr.GetType.Name & " / " & myErr.Message)
            End Try
            Try
                FileWrite.Flush()
                fs1.Flush()
                FileWrite.Close()
                fs1.Close()
                retVal = 0                    ' Ok
            Catch myErr As Exception
                retVal = 146
                MsgBox("Fehler: " & fctn & myErr.GetType.Name & " / " & myErr.Message)
            End Try
        End If
        ' This box is modal. A critical shutdown starts only after the user presses OK.
        MsgBox(errLog, MsgBoxStyle.OkOnly)
        If isCritical Then
            Try
                ' CancelAsync only requests cancellation, and the worker has to observe it. It
                ' also throws when the worker does not support cancellation, which is why it sits
                ' in a Try block.
                If frmProgress.BackgroundWorker1.IsBusy = True Then
                    frmProgress.BackgroundWorker1.CancelAsync()
                End If
            Catch myErr As Exception
                MsgBox("Fehler: " & fctn & myErr.GetType.Name & " / " & myErr.Message)
            End Try
            ' Application.Exit returns to the caller and closes the forms afterwards, so the code
            ' after an ErrHandler call still runs even when isCritical is set.
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' Saves the captured buffer through the driver. It returns the driver code. If the call
    ''' throws, a box is shown and 121 is returned.
    ''' </summary>
    Friend Function saveData(ByVal fn As String) As Integer
        Dim retVal As Integer = 0
        Const atitle As String = "modLA: saveData"
        Try
            ' The driver receives the name together with its length in characters.
            retVal = LAdll.LA_SaveDataToDisk(fn, fn.Length)
        Catch myErr As Exception
            retVal = 121
            MsgBox(atitle & ": " & myErr.GetType.Name & " / " & myErr.Message & "(0)")
        End Try
        saveData = retVal
    End Function

    ''' <summary>
    ''' Loads a capture file through the driver and then runs the interpreter on it. It returns 752
    ''' when setHWInfo rejects myHWInfo, otherwise the result of interpreterData.
    ''' </summary>
    Friend Function loadData(ByVal fn As String) As Integer
        Const atitle As String = "modLA: loadData"
        Dim retVal As UInt32
        Call LA.OutputDebugString("PC | modLA | vor loadData: samples:max=" & LA.myHWInfo.samples_max.ToString & " bytes_per_sample=" & LA.myHWInfo.bytes_per_sample.ToString)
        ' The hardware info has to be accepted (0) before any data is read. Otherwise the driver
        ' is not asked to load at all.
        retVal = setHWInfo(LA.myHWInfo)     ' alternativ: Daten abrufen
        ' prüfe myHWInfo, ob die Defaults herangezogen werden können 0 > defaults setzen in saveData
        If retVal <> 0 Then     'LA_ERR_NOERROR
            ' berechnung in C++-Source für max, #bytes, ... (0, 0x100000, 1)
            retVal = 752     'LA_ERR_CRITICAL_BUFFER_TOO_SMALL
            ' The default isCritical is False, so a rejected buffer size is reported but the
            ' program keeps running.
            ErrHandler(CInt(retVal), atitle)
        Else
            ' The mode is set to Stop before the driver overwrites the buffer with file data.
            basics.myMode = "S"c     'Stop
            Call LA.OutputDebugString("PC | modLA | loadData: LA_loadDataFromDisk")
            retVal = LAdll.LA_LoadDataFromDisk(fn, fn.Length)
            Call LA.OutputDebugString("PC | modLA | nach loadData: samples:max=" & LA.myHWInfo.samples_max.ToString & " bytes_per_sample=" & LA.myHWInfo.bytes_per_sample.ToString)

            ' The buffer handle is fetched after the load and before interpreterData runs.
            LA.buffHandle = frmLA.myLA.getBufferAddress()
            If retVal = 0 Then retVal = frmLA.myLA.interpreterData()
        End If
        loadData = retVal
    End Function

    ''' <summary>
    ''' Returns 110 for an empty or missing file name, without calling the driver. It returns 111 if
    ''' loading throws. Otherwise it returns loadData's code. Nothing is passed to ErrHandler here;
    ''' that is left to the caller.
    ''' </summary>
    Friend Function OpenFile(ByVal fn As String) As Integer
        Const atitle As String = "modLA:OpenData "
        Dim retVal As Integer = -1
        ' Or evaluates both sides. FileExists on an empty string returns False rather than
        ' throwing.
        If fn = "" Or Not (My.Computer.FileSystem.FileExists(fn)) Then
            retVal = 110                     'LA_ERR_DATAFILENAME
        Else
            Try
                retVal = loadData(fn)   'load Data
            Catch myErr As Exception
                retVal = 111                 ' LA_ERR_DATAFILE_NOT_FOUND
                MsgBox("Fehler: " & atitle & myErr.GetType.Name & " / " & myErr.Message)
            End Try
        End If
        OpenFile = retVal
    End Function

    ''' <summary>
    ''' Returns 120 for an empty name, 121 if saving throws, otherwise saveData's code. The file is
    ''' not checked for existence, because saving may create it.
    ''' </summary>
    Friend Function SaveFile(ByVal fn As String) As Integer
        Const atitle As String = "modLA:SaveFile "
        Dim retVal As Integer = -1
        If fn = "" Then
            retVal = 120                     'LA_ERR_DATAFILE_INVALID
        Else
            Try
                retVal = saveData(fn)   'save Data
            Catch myErr As Exception
                retVal = 121
                MsgBox("Fehler: " & atitle & myErr.GetType.Name & " / " & myErr.Message)
            End Try
        End If
        SaveFile = retVal
    End Function


End Module
