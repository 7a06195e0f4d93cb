' Wraps a native logic-analyzer library (LAdll) and keeps the capture state in shared fields that
' the forms read and write. refreshDevices lists the devices and clock settings and picks
' devHandler. open uses devHandler and fetches the sample buffer address. configure turns each
' channel's trigger letters into 32 trigger words, and getHWInfo sizes the capture; LA_Init and
' LA_StartSampling then start one capture (runSingle) or repeated captures (startMeasure). After a
' capture, refreshData has getScreenData fetch and decode the visible window into logiData, can
' merge interpreter results, and repaints the view. Several calls map library codes -1 to -4 to
' 2610, 2613, 2611 and 2612, and try a second time unless the first result is 0, 2612 or 2613.
Imports System.Runtime.InteropServices

Public Class LA

    ''' <summary>
    ''' Declared through DllImport, so the empty body never runs; each call goes to the Windows
    ''' function that passes the text to an attached debugger, which is how every method here logs
    ''' its results.
    ''' </summary>
    <DllImport("kernel32.dll")> Friend Shared Sub OutputDebugString(ByVal lpOutputString As String)

    End Sub

    ''' <summary>
    ''' Runs decoded by getScreenData for the visible window. Only entries 0 to anzLogiData - 1 hold
    ''' data, because the array is sized to the copied character count and most slots stay empty.
    ''' </summary>
    Friend Shared logiData() As vektor = {}
    Friend Shared anzLogiData As UInt32 = 0
    Friend Shared datArr() As Char                 ' Bildschirmdaten von getScreenData
    Friend Shared refreshForm As Boolean
    ''' <summary>
    ''' Interpreter results for the window tMin to tEnd, filled by myInterpreter.getInterpreterData
    ''' in refreshData; anzIpInfo is set to 0 before each refresh.
    ''' </summary>
    Friend Shared ipInfo() As LAexpdll.LA_IPInfo = {}
    Friend Shared anzIpInfo As UInt32 = 0
    ''' <summary>
    ''' Trigger words built by configure. The first index is the trigger set (0 from trigger1, 1
    ''' from trigger2), the second the 32-channel word (0 for channels 0 to 31, 1 for channels 32
    ''' and up), and columns 2 and 3 are always zero. TR0, TR1, TRSF and TRFF collect the LACI,
    ''' HACI, SICI and FFCI bit of each channel.
    ''' </summary>
    Friend Shared TR0(1, 3) As UInt32
    Friend Shared TR1(1, 3) As UInt32
    Friend Shared TRSF(1, 3) As UInt32
    Friend Shared TRFF(1, 3) As UInt32
    Friend Shared myChannels As DataTable

    ' Separator: Tabelle allData, die für die Ansicht "analog" benötigtwird 
    '            enthält u.U. sehr viel Daten 
    Friend Shared anzDev As Integer
    ''' <summary>
    ''' Number of clock entries reported by getParams in refreshDevices; entries 0 to anzParam - 1
    ''' of timArr are filled from it.
    ''' </summary>
    Friend Shared anzParam As Integer

    ' General Declarations
    '
    Friend Shared myLAConf As LAdll.LA_Configuration
    ''' <summary>
    ''' Filled by getHWInfo and zeroed before each query, so a failed query leaves zeros that
    ''' runSingle and startMeasure turn into their 2601-2603 or 2701-2703 codes.
    ''' </summary>
    Friend Shared myHWInfo As LAdll.LA_HWInfo
    ''' <summary>
    ''' Capture size in bytes, samples_max times bytes_per_sample; for example, 8192 samples of 4
    ''' bytes give 32768.
    ''' </summary>
    Friend Shared buffLen As UInt64

    Friend Shared isReady As Boolean               ' set True if "Data Ready" recognized
    Friend Shared samplingStarted As Boolean       ' set True if Sampling was started

    ''' <summary>
    ''' Window bounds set by refreshData: tMin is the clamped start and tMax is pos plus
    ''' myScreenLen.
    ''' </summary>
    Friend Shared tMin As Long
    Friend Shared tMax As Long
    ''' <summary>
    ''' Device value of the first listed device, set by refreshDevices and passed to LA_Open.
    ''' </summary>
    Friend Shared devHandler As UInt32
    ''' <summary>
    ''' Copied unchanged into myLAConf's helper, selection and counter fields at the end of
    ''' configure; this class only reads them.
    ''' </summary>
    Friend Shared helper0 As Integer
    Friend Shared helper1 As Integer
    Friend Shared triggSel1 As Integer
    Friend Shared triggSel2 As Integer
    Friend Shared myCounter As Integer
    ''' <summary>
    ''' Set by refreshData when a special line exists and an interpreter is loaded. This class never
    ''' sets it back to False.
    ''' </summary>
    Friend Shared mitKonvertierung As Boolean

    ''' <summary>
    ''' One decoded run from getScreenData: the channel from the last 254 marker, followed by the
    ''' value character and the len character of a pair.
    ''' </summary>
    Public Structure vektor
        Dim channel As Integer
        Dim value As Integer
        Dim len As Integer
    End Structure

    Structure oneRow
        Dim r() As String
    End Structure

    Structure oneColumn
        Dim c() As String
    End Structure

    ''' <summary>
    ''' Address returned by LA_GetBufferAddress after each open; readData and interpreterData hand
    ''' it to the library.
    ''' </summary>
    Friend Shared buffHandle As IntPtr

    Friend Shared allData As DataTable

    ''' <summary>
    ''' Raised by refreshDevices in check mode when a device value differs from the stored one;
    ''' LA_valueChanged handles it.
    ''' </summary>
    Friend Shared Event valueChanged()

    Friend Function getDLLVersion() As Integer
        Dim msg As String = "LA:getDLLVersion "
        ' Every device method locks the same object. Nested calls on one thread, such as runSingle
        ' calling open and configure, re-enter the lock because Monitor locks are re-entrant.
        SyncLock Me

            Try
                getDLLVersion = LAdll.LA_GetDLLVersion()
                OutputDebugString("|PC| LA | getDLLVersion result=" & getDLLVersion.ToString)
                ' Versions below 100 make the method return 200 and end the application.
                If getDLLVersion < 100 Then
                    getDLLVersion = 200
                    Application.Exit()
                End If
            Catch ex As Exception
                ' Clearing FTDIok makes every method that checks it return its default value
                ' without calling the library.
                FTDIok = False
                getDLLVersion = 1000
                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
            End Try
        End SyncLock
    End Function


    Friend Function open() As Integer
        ' Without FTDIok the method returns 0, and buffHandle is not refreshed.
        If Not FTDIok Then Exit Function
        Dim i As Integer = 0
        SyncLock Me
            Dim msg As String = "LA: open"
            open = -1
            Try
                open = LAdll.LA_Open(devHandler)
            Catch ex As Exception
                open = 260
                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
            End Try
            OutputDebugString("|PC| LA | LA_Open result=" & open.ToString)

            ' Only -1 and -2 are mapped here, with no retry; other library codes, and 260 from an
            ' exception, pass through unchanged.
            Select Case open
                Case 0
                Case -1
                    open = 2610
                Case -2
                    open = 2613
            End Select
        End SyncLock

        ' Runs outside the lock whatever LA_Open returned, so buffHandle is refreshed after each
        ' call that passes the FTDIok check.
        buffHandle = getBufferAddress()
    End Function

    ''' <summary>
    ''' Asks the library where the capture buffer lives; open stores the result in buffHandle.
    ''' </summary>
    Friend Function getBufferAddress() As IntPtr
        Dim msg As String = "modLA: loadData"
        getBufferAddress = LAdll.LA_GetBufferAddress()
        OutputDebugString("PC |LA | getBufferAddress=" & getBufferAddress.ToString)
    End Function

    ''' <summary>
    ''' Builds myLAConf from the form, the clock table and the per-channel trigger letters, then
    ''' sends it, also when building the trigger words failed (codes 210 to 214, which the send's
    ''' result replaces). Returns 216 if the send threw, otherwise the mapped DLL code.
    ''' </summary>
    Friend Function configure() As Integer
        ' Without FTDIok the method returns 0 and leaves myLAConf untouched.
        If Not FTDIok Then Exit Function
        Dim msg As String = "LA:configure "
        SyncLock Me

            ' ************************************************************************************
            Dim i As Integer
            Dim LACI As Byte
            Dim HACI As Byte
            Dim SICI As Byte
            Dim FFCI As Byte

            ' ReDim with 32 gives indices 0 to 32; the code below writes 0 to 31, so the last slot
            ' stays zero.
            ReDim myLAConf.triggArr(32)
            configure = 0

            ' Trigger_Ignore übernehmen
            If myTriggerIgnore Then
                myLAConf.trigger_ignore = 1
            Else
                myLAConf.trigger_ignore = 0
            End If
            ' The first pretrigger entry gives 1; getHWInfo later uses this value to place
            ' myTriggPos at pretrigger eighths of samples_max.
            myLAConf.pretrigger = frmLA.tsbPreTrigger.SelectedIndex + 1

            ' Trigger_Helper0 für die Bedingung Flanke + Flanke definieren '''
            myLAConf.trigger_Helper0 = 0
            myLAConf.trigger_Helper1 = 0
            myLAConf.trigger_Selection0 = 0
            myLAConf.trigger_Selection1 = 0
            myLAConf.trigger_Counter0 = 0

            ' Sampleclock übernehmen It
            myLAConf.sample_clock = timArr(myTime).sc
            ' Records which clock was configured in myConfTime, myConfSC and myConfSCStr, and
            ' shows its text on the toolbar.
            myConfTime = myTime
            myConfSC = timArr(myTime).sc
            myConfSCStr = timArr(myTime).str

            frmLA.tsbFreq.Text = myConfSCStr

            ' Initialisierung Trigger-Array 0
            For i = 0 To 31
                ' Starting from zeros means a failed bit-word step below leaves triggArr all zero,
                ' because the packing is skipped.
                myLAConf.triggArr(i) = 0
            Next i

            ' Initialisierung Trigger-Werte TR0(0,x) und TR1(0,x) "Trigger Ignore"
            TR0(0, 0) = 0
            ' Columns 0 and 1 must start at zero because the channel loops below add each
            ' channel's bit into them.
            TR1(0, 0) = 0
            TRSF(0, 0) = 0
            TRFF(0, 0) = 0
            TR0(1, 0) = 0
            TR1(1, 0) = 0
            TRSF(1, 0) = 0
            TRFF(1, 0) = 0
            TR0(0, 1) = 0
            TR1(0, 1) = 0
            TRSF(0, 1) = 0
            TRFF(0, 1) = 0
            TR0(1, 1) = 0
            TR1(1, 1) = 0
            TRSF(1, 1) = 0
            TRFF(1, 1) = 0

            ' For channels 0 to 31, the letters of each line's signal are read from trigger1 and
            ' trigger2. An unconnected, multi or special line has B written back into the array,
            ' so the B stays there after configure returns.
            For i = 0 To 31
                If Not lines(i).connected Then trigger1(lines(i).signal) = "B"c

                If lines(i).multi Or lines(i).special Then
                    trigger1(lines(i).signal) = "B"c
                End If

                ' U sets only LACI, O only HACI and B both; X sets SICI and FFCI, S only SICI, F
                ' only FFCI, and K none of them.
                Select Case trigger1(lines(i).signal)
                    Case "U"c
                        LACI = 1
                        HACI = 0
                        SICI = 0
                        FFCI = 0
                    Case "O"c
                        LACI = 0
                        HACI = 1
                        SICI = 0
                        FFCI = 0
                    Case "B"c
                        LACI = 1
                        HACI = 1
                        SICI = 0
                        FFCI = 0
                    Case "X"c
                        LACI = 0
                        HACI = 0
                        SICI = 1
                        FFCI = 1
                    Case "S"c
                        LACI = 0
                        HACI = 0
                        SICI = 1
                        FFCI = 0
                    Case "F"c
                        LACI = 0
                        HACI = 0
                        SICI = 0
                        FFCI = 1
                    Case "K"c
                        LACI = 0
                        HACI = 0
                        SICI = 0
                        FFCI = 0
                End Select

                Try
                    ' Bit i of each word gets the channel's flag; for example, channel 3 with
                    ' letter B adds 8 to TR0(0,0) and to TR1(0,0). The term is a Double, and a sum
                    ' that does not fit UInt32 throws on assignment and is caught as 210.
                    TR0(0, 0) = TR0(0, 0) + LACI * 2 ^ i
                    TR1(0, 0) = TR1(0, 0) + HACI * 2 ^ i
                    TRSF(0, 0) = TRSF(0, 0) + SICI * 2 ^ i
                    TRFF(0, 0) = TRFF(0, 0) + FFCI * 2 ^ i
                Catch ex As Exception
                    configure = 210
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try

                If Not lines(i).connected Then trigger2(lines(i).signal) = "B"c

                If lines(i).multi Or lines(i).special Then
                    trigger2(lines(i).signal) = "B"c
                End If

                Select Case trigger2(lines(i).signal)
                    Case "U"c
                        LACI = 1
                        HACI = 0
                        SICI = 0
                        FFCI = 0
                    Case "O"c
                        LACI = 0
                        HACI = 1
                        SICI = 0
                        FFCI = 0
                    Case "B"c
                        LACI = 1
                        HACI = 1
                        SICI = 0
                        FFCI = 0
                    Case "X"c
                        LACI = 0
                        HACI = 0
                        SICI = 1
                        FFCI = 1
                    Case "S"c
                        LACI = 0
                        HACI = 0
                        SICI = 1
                        FFCI = 0
                    Case "F"c
                        LACI = 0
                        HACI = 0
                        SICI = 0
                        FFCI = 1
                    Case "K"c
                        LACI = 0
                        HACI = 0
                        SICI = 0
                        FFCI = 0
                End Select

                Try
                    ' The same letter-to-bit step for trigger2 fills row 1, with 211 marking a
                    ' failure.
                    TR0(1, 0) = TR0(1, 0) + LACI * 2 ^ i
                    TR1(1, 0) = TR1(1, 0) + HACI * 2 ^ i
                    TRSF(1, 0) = TRSF(1, 0) + SICI * 2 ^ i
                    TRFF(1, 0) = TRFF(1, 0) + FFCI * 2 ^ i
                Catch ex As Exception
                    configure = 211
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try
            Next i

            ' Channels 32 to maxChannels set bit i - 32 of column 1, so channel 35 sets bit 3
            ' (value 8). Failures give 212 for trigger1 and 213 for trigger2. When maxChannels is
            ' below 32 the loop does not run and column 1 stays zero.
            For i = 32 To maxChannels
                If Not lines(i).connected Then trigger1(lines(i).signal) = "B"c

                If lines(i).multi Or lines(i).special Then
                    trigger1(lines(i).signal) = "B"c
                End If

                Select Case trigger1(lines(i).signal)
                    Case "U"c
                        LACI = 1
                        HACI = 0
                        SICI = 0
                        FFCI = 0
                    Case "O"c
                        LACI = 0
                        HACI = 1
                        SICI = 0
                        FFCI = 0
                    Case "B"c
                        LACI = 1
                        HACI = 1
                        SICI = 0
                        FFCI = 0
                    Case "X"c
                        LACI = 0
                        HACI = 0
                        SICI = 1
                        FFCI = 1
                    Case "S"c
                        LACI = 0
                        HACI = 0
                        SICI = 1
                        FFCI = 0
                    Case "F"c
                        LACI = 0
                        HACI = 0
                        SICI = 0
                        FFCI = 1
                    Case "K"c
                        LACI = 0
                        HACI = 0
                        SICI = 0
                        FFCI = 0
                End Select

                Try
                    TR0(0, 1) = TR0(0, 1) + LACI * 2 ^ (i - 32)
                    TR1(0, 1) = TR1(0, 1) + HACI * 2 ^ (i - 32)
                    TRSF(0, 1) = TRSF(0, 1) + SICI * 2 ^ (i - 32)
                    TRFF(0, 1) = TRFF(0, 1) + FFCI * 2 ^ (i - 32)
                Catch ex As Exception
                    configure = 212
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try

                If Not lines(i).connected Then trigger2(lines(i).signal) = "B"c

                If lines(i).multi Or lines(i).special Then
                    trigger2(lines(i).signal) = "B"c
                End If

                Select Case trigger2(lines(i).signal)
                    Case "U"c
                        LACI = 1
                        HACI = 0
                        SICI = 0
                        FFCI = 0
                    Case "O"c
                        LACI = 0
                        HACI = 1
                        SICI = 0
                        FFCI = 0
                    Case "B"c
                        LACI = 1
                        HACI = 1
                        SICI = 0
                        FFCI = 0
                    Case "X"c
                        LACI = 0
                        HACI = 0
                        SICI = 1
                        FFCI = 1
                    Case "S"c
                        LACI = 0
                        HACI = 0
                        SICI = 1
                        FFCI = 0
                    Case "F"c
                        LACI = 0
                        HACI = 0
                        SICI = 0
                        FFCI = 1
                    Case "K"c
                        LACI = 0
                        HACI = 0
                        SICI = 0
                        FFCI = 0
                End Select

                Try
                    TR0(1, 1) = TR0(1, 1) + LACI * 2 ^ (i - 32)
                    TR1(1, 1) = TR1(1, 1) + HACI * 2 ^ (i - 32)
                    TRSF(1, 1) = TRSF(1, 1) + SICI * 2 ^ (i - 32)
                    TRFF(1, 1) = TRFF(1, 1) + FFCI * 2 ^ (i - 32)
                Catch ex As Exception
                    configure = 213
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try
            Next i

            ' Columns 2 and 3 carry no channels, so these slots of triggArr are always zero.
            TR0(0, 2) = 0
            TR0(0, 3) = 0
            TR0(1, 2) = 0
            TR0(1, 3) = 0

            TR1(0, 2) = 0
            TR1(0, 3) = 0
            TR1(1, 2) = 0
            TR1(1, 3) = 0

            TRSF(0, 2) = 0
            TRSF(0, 3) = 0
            TRSF(1, 2) = 0
            TRSF(1, 3) = 0

            TRFF(0, 2) = 0
            TRFF(0, 3) = 0
            TRFF(1, 2) = 0
            TRFF(1, 3) = 0

            ' Initialisierung Trigger-Array 1
            If configure = 0 Then
                ' Runs only when every bit word was built. Each block of four slots is one word
                ' array and trigger set, in column order: TR0 set 0 at 0-3, TR0 set 1 at 4-7, then
                ' TR1, TRSF and TRFF in the same pattern, ending at 31.
                Try
                    myLAConf.triggArr(0) = TR0(0, 0)
                    myLAConf.triggArr(1) = TR0(0, 1)
                    myLAConf.triggArr(2) = TR0(0, 2)
                    myLAConf.triggArr(3) = TR0(0, 3)

                    myLAConf.triggArr(4) = TR0(1, 0)
                    myLAConf.triggArr(5) = TR0(1, 1)
                    myLAConf.triggArr(6) = TR0(1, 2)
                    myLAConf.triggArr(7) = TR0(1, 3)

                    myLAConf.triggArr(8) = TR1(0, 0)
                    myLAConf.triggArr(9) = TR1(0, 1)
                    myLAConf.triggArr(10) = TR1(0, 2)
                    myLAConf.triggArr(11) = TR1(0, 3)

                    myLAConf.triggArr(12) = TR1(1, 0)
                    myLAConf.triggArr(13) = TR1(1, 1)
                    myLAConf.triggArr(14) = TR1(1, 2)
                    myLAConf.triggArr(15) = TR1(1, 3)

                    myLAConf.triggArr(16) = TRSF(0, 0)
                    myLAConf.triggArr(17) = TRSF(0, 1)
                    myLAConf.triggArr(18) = TRSF(0, 2)
                    myLAConf.triggArr(19) = TRSF(0, 3)

                    myLAConf.triggArr(20) = TRSF(1, 0)
                    myLAConf.triggArr(21) = TRSF(1, 1)
                    myLAConf.triggArr(22) = TRSF(1, 2)
                    myLAConf.triggArr(23) = TRSF(1, 3)

                    myLAConf.triggArr(24) = TRFF(0, 0)
                    myLAConf.triggArr(25) = TRFF(0, 1)
                    myLAConf.triggArr(26) = TRFF(0, 2)
                    myLAConf.triggArr(27) = TRFF(0, 3)

                    myLAConf.triggArr(28) = TRFF(1, 0)
                    myLAConf.triggArr(29) = TRFF(1, 1)
                    myLAConf.triggArr(30) = TRFF(1, 2)
                    myLAConf.triggArr(31) = TRFF(1, 3)

                Catch ex As Exception
                    configure = 214
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try
            End If

            ' These five fields are taken as they stand from the shared fields, whether or not the
            ' trigger words were built.
            myLAConf.trigger_Helper0 = helper0
            myLAConf.trigger_Helper1 = helper1
            myLAConf.trigger_Selection0 = triggSel1
            myLAConf.trigger_Selection1 = triggSel2
            myLAConf.trigger_Counter0 = myCounter

            ' The configuration is sent at most twice: the loop ends on 0, on 2612 or 2613, or
            ' after the second try. For example, -3 followed by 0 returns 0 after a 1 ms pause,
            ' while -1 twice reports 2610 twice and returns it. Codes outside 0 to -4 are returned
            ' as the library gave them.
            i = 0
            Do

                Try
                    configure = LAdll.LA_Configure(myLAConf)
                Catch ex As Exception
                    configure = 216
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try
                OutputDebugString("|PC| LA | LA_configure result=" & configure.ToString & "triggerIgnore=" & myLAConf.trigger_ignore.ToString & " sample_clock=" & myLAConf.sample_clock)

                Select Case configure
                    Case 0
                    Case -1
                        configure = 2610
                        ErrHandler(2610, msg, False, "")
                    Case -2
                        configure = 2613
                        ErrHandler(2613, msg, False, "")
                    Case -3
                        configure = 2611
                        Threading.Thread.Sleep(1)
                    Case -4
                        configure = 2612
                        ErrHandler(2612, msg, False, "")
                End Select
                i = i + 1
            Loop Until configure = 0 Or i = 2 Or configure = 2612 Or configure = 2613
        End SyncLock
    End Function

    ''' <summary>
    ''' Closes the device and returns the library result, 221 if the call threw, or 0 without
    ''' FTDIok.
    ''' </summary>
    Friend Function close() As Integer
        Dim msg As String = "LA:close"
        If Not FTDIok Then Exit Function
        SyncLock Me

            close = -1
            Try
                close = LAdll.LA_Close()
            Catch ex As Exception
                close = 221
                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
            End Try
            OutputDebugString("|PC| LA | LA_Close result=" & close.ToString)
        End SyncLock
    End Function


    ''' <summary>
    ''' Reads the capture into the buffer at buffHandle, passing cb and myTM, and uses the same
    ''' two-try code mapping as configure. An exception inside the loop gives 231, and one outside
    ''' it gives 232.
    ''' </summary>
    Friend Function readData(ByRef strBuffer As String, ByVal cb As Integer) As Integer
        Dim msg As String = "LA:readData "
        strBuffer = ""

        If Not FTDIok Then Exit Function
        SyncLock Me
            Dim i As Integer = 0

            ' !!!!! return=-1     ' Handle ungültig

            readData = -1
            If cb = 0 Then readData = 234
            '
            Try
                Try
                    i = 0
                    Do
                        readData = LAdll.LA_ReadData(buffHandle, cb, myTM)
                        Select Case readData
                            Case 0
                            Case -1
                                readData = 2610
                                ErrHandler(2610, msg, False, "")
                            Case -2
                                readData = 2613
                                ErrHandler(2613, msg, False, "")
                            Case -3
                                readData = 2611
                                Threading.Thread.Sleep(1)
                            Case -4
                                readData = 2612
                                ErrHandler(2612, msg, False, "")
                        End Select
                        i = i + 1
                    Loop Until readData = 0 Or i = 2 Or readData = 2612 Or readData = 2613
                    ' A final non-zero code is reported through ErrHandler and returned at once,
                    ' so the log line below only appears on success.
                    If readData <> 0 Then
                        ErrHandler(readData, msg, False, "")
                        Return readData
                    End If

                    OutputDebugString("|PC| LA | readData result=" & readData.ToString)
                Catch ex As Exception
                    readData = 231
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try
            Catch ex As Exception
                readData = 232
                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
            End Try
            Return readData

        End SyncLock

    End Function

    ''' <summary>
    ''' Queries a parameter list into a cb-byte unmanaged buffer. refreshDevices uses mode 0 to get
    ''' the number of entries, and mode 1 with count as the index to get one entry's clock value and
    ''' NUL-terminated name. Positive results pass through the mapping unchanged. Because only 0,
    ''' 2612 and 2613 end the loop early, a positive first result leads to a second call, and the
    ''' second result is returned.
    ''' </summary>
    Friend Function getParams(ByVal param As UInt32, ByVal mode As UInt32, ByVal count As UInt32, ByRef strBuffer As String, ByVal cb As Integer) As Integer
        Dim msg As String = "LA:getParams "
        If Not FTDIok Then Exit Function
        SyncLock Me
            getParams = -1
            If cb = 0 And mode = 1 Then getParams = 244

            Dim pBuffer As IntPtr
            Try
                ' The buffer is freed right after its bytes are copied. An allocation failure
                ' skips both the copy and the free and gives 242.
                pBuffer = System.Runtime.InteropServices.Marshal.AllocHGlobal(cb)

                ' !!! Return=-1    ' handle ungültig

                Dim i As Integer = 0
                Try
                    Do
                        getParams = LAdll.LA_GetParams(param, mode, count, pBuffer, cb)
                        Select Case getParams
                            Case 0
                            Case -1
                                getParams = 2610
                                ErrHandler(2610, msg, False, "")
                            Case -2
                                getParams = 2613
                                ErrHandler(2613, msg, False, "")
                            Case -3
                                getParams = 2611
                                Threading.Thread.Sleep(1)
                            Case -4
                                getParams = 2612
                                ErrHandler(2612, msg, False, "")
                        End Select
                        i = i + 1
                    Loop Until getParams = 0 Or i = 2 Or getParams = 2612 Or getParams = 2613
                    OutputDebugString("|PC| LA | getParams result=" & getParams.ToString)
                Catch ex As Exception
                    getParams = 241
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try

                ' With a length argument, PtrToStringAnsi copies exactly cb bytes, NULs included,
                ' so callers cut the text at the first Chr(0).
                strBuffer = Marshal.PtrToStringAnsi(pBuffer, cb)
                System.Runtime.InteropServices.Marshal.FreeHGlobal(pBuffer)
            Catch ex As Exception
                getParams = 242
                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
            End Try
            ' With cb 0 the copy is empty, so a mode-1 call without a buffer always ends with 244,
            ' whatever the library returned.
            If strBuffer.Length = 0 And mode = 1 Then getParams = 244

        End SyncLock
    End Function

    ''' <summary>
    ''' With count 0 the library returns the number of devices, and refreshDevices passes cb 0 for
    ''' that call; with count i from 1 it returns device i's value, with its name in strBuffer. This
    ''' call has no retry and no code mapping.
    ''' </summary>
    Friend Function getDevices(ByVal count As UInt32, ByRef strBuffer As String, ByVal cb As Integer) As Integer
        Dim msg As String = "LA:getDevices "
        If Not FTDIok Then Exit Function
        SyncLock Me
            getDevices = -1
            If cb = 0 Then getDevices = 310

            Dim pBuffer As IntPtr
            Try
                pBuffer = System.Runtime.InteropServices.Marshal.AllocHGlobal(cb)

                Try
                    ' 311 marks an exception in the library call, and 312 one from the allocation
                    ' or the copy.
                    getDevices = LAdll.LA_GetHWList(count, pBuffer, cb)
                    OutputDebugString("|PC| LA | getDevices result=" & getDevices.ToString)
                Catch ex As Exception
                    getDevices = 311
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try

                strBuffer = Marshal.PtrToStringAnsi(pBuffer, cb)
                System.Runtime.InteropServices.Marshal.FreeHGlobal(pBuffer)
            Catch ex As Exception
                getDevices = 312
                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
            End Try
            ' 313 replaces the result only when a device entry was requested and the copy is
            ' empty; with cb 0 the copy is always empty.
            If strBuffer.Length = 0 And count > 0 Then getDevices = 313

        End SyncLock
    End Function

    Friend Function getHWInfo() As Integer
        If Not FTDIok Then Exit Function
        Dim msg As String = "LA:getHWInfo "
        SyncLock Me
            getHWInfo = -1

            ' Zeroing first means an exception in the call below leaves all three values at 0.
            myHWInfo.bytes_per_sample = 0
            myHWInfo.channel_max = 0
            myHWInfo.samples_max = 0

            Try
                getHWInfo = LAdll.LA_GetHWInfo(myHWInfo)
                ' Any non-zero library result becomes 250, so callers never see the -1 to -4 codes
                ' from this call.
                If getHWInfo <> 0 Then getHWInfo = 250
            Catch ex As Exception
                getHWInfo = 251
                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
            End Try

            OutputDebugString("|PC| LA | runSingle - LA_GetHWInfo result=" & getHWInfo.ToString & " samples_max=" & myHWInfo.samples_max.ToString & " bytes_per_sample=" & myHWInfo.bytes_per_sample.ToString)
            If getHWInfo = 0 Then
                ' Set only after success. myTriggPos is samples_max * pretrigger / 8, so 8192
                ' samples with pretrigger 2 give 2048. The pretrigger comes from the last
                ' configure, which is why runSingle and startMeasure configure before calling
                ' this.
                buffLen = myHWInfo.samples_max * myHWInfo.bytes_per_sample
                myTriggPos = myHWInfo.samples_max * myLAConf.pretrigger / 8
                myHWVersion = myHWInfo.version

            End If

            ' The fallback also runs after a failed query, so channel_max is 0 afterwards only if
            ' maximumNumberOfChannels is 0.
            If myHWInfo.channel_max = 0 Then myHWInfo.channel_max = maximumNumberOfChannels

            ' The scroll range is set on every call and follows samples_max, which stays 0 when
            ' the library call threw.
            frmLA.HScrollBar1.Maximum = myHWInfo.samples_max
        End SyncLock
    End Function

    ''' <summary>
    ''' Runs one capture: open, configure, getHWInfo, LA_Init and then, unless sampling is already
    ''' marked as started, LA_StartSampling with the progress form shown. An open failure is
    ''' reported but the sequence goes on; a configure or hardware-info failure ends it.
    ''' </summary>
    Friend Function runSingle() As Integer
        Dim msg As String = "LA:runSingle "
        If Not FTDIok Then Exit Function
        SyncLock Me

            ' While the progress worker is busy, the call only brings the progress form forward
            ' and returns 0.
            If frmProgress.BackgroundWorker1.IsBusy Then
                frmProgress.Select()
                Exit Function
            End If
            Dim i As Integer
            runSingle = -1
            myMode = "S"c

            ' The return value is overwritten by configure right after, so an open failure only
            ' shows up as its ErrHandler report.
            runSingle = open()      ' return speichern
            If runSingle <> 0 Then ErrHandler(runSingle, msg, False, "")

            runSingle = configure()
            If runSingle <> 0 Then
                ErrHandler(runSingle, msg, False, "")
                Exit Function
            End If

            ' HW-Info-Werte vorbelegen
            myHWInfo.bytes_per_sample = 0
            myHWInfo.channel_max = 0
            myHWInfo.samples_max = 0
            runSingle = getHWInfo()
            If runSingle <> 0 Then
                ErrHandler(runSingle, msg, False, "")
                Exit Function
            End If

            ' HW-Infos überprüfen 
            ' Meldung 2601, 2602, 2603
            If myHWInfo.bytes_per_sample = 0 Then
                runSingle = 2601
            End If
            If myHWInfo.channel_max = 0 Then
                runSingle = 2602
            End If
            If myHWInfo.samples_max = 0 Then
                runSingle = 2603
            End If
            ' The three checks run in order and each one overwrites the code, so samples_max 0
            ' gives 2603 even when bytes_per_sample is also 0. The code is reported, but LA_Init
            ' still runs and replaces it.
            If runSingle <> 0 Then
                ErrHandler(runSingle, msg, False, "")
            End If

            Try
                ' Interpreter initialisieren 
                i = 0
                ' The interpreter is initialised with the same two-try mapping. Any final non-zero
                ' code becomes 269, so the 2610-2613 detail only reaches ErrHandler inside the
                ' loop.
                Do
                    runSingle = LAdll.LA_Init()
                    Select Case runSingle
                        Case 0
                        Case -1
                            runSingle = 2610
                            ErrHandler(2610, msg, False, "")
                        Case -2
                            runSingle = 2613
                            ErrHandler(2613, msg, False, "")
                        Case -3
                            runSingle = 2611
                            Threading.Thread.Sleep(1)
                        Case -4
                            runSingle = 2612
                            ErrHandler(2612, msg, False, "")
                    End Select
                    i = i + 1
                Loop Until runSingle = 0 Or i = 2 Or runSingle = 2612 Or runSingle = 2613
                If runSingle <> 0 Then
                    runSingle = 269
                End If
            Catch ex As Exception
                runSingle = 264
                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
            End Try
            OutputDebugString("|PC| LA | runSingle - LA_Init result=" & runSingle.ToString)
            If runSingle <> 0 Then
                ErrHandler(runSingle, msg, False, "")
            Else

                ' While samplingStarted is True, a call only reconfigures and reinitialises; the
                ' flag is set below whatever LA_StartSampling returned.
                If Not samplingStarted Then

                    ' "Momentaufnahme starten"-Panel einblenden 
                    frmLA.MenuStrip1.Enabled = False
                    ' The main form's menu, toolbar and layout panel are disabled and the progress
                    ' form is shown before sampling starts; isReady is cleared so that a new "Data
                    ' Ready" can be recognized.
                    frmLA.ToolStrip1.Enabled = False
                    frmLA.TableLayoutPanel1.Enabled = False
                    frmLA.HScrollBar1.LargeChange = 50
                    frmProgress.Show()
                    isReady = False

                    ' Sampling starten
                    Try
                        i = 0
                        Do
                            runSingle = LAdll.LA_StartSampling()
                            Select Case runSingle
                                Case 0
                                Case -1
                                    runSingle = 2610
                                    ErrHandler(2610, msg, False, "")
                                Case -2
                                    runSingle = 2613
                                    ErrHandler(2613, msg, False, "")
                                Case -3
                                    runSingle = 2611
                                    Threading.Thread.Sleep(1)
                                Case -4
                                    runSingle = 2612
                                    ErrHandler(2612, msg, False, "")
                            End Select
                            i = i + 1
                        Loop Until runSingle = 0 Or i = 2 Or runSingle = 2612 Or runSingle = 2613
                    Catch ex As Exception
                        runSingle = 267
                        MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                    End Try
                    OutputDebugString("|PC| LA| runSingle - LA_StartSampling result=" & runSingle.ToString)
                    samplingStarted = True
                    ' A failed start becomes 268 and asks the progress worker to cancel.
                    If runSingle <> 0 Then
                        runSingle = 268
                        frmProgress.BackgroundWorker1.CancelAsync()
                        ErrHandler(runSingle, msg, False, "")
                    End If
                End If
            End If
        End SyncLock
    End Function

    ''' <summary>
    ''' Runs captures over and over in mode C until myMode becomes A. Each pass in which the
    ''' progress worker is idle repeats configure, getHWInfo, LA_Init and LA_StartSampling, with
    ''' codes 2701-2703, 279, 274, 277 and 278 in place of runSingle's. A failing step is reported,
    ''' the pass ends, and the next pass tries again. The return value is the code of the last pass.
    ''' </summary>
    Friend Function startMeasure() As Integer

        If Not FTDIok Then Exit Function
        Dim i As Integer
        Dim msg As String = "LA:startMeasure"

            ' A worker that is already running rejects the call with a message, and the method
            ' returns 0.
            If frmProgress.BackgroundWorker1.IsBusy Then
                ' run_singleMeas_On_Click-Aufruf ignorieren
                MsgBox(My.Resources.LAStrings.strInProgress)
                Exit Function
            End If
            startMeasure = -1
            myMode = "C"c

            ' The device is opened once before the loop. A failure is reported, but the loop still
            ' runs and configure decides each pass.
            startMeasure = open()      ' return speichern
            If startMeasure <> 0 Then ErrHandler(startMeasure, msg, False, "")

            ' The loop takes no lock while pumping messages with DoEvents, so the progress worker
            ' can query the device; stopMeasure or Abort called from the UI sets "A" to end it,
            ' checked right after the messages are pumped, before another start.
            Do ' Endlosschleife bis Abbruch in Backgroundworker

                ' keine Verarbeitung, wenn Backgroundworker beschäftigt ist
                ' kann passieren, wenn Mausrad du und runter geklickt wird
                If Not frmProgress.BackgroundWorker1.IsBusy Then

                    startMeasure = configure()
                    If startMeasure <> 0 Then
                        ErrHandler(startMeasure, msg, False, "")
                    Else
                        ' HW-Info-Werte vorbelegen
                        myHWInfo.bytes_per_sample = 0
                        myHWInfo.channel_max = 0
                        myHWInfo.samples_max = 0
                        startMeasure = getHWInfo()
                        If startMeasure <> 0 Then
                            ErrHandler(startMeasure, msg, False, "")
                        Else

                            ' HW-Infos überprüfen 
                            ' Meldung 2701, 2702, 2703
                            If myHWInfo.bytes_per_sample = 0 Then
                                startMeasure = 2701
                            End If
                            If myHWInfo.channel_max = 0 Then
                                startMeasure = 2702
                            End If
                            If myHWInfo.samples_max = 0 Then
                                startMeasure = 2703
                            End If
                            If startMeasure <> 0 Then
                                ErrHandler(startMeasure, msg, False, "")
                            End If

                            ' The capture size is recomputed on each pass from the values just
                            ' read, even when one of them was 0.
                            buffLen = myHWInfo.samples_max * myHWInfo.bytes_per_sample

                            ' Interpreter initialisieren 
                            'Meldung 2610, 2611, 2613
                            Try
                                i = 0
                                Do
                                    ' The same init mapping as runSingle; any final non-zero code
                                    ' becomes 279.
                                    startMeasure = LAdll.LA_Init()
                                    Select Case startMeasure
                                        Case 0
                                        Case -1
                                            startMeasure = 2610
                                            ErrHandler(2610, msg, False, "")
                                        Case -2
                                            startMeasure = 2613
                                            ErrHandler(2613, msg, False, "")
                                        Case -3
                                            startMeasure = 2611
                                            Threading.Thread.Sleep(1)
                                        Case -4
                                            startMeasure = 2612
                                            ErrHandler(2612, msg, False, "")
                                    End Select
                                    i = i + 1
                                Loop Until startMeasure = 0 Or i = 2 Or startMeasure = 2612 Or startMeasure = 2613
                                If startMeasure <> 0 Then
                                    startMeasure = 279
                                End If
                            Catch ex As Exception
                                startMeasure = 274
                                MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                            End Try

                            OutputDebugString("|PC| LA | startMeasure - LA_Init result=" & startMeasure.ToString)
                            If startMeasure <> 0 Then
                                ErrHandler(startMeasure, msg, False, "")
                            Else
                                ' "Momentaufnahme starten"-Panel einblenden 
                                frmLA.MenuStrip1.Enabled = False
                                frmLA.ToolStrip1.Enabled = False
                                frmLA.TableLayoutPanel1.Enabled = False
                                frmLA.HScrollBar1.LargeChange = 50
                                frmProgress.Show()
                                isReady = False
                                ' Sampling starten
                                Try
                                    i = 0
                                    Do
                                        startMeasure = LAdll.LA_StartSampling()
                                        Select Case startMeasure
                                            Case 0
                                            Case -1
                                                startMeasure = 2610
                                                ErrHandler(2610, msg, False, "")
                                            Case -2
                                                startMeasure = 2613
                                                ErrHandler(2613, msg, False, "")
                                            Case -3
                                                startMeasure = 2611
                                                Threading.Thread.Sleep(1)
                                            Case -4
                                                startMeasure = 2612
                                                ErrHandler(2612, msg, False, "")
                                        End Select
                                        i = i + 1
                                    Loop Until startMeasure = 0 Or i = 2 Or startMeasure = 2612 Or startMeasure = 2613
                                Catch ex As Exception
                                    startMeasure = 277
                                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                                End Try

                                OutputDebugString("|PC| LA| startMeasure - LA_StartSampling result=" & startMeasure.ToString)
                                ' samplingStarted is set but not checked in this method, so every
                                ' idle pass starts sampling again.
                                samplingStarted = True
                                If startMeasure <> 0 Then
                                    startMeasure = 278
                                    frmProgress.BackgroundWorker1.CancelAsync()
                                    ErrHandler(startMeasure, msg, False, "")
                                End If
                            End If
                        End If
                    End If
                End If
                ' Pumping messages here is the only way a click can reach stopMeasure while this
                ' loop runs on the UI thread.
                Application.DoEvents()
            Loop Until myMode = "A"
    End Function

    ''' <summary>
    ''' Marks mode A, which ends startMeasure's loop after its next DoEvents, and closes the
    ''' progress form. The method returns 0 and runs whether or not FTDIok is set.
    ''' </summary>
    Friend Function stopMeasure() As Integer
        Dim msg As String = "LA: stopMeasure "
        SyncLock Me
            stopMeasure = 0

            myMode = "A"c

            OutputDebugString("|PC| LA | stopMeasure mode=" & myMode.ToString)

            frmProgress.Close()
        End SyncLock
    End Function


    ' holt jeweils screenLen Bytes aus dem Input-Datenarray 
    ' dekodiert sie und speichert sie im Array logiData
    ' <pos> enthält den Startindex im Input-Datenarray 
    ' "Output" = Arrays vom Typ <Vektor>
    ' <Vektor> enthält die gesetzten Bits des Inputs im Klartext 
    Friend Function getScreenData(ByVal pos As UInt32, ByVal screenLen As Long, ByVal zoom As Single) As Integer

        Dim buffsize As UInt32
        Dim msg As String = "LA: getScreenData"

        Dim pBuffer As IntPtr
        Dim err As Integer = 0
        Dim datString As String = ""


        ' Outside modes S, C and A the method returns 0 and leaves logiData and datArr as they
        ' were.
        If Not (myMode = "S" Or myMode = "C" Or myMode = "A") Then Exit Function
        OutputDebugString("|PC| LA | getScreenData: START tMin =" & pos.ToString & " screenLen=" & screenLen.ToString & " zoom=" & zoom.ToString &
                          " Scrollbar=" & frmLA.HScrollBar1.Value & " ScrollMax=" & frmLA.HScrollBar1.Maximum & " LargeChange=" & frmLA.HScrollBar1.LargeChange &
                          " tMax=" & tMax)


        If True Then
            datString = ""
            Try
                ' The library returns a pointer to the encoded window. A null pointer gives an
                ' empty copy, no runs and result 0.
                pBuffer = LAdll.LA_GetScreenData(pos, screenLen, zoom)
            Catch ex As Exception
                err = 231
                ErrHandler(err, msg, False, ex.GetType.Name & " / " & ex.Message)
            End Try

            ' datString in datArr umspeichern
            Try
                If pBuffer <> IntPtr.Zero Then
                    ' Copies screenLen characters per default channel, capped at 6000 per channel.
                    ' With 36 channels, screenLen 1000 gives 36000, and screenLen 8000 (288000) is
                    ' cut to 216000. Nothing beyond buffsize is decoded, so the data must end with
                    ' its 255 marker within that length to be read completely.
                    buffsize = screenLen * noOfChannelsDefault
                    If buffsize > 2000 * noOfChannelsDefault * 3 Then
                        ' but then we wouldn't be able to display
                        buffsize = 2000 * noOfChannelsDefault * 3
                    End If

                    OutputDebugString("|PC| LA | getScreenData: buffsize =" & buffsize.ToString)
                    datString = Marshal.PtrToStringAnsi(pBuffer, buffsize)
                Else
                    datString = ""
                End If
            Catch ex As Exception
                err = 231
                ErrHandler(err, msg, False, ex.GetType.Name & " / " & ex.Message)
            End Try

        End If

        ' Konvertierung datString nach datArray
        Try
            datArr = datString.ToCharArray
        Catch ex As Exception
            err = 231
            ErrHandler(err, msg, False, ex.GetType.Name & " / " & ex.Message)
        End Try

        If err = 0 Then
            Try

                Dim lenGesamt As Long = 0
                ' Each run uses two characters, so at most buffsize / 2 entries are needed and
                ' buffsize + 1 slots always suffice.
                ReDim logiData(buffsize)

                ' aus datArray ein logiData erzeugen in "Klartext-Logikvektoren"
                Dim index As Long = 0
                Dim anzLogi As Long = 0

                Dim kanal As Integer
                ' Decodes two-character pairs until a 255 marker or until no whole pair is left;
                ' buffsize - 2 is computed as a Long, so an empty copy ends the loop at once. For
                ' example, 254,5 then 1,10 then 0,3 then 255 give two runs on channel 5: value 1
                ' for 10 and value 0 for 3. Runs before the first 254 marker get channel 0.
                Do While index <= (buffsize - 2) And Not (datArr(index) = Chr(255))

                    ' A 254 pair carries no run; its second character only switches the channel
                    ' for the pairs that follow.
                    If datArr(index) = Chr(254) Then
                        kanal = Asc(datArr(index + 1))
                    Else
                        logiData(anzLogi).channel = kanal
                        logiData(anzLogi).value = Asc(datArr(index))
                        logiData(anzLogi).len = Asc(datArr(index + 1))
                        anzLogi = anzLogi + 1
                    End If
                    index = index + 2
                Loop
                anzLogiData = anzLogi

                Dim n As Long

                ' Only channel 31's run lengths are totalled, and only for the debug log below.
                For n = 0 To anzLogiData - 1
                    If logiData(n).channel = 31 Then
                        lenGesamt = lenGesamt + logiData(n).len
                    End If
                Next

                OutputDebugString("|PC| LA | getScreenData: lenGesamt = " & lenGesamt & " zoom=" & myZoom & " pos=" & pos)

            Catch ex As Exception
                err = 231
                ErrHandler(err, msg, False, ex.GetType.Name & " / " & ex.Message)
            End Try
        End If
        ' 231 is returned for any exception in fetching, copying or decoding; each one has already
        ' been reported through ErrHandler.
        getScreenData = err
    End Function

    ' refreshData holt die Daten am betroffenen Ausschnitt der Aufnahme (pos, screenLen) mittels getScreenData()
    ' speichert sie in logi_data() und konvertiert anschließend in logi_Daten
    Friend Function refreshData(ByVal pos As Double) As Integer

        ' Sets the window bounds, fetches and decodes the window, optionally adds interpreter
        ' results, and repaints pbView when everything returned 0.
        Dim msg As String = "LA:refreshData "
        refreshData = 0
        Dim a(ModLA.maximumNumberOfChannels * 5) As Byte
        Dim s(ModLA.maximumNumberOfChannels * 5) As String

        SyncLock Me    '

            OutputDebugString("|PC| LA | refreshData Pos=" & pos.ToString & " length= " & myScreenLen)

            Try
                ' The window starts at pos and spans myScreenLen samples; only tMin is clamped
                ' below.
                tMin = pos
                tMax = pos + myScreenLen

                ' A start beyond samples_max minus half the zoomed screen is pulled back to that
                ' point, and the scroll page size is set to 0. For example, samples_max 8192,
                ' myScreenLen 1000 and myZoom 2 give a limit of 8192 - 250 = 7942, so pos 8000
                ' becomes tMin 7942.
                If tMin >= (myHWInfo.samples_max - myScreenLen / myZoom * 0.5) Then
                    frmLA.HScrollBar1.LargeChange = 0
                    tMin = (myHWInfo.samples_max - myScreenLen / myZoom * 0.5)
                End If
                ' A negative start, as when samples_max is smaller than half the zoomed screen, is
                ' raised to 0.
                If tMin < 0 Then tMin = 0

                ' aufeinander folgende Aufrufe von getScreenBuff holen die Daten vom Gerät 
                ' und speichern sie in den Arrays logidata(, ) und backData() ab 
                refreshData = getScreenData(tMin, myScreenLen, myZoom)

                If refreshData <> 0 Then ErrHandler(refreshData, msg, False, "")


            Catch e As Exception
                MsgBox(msg & ": " & e.GetType.Name & " / " & e.Message & "(0)")
            End Try

            ' Konvertierung von logiData nach "bild"  für screenLen 
            ' zur Anzeige auf dem Schirm 
            Dim index As Long
            ' Cleared so that a refresh without interpreter data shows no leftover results.
            anzIpInfo = 0
            ' Für Interpreterergebnisse
            Dim tEnd As Long
            ' tEnd uses pos rather than the clamped tMin, and divides the screen length by the
            ' zoom: pos 100, myScreenLen 1000 and myZoom 2 give 600.
            tEnd = (pos + myScreenLen / myZoom)
            ' The index runs to maxChannels, but only lines up to noOfChannelsDefault are checked
            ' for the special flag.
            For index = 0 To maxChannels
                If index <= noOfChannelsDefault Then
                    If lines(index).special Then
                        If frmAssignment2.myInterpreter IsNot Nothing Then
                            mitKonvertierung = True
                        End If
                    End If
                End If
            Next index

            ' When the interpreter runs, its result replaces the screen-data result, so only its
            ' code decides whether the view is repainted.
            If mitKonvertierung = True AndAlso frmAssignment2.myInterpreter IsNot Nothing Then
                refreshData = frmAssignment2.myInterpreter.getInterpreterData(anzIpInfo, ipInfo, tMin, tEnd)
            End If
            OutputDebugString("start pbView refresh...")

            If refreshData = 0 Then
                ' nur zeichnen, wenn Daten oder Interpreterdaten fehlerfrei vorhanden
                frmLA.pbView.Refresh()
            End If

        End SyncLock

    End Function

    ''' <summary>
    ''' Opens the device, runs checkHardware with test type m and a 100-byte name buffer, and closes
    ''' the device again. If open fails, its code is returned without closing. A close failure is
    ''' reported but does not change the returned check code.
    ''' </summary>
    Friend Function testHardware(m As Integer, ByRef tname As String) As Integer
        Dim res As Integer

        If Not FTDIok Then Exit Function
        SyncLock Me
            Dim msg As String = "LA:testHardware "
            Dim cb As Integer = 100
            Dim mtype As UInt32 = m
            tname = ""

            res = open()
            If res <> 0 Then
                ErrHandler(res, "LA:runSingle", False, "")
                Return res
            End If

            ' The check's code is returned; check failures are reported inside checkHardware.
            testHardware = checkHardware(mtype, tname, cb)
            res = close()
            OutputDebugString("|PC| backgroundworker | LA_Close: result=" & res.ToString)
            If res <> 0 Then
                ErrHandler(res, "backgroundworker:LA_Close", False, "")
            End If

        End SyncLock
    End Function

    ' Ein Hard-/Softwaregerät abfragen zur Identifizierung
    Private Function checkHardware(ByVal m As UInt32, ByRef tname As String, ByVal cb As Integer) As Integer
        ' Runs LA_TestHardware into a cb-byte buffer and returns the device's name text in tname.
        Dim msg As String = "LA:checkHardware "
        If Not FTDIok Then Exit Function
        ' testHardware already holds this lock on the same thread, so re-entering it does not
        ' block.
        SyncLock Me
            Dim i As Integer
            Dim pBuffer As IntPtr
            checkHardware = -1

            If cb = 0 Then checkHardware = 300

            Try
                pBuffer = System.Runtime.InteropServices.Marshal.AllocHGlobal(cb)
                Try
                    i = 0
                    Do
                        ' The test uses the usual two-try mapping, and any final non-zero code
                        ' becomes 301. An exception in the call gives 302, and one from the
                        ' allocation or copy gives 303.
                        checkHardware = LAdll.LA_TestHardware(m, pBuffer, cb)
                        Select Case checkHardware
                            Case 0
                            Case -1
                                checkHardware = 2610
                                ErrHandler(2610, msg, False, "")
                            Case -2
                                checkHardware = 2613
                                ErrHandler(2613, msg, False, "")
                            Case -3
                                checkHardware = 2611
                                Threading.Thread.Sleep(1)
                            Case -4
                                checkHardware = 2612
                                ErrHandler(2612, msg, False, "")
                        End Select
                        i = i + 1
                    Loop Until checkHardware = 0 Or i = 2 Or checkHardware = 2612 Or checkHardware = 2613

                    If checkHardware <> 0 Then
                        checkHardware = 301
                    End If

                Catch ex As Exception
                    checkHardware = 302
                    MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
                End Try
                ' Copies all cb bytes, trailing NULs included, so tname is only empty when cb is 0
                ' or the copy did not happen; that case gives 304.
                tname = Marshal.PtrToStringAnsi(pBuffer, cb)
                System.Runtime.InteropServices.Marshal.FreeHGlobal(pBuffer)
            Catch ex As Exception
                checkHardware = 303
                MsgBox("Fehler: " & ex.GetType.Name & " / " & ex.Message)
            End Try
            If tname.Length = 0 Then
                checkHardware = 304
            End If
        End SyncLock
    End Function

    ' Devices untersuchen: Analyzer, WiFi etc.
    Friend Function refreshDevices(Optional ByVal onlyCheck As Boolean = False) As Boolean
        ' Re-reads the device list and clock settings and rebuilds the device and clock
        ' drop-downs. The result is True unless a device's value differs from the stored one. With
        ' onlyCheck, the first difference raises valueChanged, closes the device and returns False
        ' at once. Without FTDIok the method returns False before any call.
        Dim i As Integer
        Dim msg As String = "LA: refreshDevices"
        Dim ok As Boolean
        Dim myDev(maxDev) As devices
        OutputDebugString("refreshDevices...")
        ok = True

        If Not FTDIok Then Exit Function

        ' A check already in progress makes this call return True without touching the device.
        If inCheck Then Return ok ' kann bei Mausrad auftreten, da Menü einblendet und ausblendet
        ' The device is closed, then reopened, configured and queried, so maxChannels below comes
        ' from a fresh getHWInfo.
        close()   ' kann, bei Menüpunkt Gerätebereich, zum Absturz führen
        Dim res As Integer
        res = -1
        res = open()

        ' Each of these failures ends the application only when devArr(0).value is non-zero; with
        ' 0 the failure is ignored.
        If Not res = 0 And Not devArr(0).value = 0 Then
            Application.Exit()
        ElseIf res = 0 And devArr(0).value = 0 Then
        End If

        res = configure()
        If Not res = 0 And Not devArr(0).value = 0 Then
            Application.Exit()
        ElseIf res = 0 And devArr(0).value = 0 Then
        End If

        res = getHWInfo()
        If Not res = 0 And Not devArr(0).value = 0 Then
            Application.Exit()
        ElseIf res = 0 And devArr(0).value = 0 Then
        End If

        ' Softwaregerät immer vorhanden, Kanäle hier vorbelegen
        noOfChannelsDefault = 36
        ' maxChannels is the highest channel index, so a device reporting 32 channels gives 31.
        maxChannels = myHWInfo.channel_max - 1
        inCheck = True

        ' backup of current structure
        For i = 0 To maxDev
            ' This copy of devArr is what each newly read value is compared with to detect a
            ' change.
            myDev(i) = devArr(i)
        Next i

        res = -1
        Dim s As String = ""

        SyncLock Me
            ' The count call uses a zero-length buffer. Entries 1 to the smaller of anzDev and
            ' maxDev are then read with a 100-byte buffer, and each call returns that device's
            ' value.
            anzDev = getDevices(0, s, 0)
            For i = 1 To Math.Min(anzDev, maxDev)
                ' nur USB-Geräte abfragen 
                res = getDevices(i, s, 100)
                OutputDebugString("tsbRefreshDevice :  anzDev = " & anzDev.ToString)
                If Not IsNumeric(res) Then
                    res = 1573
                    ErrHandler(res, msg, True, "")
                End If
                devArr(i).value = res
                If IsNothing(s) Then OutputDebugString("String ist leer")
                'Questionmark ist oft in der Klartextbezeichnung integriert
                Dim index0 As Integer = s.IndexOf(Chr(0))
                ' A NUL in the first position means an empty name, which gives 1574 and ends the
                ' application.
                If index0 = 0 Then
                    res = 1574
                    ErrHandler(res, msg, False, "")
                    Application.Exit()
                End If
                devArr(i).name = s.Substring(0, index0)        ' Namen ausschneiden
                OutputDebugString("tsbRefreshDevice : value = " & devArr(i).value.ToString & "name = " & devArr(i).name)

                ' if back value is different => reconfigure
                If myDev(i).value <> devArr(i).value Then
                    ' Without onlyCheck, a changed value only turns the result to False, and the
                    ' loop goes on to store the new list.
                    ok = False
                    If onlyCheck = True Then
                        refreshDevices = ok
                        RaiseEvent valueChanged()
                        close()
                        inCheck = False
                        Exit Function
                    End If
                End If
            Next i
            ' The first listed device becomes the one open uses; it is set before the reopen below
            ' so that the reopen targets it.
            devHandler = devArr(1).value
        End SyncLock

        SyncLock Me
            ' No devices gives 1571, and more than maxDev gives 1572; only otherwise are the names
            ' listed and the first one selected.
            If anzDev = 0 Then

                res = 1571
                ErrHandler(res, msg, True, "")
            ElseIf anzDev > maxDev Then
                res = 1572
                ErrHandler(res, msg, True, "")
            Else
                frmLA.tsbDevice.Items.Clear()
                For i = 1 To anzDev
                    frmLA.tsbDevice.Items.Add(devArr(i).name)
                Next i
                frmLA.tsbDevice.SelectedIndex = 0
            End If

            res = -1
            res = open()

            If Not res = 0 And Not devArr(0).value = 0 Then
                Application.Exit()
            ElseIf res = 0 And devArr(0).value = 0 Then
            End If
        End SyncLock

        OutputDebugString("XXX: " & frmLA.tsbTime.SelectedIndex)
        ' The clock list is rebuilt only while no clock is selected. The external clock uses
        ' parameter list 1 and sets each freq to 1, while the internal clock uses list 0.
        If frmLA.ExternalClockToolStripMenuItem.Checked = True And frmLA.tsbTime.SelectedIndex = -1 Then
            frmLA.ToolStripLabel2.Text = My.Resources.LAStrings.strClock
            res = -1
            s = ""
            frmLA.tsbTime.SelectedIndex = -1
            frmLA.tsbTime.Items.Clear()
            For i = 0 To maxTimes
                timArr(i).freq = 0
                timArr(i).sc = 0
                timArr(i).str = ""
            Next i

            SyncLock Me
                ' Mode 0 returns the number of clock entries; 0 or more than maxTimes ends the
                ' application.
                anzParam = getParams(1, 0, 0, s, 0)

                If anzParam = 0 Then
                    res = 571
                    ErrHandler(res, msg, False, "")
                    Application.Exit()
                ElseIf anzParam > maxTimes Then
                    res = 572
                    ErrHandler(res, msg, False, "")
                    Application.Exit()
                Else

                    Dim index0 As Integer
                    For i = 0 To anzParam - 1
                        timArr(i).str = ""
                        ' Each entry's result is its sample clock value, so a result of 0 or
                        ' below, or one from 2610 to 2613, is treated as failure 573.
                        res = getParams(1, 1, i, s, 100)

                        If res <= 0 Or (res >= 2610 And res <= 2613) Then
                            res = 573
                            ErrHandler(res, msg, False, "")
                            Application.Exit()
                        End If

                        timArr(i).sc = res
                        ' The name needs at least one character before its NUL; otherwise 574 ends
                        ' the application.
                        index0 = s.IndexOf(Chr(0))
                        If index0 >= 1 Then
                            timArr(i).str = s.Substring(0, index0)
                        Else
                            res = 574
                            ErrHandler(res, msg, False, "")
                            Application.Exit()
                        End If

                        ' internFreq ergänzen
                        timArr(i).freq = 1

                        frmLA.tsbTime.Items.Add(timArr(i).str)
                    Next i
                    frmLA.tsbTime.SelectedIndex = 0
                End If
            End SyncLock
        End If


        If frmLA.InternalClockToolStripMenuItem.Checked = True And frmLA.tsbTime.SelectedIndex = -1 Then
            res = -1
            s = ""
            frmLA.tsbTime.SelectedIndex = -1
            frmLA.tsbTime.Items.Clear()

            For i = 0 To maxTimes
                timArr(i).freq = 0
                timArr(i).sc = 0
                timArr(i).str = ""
            Next i

            SyncLock Me
                ' Same sequence as the external clock, but on parameter list 0 and with a
                ' frequency derived from each clock value.
                anzParam = getParams(0, 0, 0, s, 0)
                OutputDebugString("Anzahl Parameter: " & anzParam.ToString)
                If anzParam = 0 Then
                    res = 571
                    ErrHandler(res, msg, False, "")
                    Application.Exit()
                ElseIf anzParam > maxTimes Then
                    res = 572
                    ErrHandler(res, msg, False, "")
                    Application.Exit()
                Else

                    Dim index0 As Integer
                    For i = 0 To anzParam - 1
                        timArr(i).str = ""
                        res = getParams(0, 1, i, s, 100)
                        OutputDebugString("Parameter: " & i.ToString & "= " & s)

                        If res <= 0 Or (res >= 2610 And res <= 2613) Then
                            res = 573
                            ErrHandler(res, msg, False, "")
                            Application.Exit()
                        End If

                        timArr(i).sc = res
                        index0 = s.IndexOf(Chr(0))
                        If index0 >= 1 Then
                            timArr(i).str = s.Substring(0, index0)
                        Else
                            res = 574
                            ErrHandler(res, msg, False, "")
                            Application.Exit()
                        End If

                        ' The frequency is the reciprocal of the entry's sample clock value.
                        timArr(i).freq = 1.0 / timArr(i).sc
                        frmLA.tsbTime.Items.Add(timArr(i).str)

                    Next i
                    frmLA.tsbTime.SelectedIndex = 0
                End If

            End SyncLock
        End If

        SyncLock Me
            ' The device is left closed; refreshForm and inCheck are then set so that a new check
            ' can start.
            res = close()
        End SyncLock

        refreshForm = True
        inCheck = False

        Return ok
    End Function

    ''' <summary>
    ''' Runs when refreshDevices raises valueChanged. Mode A ends startMeasure's loop, and a running
    ''' progress worker is asked to cancel.
    ''' </summary>
    Private Sub LA_valueChanged() Handles MyClass.valueChanged
        Dim msg As String = "LA: valueChanged"

        OutputDebugString("valueChanged...")

        myMode = "A"c
        If frmProgress.BackgroundWorker1.IsBusy Then
            frmProgress.BackgroundWorker1.CancelAsync()
        End If
    End Sub

    ''' <summary>
    ''' Runs the expansion interpreter over the captured buffer when at least one connected line up
    ''' to noOfChannelsDefault is special or multi; otherwise returns 0 without calling it. The call
    ''' receives the current hardware info, the configuration and buffHandle from open, so the
    ''' captured data must already be in that buffer. 231 marks an exception.
    ''' </summary>
    Friend Function interpreterData() As Integer

        Dim i As Integer
        Dim ok As Boolean = False
        Dim msg As String = "LA: interpreterData"
        Dim res As Integer = 0

        For i = 0 To maxChannels
            If i <= noOfChannelsDefault Then
                If (lines(i).special Or lines(i).multi) And lines(i).connected Then
                    ok = True
                End If
            End If
        Next i
        Try
            If ok Then
                res = LAexpdll.la_exp_interprete_data(myHWInfo, myLAConf, buffHandle, 0)
                OutputDebugString("|PC| Interpreter |interpreteData: buffHandle =" & buffHandle.ToString)
            End If
        Catch ex As Exception
            res = 231
            MsgBox("Fehler: " & msg & ex.GetType.Name & " / " & ex.Message)
        End Try
        Return res
    End Function

End Class
