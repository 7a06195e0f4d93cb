' Wraps the native LAexpdll interpreter library for a multi-channel device. It pushes each
' channel's chosen interpreter and its parameter values to the DLL, reads back name, configuration
' and version text, and pulls decoded results into LA_IPInfo arrays. Selections come from
' selInterpreter and interprArr, and reads use buffHandle, myHWInfo and FTDIok. Data reads are
' two-step: a mode 0 call returns a record count, then a mode 1 call fills cx * 45 bytes, which
' are decoded record by record. Failures become ErrBase offsets that are logged through ErrHandler
' or a message box and returned as Int32.
#Region " Imports "

Imports Microsoft.Win32
Imports System.Math
Imports System.Threading
Imports System.Runtime.InteropServices
#End Region


Public Class Interpreter
    ''' <summary>
    ''' Every error code returned below is ErrBase plus a fixed offset, so with 0 the returned value
    ''' is the offset itself. For example, 231 means an exception in a DLL call or during decoding,
    ''' 242 a buffer failure and 244 an empty text buffer in mode 1.
    ''' </summary>
    Friend Const ErrBase As Integer = 0     'Basis der Interpreter-Fehlercodes
    '------------------  IP ---------------'
    Friend interprNo As Integer
    ''' <summary>
    ''' The Win32 OutputDebugString sends text to an attached debugger or debug viewer, so the
    ''' "|PC|" traces below never reach the user interface.
    ''' </summary>
    Declare Sub OutputDebugString Lib "kernel32.dll" Alias "OutputDebugString" (ByVal lpOutputString As String)

#Region "---------IP Info -------------"


    '###############################################################
    ' these functions provide information on available interpreters
    ' and group their parameters
    '------------------------------------------------------------------
    Friend Function setInterpreterNames(ByVal chNo As UInteger) As Int32
        ' Tells the DLL which interpreter number and how many parameters channel chNo uses. A chNo
        ' above noOfChannelsDefault returns at once without any DLL call, so the function's
        ' default result of 0 is returned.
        Dim result As Int32 = ErrBase
        Dim Reference As String
        Reference = "clsInterpreter: setInterpreterNames"
        If chNo > noOfChannelsDefault Then
            Exit Function
        End If
        Try
            Dim iNo As UInt32 = selInterpreter(chNo).selNo
            ' selNo counts from 1 while interprArr is 0-based, hence the minus one. A selNo of 0
            ' would index -1 and end in the Catch with code 231.
            Dim parCount As UInt32 = interprArr(selInterpreter(chNo).selNo - 1).cntPar
            LAexpdll.LA_EXP_setInterpreter(chNo, iNo, parCount)
            If result Then
                ErrHandler(result, Reference, False, "")
                Return result
            End If
            OutputDebugString("|PC| Interpreter | setInterpreterNames | result=" & result.ToString)
        Catch ex As Exception
            result = ErrBase + 231
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Sends every parameter of the channel's selected interpreter to the DLL, one call per
    ''' parameter in index order. It stops at the first nonzero DLL result, which is passed to
    ''' ErrHandler and returned, and parameters after it are not sent.
    ''' </summary>
    Friend Function setInterpreterConfiguration(ByVal chNo As UInteger) As Int32
        Dim result As Int32 = ErrBase
        Dim Reference As String
        Reference = "clsInterpreter: setInterpreterConfiguration"
        If chNo > noOfChannelsDefault Then
            Return result
        End If
        Try
            Dim auswahl As UInt32
            Dim iDescr As interprDescription = interprArr(selInterpreter(chNo).selNo - 1)
            For j As Integer = 0 To iDescr.cntPar - 1
                ' Type 4 parameters take a number typed as free text and parsed by checkLong. All
                ' other types send the index of the chosen text entry.
                If iDescr.par(j).type = 4 Then
                    ' The Long from checkLong is narrowed to UInt32, so a negative or too large
                    ' number throws and the remaining parameters are skipped through the Catch
                    ' with code 231.
                    auswahl = checkLong(selInterpreter(chNo).selFreitext(j))
                Else
                    auswahl = selInterpreter(chNo).selTextNo(j)
                End If
                ' Parameter numbers go to the DLL 1-based (j + 1), together with the channel
                ' chosen for that parameter and the value picked above.
                result = LAexpdll.LA_EXP_setConfiguration(chNo, j + 1, selInterpreter(chNo).selChannelNo(j), auswahl)
                If result Then
                    ErrHandler(result, Reference, False, "")
                    Return result
                End If
            Next
            OutputDebugString("|PC| Interpreter | setInterpreterConfiguration | result=" & result.ToString)
        Catch ex As Exception
            result = ErrBase + 231
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Converts free text to Long, returning 0 for an empty string or any text Long.Parse rejects;
    ''' for example "12" gives 12 and "12a" gives 0.
    ''' </summary>
    Private Function checkLong(ByVal str As String) As Long
        If str = "" Then
            Return 0
        End If
        Try
            checkLong = Long.Parse(str)
        Catch ex As Exception
            checkLong = 0
        End Try
    End Function


    ''' <summary>
    ''' Returns the DLL's date text: the pointer from LA_EXP_GetDLLDate is read as exactly 32 ANSI
    ''' characters and trimmed. If the call throws, a message is shown and an empty string is
    ''' returned.
    ''' </summary>
    Friend Function getInterpreterVersion() As String
        '-------------------------------------------------------
        Dim pString As IntPtr
        Dim result As Int32
        Dim str As String = ""
        Dim Reference As String

        Reference = "modInterpreter: getInterpreterVersion"
        Try
            pString = LAexpdll.LA_EXP_GetDLLDate()
        Catch ex As Exception
            result = ErrBase + 245
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
            Return str
        End Try
        str = Trim(Marshal.PtrToStringAnsi(pString, 32))

        getInterpreterVersion = str
        Return getInterpreterVersion
    End Function


    ''' <summary>
    ''' Fills strBuffer with cb ANSI characters of interpreter name text. Mode 0 makes one call and
    ''' returns the raw DLL result. Mode 1 calls at most twice and maps DLL codes -1, -2, -3 and -4
    ''' to 2610, 2613, 2611 and 2612. When FTDIok is False it returns 0 and leaves strBuffer
    ''' untouched.
    ''' </summary>
    Friend Function getInterpreterNames(ByVal mode As UInt32, _
                                        ByRef strBuffer As String, _
                                        ByVal cb As Int32) As Int32

        Dim pStringBuf As IntPtr
        Dim NoOfTries As Integer
        Dim result As Int32
        Dim Reference As String

        Reference = "Interpreter:getInterpreterNames "
        If Not FTDIok Then
            Exit Function
        End If
        ' Locking on the instance lets only one thread at a time run a name or configuration query
        ' here, so two calls never share the DLL at once.
        SyncLock Me
            result = -1
            ' This early 244 is overwritten by the DLL result once the call runs. The empty-buffer
            ' check after the copy sets 244 again when cb is 0.
            If cb = 0 And mode = 1 Then
                result = ErrBase + 244
            End If
            Try
                ' cb bytes of unmanaged memory receive the text and are freed right after being
                ' copied into strBuffer.
                pStringBuf = Marshal.AllocHGlobal(cb)
                NoOfTries = 0
                Try
                    ' Mode 0 skips the retry loop and the status mapping and jumps straight to
                    ' copying the buffer.
                    If mode = 0 Then
                        result = LAexpdll.LA_EXP_GetInterpreterNames(mode, pStringBuf, cb)
                        GoTo DoSleep
                    End If
                    Do
                        result = LAexpdll.LA_EXP_GetInterpreterNames(mode, pStringBuf, cb)
                        Select Case result
                            Case 0
                            Case -1
                                result = ErrBase + 2610
                                ErrHandler(ErrBase + 2610, Reference, False, "")
                            Case -2
                                result = ErrBase + 2613
                                ErrHandler(ErrBase + 2613, Reference, False, "")
                            Case -3
                                ' -3 is handled as busy, so after a 1 ms pause the loop calls
                                ' again, as it also does after -1. -2 and -4 stop the loop at
                                ' once.
                                result = ErrBase + 2611
                                Thread.Sleep(1)
                            Case -4
                                result = ErrBase + 2612
                                ErrHandler(ErrBase + 2612, Reference, False, "")
                        End Select
                        NoOfTries = NoOfTries + 1
                    Loop Until result = 0 Or NoOfTries = 2 Or result = ErrBase + 2612 Or result = ErrBase + 2613
                    OutputDebugString("|PC| LA | getInterpreterNames result=" & result.ToString)
                Catch ex As Exception
                    result = ErrBase + 241
                    MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
                End Try
DoSleep:
                ' Given a length, PtrToStringAnsi copies all cb characters, trailing zero bytes
                ' included. So strBuffer is empty only when cb is 0.
                strBuffer = Marshal.PtrToStringAnsi(pStringBuf, cb)
                Marshal.FreeHGlobal(pStringBuf)
            Catch ex As Exception
                result = ErrBase + 242
                MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
            End Try
            If strBuffer.Length() = 0 And mode = 1 Then
                result = ErrBase + 244
            End If


            getInterpreterNames = result
        End SyncLock

    End Function

    ''' <summary>
    ''' Same pattern as getInterpreterNames, here for the configuration of interpreter iNum, with
    ''' two buffers: strBuffer receives cb and strBuffer2 receives cb2 ANSI characters. In mode 1,
    ''' either buffer coming back empty makes the result 244.
    ''' </summary>
    Friend Function getInterpreterConfiguration(ByVal iNum As UInt32, _
                                          ByVal mode As UInt32, _
                                         ByRef strBuffer As String, _
                                          ByVal cb As Int32, _
                                          ByRef strBuffer2 As String, _
                                          ByVal cb2 As Int32) As Int32

        Dim pStringBuf As IntPtr
        Dim pStringBuf2 As IntPtr
        Dim NoOfTries As Integer
        Dim result As Int32
        Dim Reference As String

        Reference = "Interpreter:getInterpreterConfiguration "
        If Not FTDIok Then
            Exit Function
        End If
        SyncLock Me
            result = -1
            If cb = 0 And mode = 1 Then
                result = ErrBase + 244
            End If
            Try
                pStringBuf = Marshal.AllocHGlobal(cb)
                ' Both buffers exist before the DLL call, and each is freed right after its text
                ' is copied out.
                pStringBuf2 = Marshal.AllocHGlobal(cb2)
                NoOfTries = 0
                Try
                    If mode = 0 Then
                        result = LAexpdll.LA_EXP_GetConfigurationInfo(iNum, mode, pStringBuf, cb, pStringBuf2, cb2)
                        GoTo DoSleep
                    End If
                    Do
                        result = LAexpdll.LA_EXP_GetConfigurationInfo(iNum, mode, pStringBuf, cb, pStringBuf2, cb2)
                        Select Case result
                            Case 0
                            Case -1
                                result = ErrBase + 2610
                                ErrHandler(ErrBase + 2610, Reference, False, "")
                            Case -2
                                result = ErrBase + 2613
                                ErrHandler(ErrBase + 2613, Reference, False, "")
                            Case -3
                                result = ErrBase + 2611
                                Thread.Sleep(1)
                            Case -4
                                result = ErrBase + 2612
                                ErrHandler(ErrBase + 2612, Reference, False, "")
                        End Select
                        NoOfTries = NoOfTries + 1
                    Loop Until result = 0 Or NoOfTries = 2 Or result = ErrBase + 2612 Or result = ErrBase + 2613
                    OutputDebugString("|PC| LA | getInterpreterNames result=" & result.ToString)
                Catch ex As Exception
                    result = ErrBase + 241
                    MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
                End Try
DoSleep:
                ' Both strings are copied whatever the retry loop returned, so on failure they
                ' hold whatever the DLL left in the buffers.
                strBuffer = Marshal.PtrToStringAnsi(pStringBuf, cb)
                Marshal.FreeHGlobal(pStringBuf)
                strBuffer2 = Marshal.PtrToStringAnsi(pStringBuf2, cb2)
                Marshal.FreeHGlobal(pStringBuf2)
            Catch ex As Exception
                result = ErrBase + 242
                MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
            End Try
            If strBuffer.Length() = 0 And mode = 1 Then
                result = ErrBase + 244
            End If
            If strBuffer2.Length() = 0 And mode = 1 Then
                result = ErrBase + 244
            End If

            getInterpreterConfiguration = result
        End SyncLock

    End Function


    ''' <summary>
    ''' Reads decoded data for the window tMin to tMax in two steps. The mode 0 call returns the
    ''' record count, which is stored in cx. The mode 1 call then fills cx * 45 bytes, and each
    ''' 45-byte record becomes one ipInfo entry. A step that throws sets 231, shows a message and
    ''' lets the later steps still run.
    ''' </summary>
    Friend Function getInterpreterData(ByRef cx As UInt32, _
                                       ByRef ipInfo() As LAexpdll.LA_IPInfo, _
                                       ByVal tMin As UInt32, _
                                       ByVal tMax As UInt32) As UInt32
        '-------------------------------------------------------------------------------------
        ' SECTION 1:    Begin
        '-------------------------------------------------------------------------------------
        Dim buffSize As Int32
        Dim result As Int32 = 0
        Dim Reference As String
        Dim cx2 As Int32 = 0
        Dim cha As Int32
        Dim chrText() As Char
        Dim strText As String
        Dim index1 As Int32
        Dim pData As IntPtr
        Dim buff() As Byte

        Reference = "clsInterpreter: getInterpreterData"
        OutputDebugString("|PC| Interpreter | getInterpreterData: START tMin =" & tMin.ToString & " tMax=" & tMax.ToString)
        Try
            OutputDebugString("PC | LA | getInterpreterData: buffHandle = " & buffHandle.ToString)
            ' The return value of this size query, not buffSize, becomes the record count in cx.
            result = LAexpdll.la_exp_get_data(0, buffSize, buffHandle, tMin, tMax)
            OutputDebugString("|PC| Interpreter |getInterpreterData | buffsize=" & buffSize.ToString)
            buffSize = result
            cx = buffSize
        Catch ex As Exception
            result = ErrBase + 231
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
        End Try
        '-------------------------------------------------------------------------------------
        ' SECTION 1:    End
        '-------------------------------------------------------------------------------------

        buffSize = cx * 45
        '-------------------------------------------------------------------------------------
        ' SECTION 2:    Begin
        '-------------------------------------------------------------------------------------
        pData = Marshal.AllocHGlobal(buffSize)
        Try
            ' Mode 1 passes the count cx and writes the records into pData, which holds cx * 45
            ' bytes.
            result = LAexpdll.la_exp_get_data(1, cx, pData, tMin, tMax)
            OutputDebugString("|PC| Interpreter |getInterpreterData | result=" & result.ToString)
        Catch ex As Exception
            result = ErrBase + 231
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
        End Try

        '-------------------------------------------------------------------------------------
        ' SECTION 3:    Began
        '-------------------------------------------------------------------------------------
        ReDim buff(buffSize)
        Try
            ' buff holds buffSize + 1 bytes while only buffSize are copied, so its last byte stays
            ' 0.
            Marshal.Copy(pData, buff, 0, buffSize)
        Catch ex As Exception
            result = ErrBase + 231
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
        End Try
        '-------------------------------------------------------------------------------------
        ' SECTION 3:    End
        '-------------------------------------------------------------------------------------
        cx2 = 0
        ReDim chrText(33)
        strText = ""
        index1 = 0

        ' ReDim ipInfo(cx) creates cx + 1 elements, and only indexes 0 to cx - 1 are filled by the
        ' loop.
        ReDim ipInfo(cx)
        ' The bound buff.Length - 45 still yields exactly cx records. For cx = 3, buffSize is 135,
        ' buff has 136 bytes, the bound is 91 and cx2 takes 0, 45 and 90.
        For cx2 = 0 To buff.Length - 45 Step 45
            Try

                ' Record layout: byte 0 text, 1 type, 2 color, 3 channel, bytes 4 to 35 a value of
                ' up to 32 characters ending at a zero byte, then nStart in bytes 37 to 40 and
                ' nLength in bytes 41 to 44 as UInt32 in the machine's byte order.
                ipInfo(index1).ipText = buff(cx2)
                ipInfo(index1).ipType = buff(cx2 + 1)
                ipInfo(index1).ipColor = buff(cx2 + 2)
                ipInfo(index1).ipChannel = buff(cx2 + 3)
                cha = 0
                ' At least one character is copied, then copying stops at a zero byte or after 32
                ' characters; the bytes "AB" followed by 0 give cha = 2. chrText is reused across
                ' records, so Substring(0, cha) drops characters left over from a longer earlier
                ' value.
                Do
                    chrText(cha) = Chr(buff(cx2 + 4 + cha))
                    cha += 1
                Loop Until cha = 32 Or buff(cx2 + 4 + cha) = 0
                strText = New String(chrText)

                strText = strText.Substring(0, cha)   'remove extra blank
                ipInfo(index1).ipValue = strText
                '
                ipInfo(index1).nStart = BitConverter.ToUInt32(buff, cx2 + 37)
                ipInfo(index1).nLength = BitConverter.ToUInt32(buff, cx2 + 41)
                index1 = index1 + 1
            Catch ex As Exception
                result = ErrBase + 231
                MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
            End Try
        Next

        ' The unmanaged buffer is freed after the loop even when single records failed, since each
        ' failure is caught inside the loop.
        Marshal.FreeHGlobal(pData)
        OutputDebugString("|PC| Interpreter | getInterpreterData: ENDE tMin =" & tMin.ToString & " tMax=" & tMax.ToString)
        getInterpreterData = result

    End Function

    ''' <summary>
    ''' First half of the multi-data read. The mode 0 call of la_exp_get_multi_data, given the
    ''' channel, the time window and the multiStart to multiEnd range, returns the record count,
    ''' which is stored in cx. A zero pointer stands in for the data buffer and ipInfo is not
    ''' touched. getMultiData1 sizes its buffer from this cx, so this function runs first.
    ''' </summary>
    Friend Function getMultiData0(ByRef cx As UInteger, _
                                       ByRef ipInfo() As LAexpdll.LA_IPInfo, _
                                       ByVal tMin As UInt32, _
                                       ByVal tMax As UInt32, _
                                       ByVal chNo As Int32, _
                                       ByVal multiStart As Int32, _
                                       ByVal multiEnd As Int32) As UInteger
        Dim buffSize As Int32
        Dim Reference As String
        Dim result As Int32 = 0
        Dim pinfo As New IntPtr
        Reference = "clsInterpreter: getMultiData0"
        OutputDebugString("|PC| Interpreter | getMultiData0: START tMin =" & tMin.ToString & " tMax=" & tMax.ToString)
        Try
            result = LAexpdll.la_exp_get_multi_data(myHWInfo, buffHandle, 0, chNo, tMin, tMax, _
                                                 multiStart, multiEnd, pinfo)
            OutputDebugString("|PC| Interpreter |getMultiData0 | buffsize=" & buffSize.ToString)
            buffSize = result
            cx = buffSize
        Catch ex As Exception
            result = ErrBase + 231
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
        End Try
        getMultiData0 = result
    End Function

    ''' <summary>
    ''' Second half of the multi-data read. It allocates cx * 45 bytes using the count from
    ''' getMultiData0, and the mode 1 call fills them. The records are then decoded into ipInfo with
    ''' the same layout, text handling and per-record error handling as getInterpreterData.
    ''' </summary>
    Friend Function getMultiData1(ByRef cx As UInteger, _
                                       ByRef ipInfo() As LAexpdll.LA_IPInfo, _
                                       ByVal tMin As UInt32, _
                                       ByVal tMax As UInt32, _
                                       ByVal chNo As Int32, _
                                       ByVal multiStart As Int32, _
                                       ByVal multiEnd As Int32) As UInteger
        Dim result As Int32 = 0
        Dim buffSize As Int32
        Dim Reference As String
        Dim cx2 As Int32 = 0
        Dim cha As Int32
        Dim chrText() As Char
        Dim strText As String
        Dim index1 As Int32
        Dim pData As IntPtr
        Dim buff() As Byte

        Reference = "clsInterpreter: getMultiData1"
        '-------------------------------------------------------------------------------------
        ' SECTION 1:    Begin
        '-------------------------------------------------------------------------------------
        buffSize = cx * 45
        '-------------------------------------------------------------------------------------
        ' SECTION 2:    Begin
        '-------------------------------------------------------------------------------------
        pData = Marshal.AllocHGlobal(buffSize)
        Try
            ' Mode 1 writes the records for the same channel, window and range into pData, which
            ' holds cx * 45 bytes.
            result = LAexpdll.la_exp_get_multi_data(myHWInfo, buffHandle, 1, _
                                                        chNo, tMin, tMax, multiStart, multiEnd, pData)
            OutputDebugString("|PC| Interpreter |getMultiData1 | result=" & result.ToString)
        Catch ex As Exception
            result = ErrBase + 231
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
        End Try

        '-------------------------------------------------------------------------------------
        ' SECTION 3:    Began
        '-------------------------------------------------------------------------------------
        ReDim buff(buffSize)
        Try
            Marshal.Copy(pData, buff, 0, buffSize)
        Catch ex As Exception
            result = ErrBase + 231
            MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
        End Try
        '-------------------------------------------------------------------------------------
        ' SECTION 3:    End
        '-------------------------------------------------------------------------------------
        cx2 = 0
        ReDim chrText(33)
        strText = ""
        index1 = 0

        ReDim ipInfo(cx)
        ' For cx = 2 the buffer is 91 bytes, the bound is 46 and cx2 takes 0 and 45, so exactly
        ' two records are decoded.
        For cx2 = 0 To buff.Length - 45 Step 45
            Try

                ipInfo(index1).ipText = buff(cx2)
                ipInfo(index1).ipType = buff(cx2 + 1)
                ipInfo(index1).ipColor = buff(cx2 + 2)
                ipInfo(index1).ipChannel = buff(cx2 + 3)
                cha = 0
                Do
                    chrText(cha) = Chr(buff(cx2 + 4 + cha))
                    cha += 1
                Loop Until cha = 32 Or buff(cx2 + 4 + cha) = 0
                strText = New String(chrText)

                strText = strText.Substring(0, cha)   'remove extra blank
                ipInfo(index1).ipValue = strText
                '
                ipInfo(index1).nStart = BitConverter.ToUInt32(buff, cx2 + 37)
                ipInfo(index1).nLength = BitConverter.ToUInt32(buff, cx2 + 41)
                ' index1 advances only after a record decodes completely, so a failed record's
                ' slot is reused by the next one.
                index1 = index1 + 1
            Catch ex As Exception
                result = ErrBase + 231
                MsgBox("Fehler: " & Reference & ex.GetType.Name & " / " & ex.Message)
            End Try
        Next

        ' The buffer is released after decoding whatever the per-record results were, and the last
        ' result or error code is returned.
        Marshal.FreeHGlobal(pData)
        OutputDebugString("|PC| Interpreter | getMultiData1: ENDE tMin =" & tMin.ToString & " tMax=" & tMax.ToString)
        getMultiData1 = result


    End Function

#End Region
End Class
