' Fills the two cursor readout columns and paints the time ruler and the binary signal traces of
' the logic-analyser form. All three methods work on the same scroll mapping: a row control named
' with suffix k shows channel k + VScrollBar1.Value. Per-channel flags (connected, multi, special,
' signal) come from ModLA.lines. paintBinary draws each visible row of LA.logiData from x = 0 by
' adding up entry lengths in pixels. refreshC1C2 repeats that walk, divides the pixel positions by
' myZoom to turn them into times, and writes the value found under each trigger cursor into the
' tbC1_/tbC2_ boxes.
Imports System.ComponentModel
Imports Microsoft
Imports VB = Microsoft.VisualBasic

Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' refreshC1C2
    ''' </summary>
    ''' <param name="lngPos1">starting position for cursor 1</param>
    ''' <param name="lngPos2">starting position for cursor 2</param>
    Private Sub refreshC1C2(ByVal lngPos1 As Long, ByVal lngPos2 As Long)
        ' The whole refresh runs while holding the lock on myLA, so any other code that locks the
        ' same object waits until both cursor columns have been filled.
        SyncLock myLA
            Dim cControl As Control
            Dim myChannel As Integer
            Dim myIpValue, strLogValue, msg As String
            Dim offset As Integer
            Dim lngLastChannel() As Boolean
            Dim lngLastChannel2() As Boolean
            Dim ind As Integer
            Dim n As Long
            Dim len As Integer
            Dim lngTime As Long
            Dim intLastChannel As Integer
            Dim lngStart As Long
            Dim myName As String

            strLogValue = ""
            'Funktionsname für Fehlermeldung
            msg = "frmLA: refreshC1C2"

            ' ReDim takes an upper bound, so each array has maximumNumberOfChannels + 1 entries. A
            ' flag marks that a channel's box has already been written for that cursor, so only
            ' the first matching segment of a channel sets its text.
            ReDim lngLastChannel(ModLA.maximumNumberOfChannels)
            ReDim lngLastChannel2(ModLA.maximumNumberOfChannels)

            'Offset für erste Zeile in Bildschirmausgabe
            offset = VScrollBar1.Value
            'last Channel preset
            intLastChannel = -1

            ' Running pixel positions always start from zero here, whatever the caller passed in.
            lngPos1 = 0
            lngPos2 = 0

            'Letzten Kanal merken, da u.U. bei langen Signalen ein neues Rechteck gebildet werden muss

            For n = 0 To maximumNumberOfChannels - 1
                lngLastChannel(n) = False
                lngLastChannel2(n) = False
            Next n


            'Werte der logischen Messung auf X-Achse positionieren
            For n = 0 To LA.anzLogiData - 1
                'definitive Kanalnummer bestimmen
                myChannel = lines(LA.logiData(n).channel).signal

                'nur sichtbare logische Kanäle anzeigen, analoge (5) Kanäle unterdrücken
                If myChannel <= ModLA.noOfChannelsDefault AndAlso Not lines(myChannel).multi And Not lines(myChannel).special And lines(myChannel).connected Then

                    ' Positions add up only across consecutive entries of the same channel. A
                    ' change of channel restarts at x = 0, which matches paintBinary starting
                    ' every row at pstart = 0.
                    If intLastChannel <> myChannel Then
                        'es wird zurückgesprungen, also bei einem neuen Kanal starten
                        lngPos1 = 0
                        lngPos2 = 0
                    End If

                    ' The entry length is in screen pixels: the hit tests below divide it by
                    ' myZoom, and paintBinary draws it unscaled.
                    len = LA.logiData(n).len
                    'logischen Wert in String umwandeln

                    Select Case LA.logiData(n).value
                        ' Values 1 and 2 show as 0 and 1, and the three undetermined states show
                        ' "-". Any other value leaves strLogValue as it was for the previous
                        ' entry.
                        Case 1 : strLogValue = "0"
                        Case 2 : strLogValue = "1"
                        Case 3 : strLogValue = "-"
                        Case 4 : strLogValue = "-"
                        Case 5 : strLogValue = "-"
                    End Select

                    'einzutragendes Zeichen bestimmen für Cursor 1

                    If (ModLA.myTrigg1Pos >= LA.tMin + lngPos1 / ModLA.myZoom And ModLA.myTrigg1Pos < LA.tMin + (lngPos1 + len) / ModLA.myZoom) And Not lngLastChannel(myChannel) Then
                        ' Reached when cursor 1 falls inside this segment's time window [tMin +
                        ' pos/zoom, tMin + (pos+len)/zoom). Example: tMin = 100, zoom = 2, pos =
                        ' 40, len = 20 gives [120, 130), so a cursor at 125 hits and one at 130
                        ' goes to the next segment.
                        For Each cControl In Me.TableLayoutPanel1.Controls
                            If TypeOf cControl Is TextBox Then
                                ' The cursor boxes are named tbC1_<row>. Row plus scroll offset
                                ' gives the channel shown, and rows that map at or beyond
                                ' noOfChannelsDefault are skipped.
                                If cControl.Name.Substring(0, 5) = "tbC1_" Then
                                    myName = cControl.Name.Substring(5)
                                    If IsNumeric(myName) Then
                                        'Position der Zeile in der Darstellung berechnen
                                        ind = CInt(myName) + offset
                                        If ind <= ModLA.noOfChannelsDefault - 1 Then
                                            If ind = myChannel Then
                                                ' Marking the channel stops later segments of the
                                                ' same channel from overwriting this value.
                                                lngLastChannel(myChannel) = True
                                                cControl.Text = strLogValue
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next

                    End If

                    'einzutragendes Zeichen bestimmen für Cursor 2

                    If (ModLA.myTrigg2Pos >= LA.tMin + lngPos2 / ModLA.myZoom And ModLA.myTrigg2Pos < LA.tMin + (lngPos2 + len) / ModLA.myZoom) And Not lngLastChannel2(myChannel) Then
                        ' Same search for cursor 2, which has its own running position and its own
                        ' flags, so the two cursors are resolved independently within one pass.
                        For Each cControl In Me.TableLayoutPanel1.Controls
                            If TypeOf cControl Is TextBox Then
                                If cControl.Name.Substring(0, 5) = "tbC2_" Then
                                    'Position der Zeile in der Darstellung berechnen
                                    myName = cControl.Name.Substring(5)
                                    If IsNumeric(myName) Then
                                        ind = CInt(myName) + offset
                                        If ind <= ModLA.noOfChannelsDefault - 1 Then
                                            If ind = myChannel Then
                                                lngLastChannel2(myChannel) = True
                                                cControl.Text = strLogValue
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Both positions advance by the segment width so that the next entry of this
                    ' channel starts where this one ended.
                    lngPos1 += len
                    lngPos2 += len

                    ' Remembered so the next entry can tell whether a new channel has begun.
                    intLastChannel = myChannel
                End If
            Next n

            'Text bei nicht im Bild befindlichen Cursorn löschen
            For n = 0 To maximumNumberOfChannels - 1
                ' Flags are cleared so the block-analysis pass below can write into boxes that the
                ' logical pass already filled.
                lngLastChannel(n) = False
                lngLastChannel2(n) = False
            Next

            For n = 0 To maximumNumberOfChannels
                ' Connected special channels get both cursor boxes emptied here. Because this runs
                ' before the analysis loop, those rows end up showing only an analysis value, or
                ' nothing if no analysis block covers the cursor.
                If n <= ModLA.noOfChannelsDefault And lines(n).connected And lines(n).special Then

                    For Each cControl In TableLayoutPanel1.Controls
                        If TypeOf cControl Is TextBox Then
                            If cControl.Name.Substring(0, 5) = "tbC1_" Then
                                myName = cControl.Name.Substring(5)
                                If IsNumeric(myName) Then
                                    'Position der Zeile in der Darstellung berechnen
                                    ind = CInt(myName) + offset
                                    If ind <= ModLA.noOfChannelsDefault - 1 Then
                                        If ind = n Then
                                            cControl.Text = ""
                                        End If
                                    End If
                                End If
                            End If

                        End If
                    Next
                    For Each cControl In TableLayoutPanel1.Controls
                        If TypeOf cControl Is TextBox Then
                            If cControl.Name.Substring(0, 5) = "tbC2_" Then
                                myName = cControl.Name.Substring(5)
                                If IsNumeric(myName) Then
                                    'Position der Zeile in der Darstellung berechnen
                                    ind = CInt(myName) + offset
                                    If ind <= ModLA.noOfChannelsDefault - 1 Then
                                        If ind = n Then
                                            cControl.Text = ""
                                        End If
                                    End If
                                End If
                            End If

                        End If
                    Next
                End If
            Next n

            'Zeitachse für die Werte der Analysen auf X-Achse übertragen (Blockanalysen)

            'Werte auf X-Achse positionieren

            For n = 0 To LA.anzIpInfo - 1
                'definitive Kanalnummer bestimmen
                myChannel = lines(LA.ipInfo(n).ipChannel).signal
                'Defaultwert für Ergebnis
                myIpValue = ""

                ' intLastChannel still holds the last channel from the logical pass. The hit tests
                ' in this loop use lngStart rather than lngPos1/lngPos2.
                If intLastChannel <> myChannel Then
                    'es wird zurückgesprungen, also bei einem neuen Kanal starten
                    lngPos1 = 0
                    lngPos2 = 0
                End If

                lngStart = LA.ipInfo(n).nStart
                len = LA.ipInfo(n).nLength
                myIpValue = LA.ipInfo(n).ipValue

                ' The block is clipped to the displayed range tMin..tMax, and lngStart becomes
                ' relative to tMin.
                lngTime = len
                'Anzuzeigende Länge einstellen für Länge

                If lngStart < LA.tMin Then
                    ' The block begins left of the view, so only the part after tMin counts.
                    ' Example: tMin = 100, start = 80, len = 50 gives a length of 30 and a
                    ' relative start of 0, i.e. the window [100, 130).
                    lngTime = lngStart - LA.tMin + len
                    lngStart = 0
                ElseIf lngStart >= LA.tMin And lngStart + len < LA.tMax Then    'vollständig ausgegeben
                    ' The block lies fully inside the view, so its length is unchanged and only
                    ' the start is shifted.
                    lngTime = len
                    lngStart = lngStart - LA.tMin
                ElseIf lngStart + len >= LA.tMax Then    'nur angegangen
                    ' The block runs past tMax and is cut at tMax. Example: tMin = 100, tMax =
                    ' 200, start = 150, len = 80 gives a length of 50 and a relative start of 50,
                    ' i.e. [150, 200).
                    lngTime = LA.tMax - lngStart
                    lngStart = lngStart - LA.tMin
                End If

                len = lngTime

                ' Unlike the logical pass, analysis windows are already in time units, so no
                ' division by myZoom is applied.
                If ModLA.myTrigg1Pos >= LA.tMin + lngStart And ModLA.myTrigg1Pos < LA.tMin + (lngStart + len) And Not lngLastChannel(myChannel) Then
                    For Each cControl In Me.TableLayoutPanel1.Controls
                        If TypeOf cControl Is TextBox Then
                            If cControl.Name.Substring(0, 5) = "tbC1_" Then
                                'Position der Zeile in der Darstellung berechnen
                                myName = cControl.Name.Substring(5)
                                If IsNumeric(myName) Then
                                    ind = CInt(myName) + offset
                                    If ind <= ModLA.noOfChannelsDefault - 1 Then
                                        If ind = myChannel Then
                                            ' As in the logical pass, the first block covering the
                                            ' cursor wins for its channel.
                                            lngLastChannel(myChannel) = True
                                            cControl.Text = myIpValue
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Next

                End If

                If ModLA.myTrigg2Pos >= LA.tMin + lngStart And ModLA.myTrigg2Pos < LA.tMin + (lngStart + len) And Not lngLastChannel2(myChannel) Then
                    For Each cControl In Me.TableLayoutPanel1.Controls
                        If TypeOf cControl Is TextBox Then
                            If cControl.Name.Substring(0, 5) = "tbC2_" Then
                                'Position der Zeile in der Darstellung berechnen
                                myName = cControl.Name.Substring(5)
                                If IsNumeric(myName) Then
                                    ind = CInt(myName) + offset
                                    If ind <= ModLA.noOfChannelsDefault - 1 Then
                                        If ind = myChannel Then
                                            lngLastChannel2(myChannel) = True
                                            cControl.Text = myIpValue
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Next

                End If


                ' These sums are not read by the hit tests above.
                lngPos1 = lngPos1 + lngStart + len
                lngPos2 = lngPos2 + lngStart + len


                intLastChannel = myChannel
            Next n

        End SyncLock
    End Sub

    '--------------------------------------------------------------------------------
    ' paintLineal          Paint the axis for time and channels
    '--------------------------------------------------------------------------------
    Private Sub paintLineal(ByVal gr As Graphics)

        '
        ' Local Variables
        '
        Dim cControl As Control
        ' Function name prefixed to any error message shown by the handlers below.
        Dim msg As String = "frmLA : paintLineal"
        Dim offset As Integer
        Dim myFont As Font = New Font("Arial", 7)
        Dim i As Integer
        Dim lngTime As Long
        Dim zeitWert As String
        Dim segmentL As Integer         ' Pixel between large ticks
        Dim xPos As Single = 0         ' Current position on screen
        Dim yPos As Single = 0

        ' Large ticks and their time labels are drawn every 128 pixels across myScreenLen.
        segmentL = 128

        '
        ' Zeitraum definieren
        '

        If Not (myMode = "S" Or myMode = "C" Or myMode = "A") Then
            ' Only in modes S, C and A does the axis keep its start time and trigger shift;
            ' otherwise labels count from 0.
            LA.tMin = 0
            myTriggPos = 0
        End If

        '
        ' Achse oben zeichnen
        '
        If myColour = "bl" Then
            ' The colour scheme "bl" draws in white; every other value draws in black.
            gr.DrawLine(Pens.White, 0, yPos + 7, myScreenLen, yPos + 7)
            For xPos = 0 To myScreenLen Step segmentL
                gr.DrawLine(Pens.White, xPos, yPos, xPos, yPos + 15)

                ' TEXT auf X-Achse ausgeben

                ' 1. Bestimme den Zeitwert für diese XPos
                lngTime = CLng(LA.tMin + xPos / myZoom - myTriggPos)
                ' Label time is tMin + x/zoom - triggPos. Example: tMin = 1000, zoom = 0.5,
                ' triggPos = 1200, x = 256 gives 312, which computeTime formats.
                zeitWert = computeTime(lngTime)

                gr.DrawString(zeitWert, myFont, Brushes.White, xPos, yPos + 10)
            Next

        Else
            ' Same ruler in black for all colour schemes other than "bl".
            gr.DrawLine(Pens.Black, 0, yPos + 7, myScreenLen, yPos + 7)
            For xPos = 0 To myScreenLen Step segmentL
                gr.DrawLine(Pens.Black, xPos, yPos, xPos, yPos + 15)

                ' 1. Bestimme den Zeitwert für diese XPos
                lngTime = CLng(LA.tMin + xPos / myZoom - myTriggPos)
                zeitWert = computeTime(lngTime)


                gr.DrawString(zeitWert, myFont, Brushes.Black, xPos, yPos + 10)
            Next

        End If

        'erste anzuzeigende Zeile bestimmen
        offset = VScrollBar1.Value

        Try

            ' For channel i, the controls to match carry suffix i - offset, so the first control
            ' row shows the channel at the scroll offset.
            For i = 0 To maxChannelsDefault
                For Each cControl In Me.TableLayoutPanel1.Controls
                    Select Case cControl.Name
                        'zuerst Beschriftung der Zeilen
                        Case "tbCh_" + (i - offset).ToString
                            If ModLA.lines(i).connected Then
                                cControl.Text = ModLA.lines(i).description

                                ' A control is shown only if its bottom edge lies more than 20
                                ' pixels above the horizontal scrollbar's bottom, measured
                                ' relative to Panel0's top. This keeps rows below the drawing area
                                ' hidden.
                                If cControl.Top + cControl.Height < HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20 Then
                                    cControl.Visible = True
                                Else
                                    cControl.Visible = False
                                End If
                            Else
                                cControl.Visible = False
                            End If

                        Case "tbC1_" + (i - offset).ToString
                            If ModLA.lines(i).connected Then

                                If cControl.Top + cControl.Height < HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20 Then
                                    cControl.Visible = True
                                Else
                                    cControl.Visible = False
                                End If

                            Else
                                cControl.Visible = False
                            End If

                        Case "tbC2_" + (i - offset).ToString
                            If ModLA.lines(i).connected Then

                                If cControl.Top + cControl.Height < HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20 Then
                                    cControl.Visible = True
                                Else
                                    cControl.Visible = False
                                End If

                            Else
                                cControl.Visible = False

                            End If

                        Case "pbTR1_" + (i - offset).ToString

                            ' Trace picture boxes appear only for plain logical channels:
                            ' connected, not multi and not special.
                            If ModLA.lines(i).connected And Not ModLA.lines(i).multi And Not ModLA.lines(i).special Then

                                If cControl.Top + cControl.Height < HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20 Then
                                    cControl.Visible = True
                                Else
                                    cControl.Visible = False
                                End If

                            Else
                                cControl.Visible = False

                            End If

                        Case "pbTR2_" + (i - offset).ToString

                            If ModLA.lines(i).connected And Not ModLA.lines(i).multi And Not ModLA.lines(i).special Then

                                If cControl.Top + cControl.Height < HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20 Then
                                    cControl.Visible = True
                                Else
                                    cControl.Visible = False
                                End If

                            Else
                                cControl.Visible = False

                            End If

                    End Select

                Next
            Next i
        Catch ex As Exception
            ' An error is reported and painting continues with the font release and the hiding
            ' pass.
            MsgBox("Fehler: " & msg & ex.GetType().Name & " / " & ex.Message)
        End Try
        ' The font is only needed for the ruler labels, so it is released before the row-hiding
        ' pass.
        myFont.Dispose()

        Try


            ' Rows beyond maxChannelsDefault up to maximumNumberOfChannels always have all five of
            ' their controls hidden.
            For i = maxChannelsDefault + 1 To maximumNumberOfChannels

                For Each cControl In Me.TableLayoutPanel1.Controls
                    Select Case cControl.Name
                        'zuerst Beschriftung der Zeilen
                        Case "tbCh_" + (i - offset).ToString

                            cControl.Visible = False

                        Case "tbC1_" + (i - offset).ToString

                            cControl.Visible = False


                        Case "tbC2_" + (i - offset).ToString

                            cControl.Visible = False


                        Case "pbTR1_" + (i - offset).ToString


                            cControl.Visible = False

                        Case "pbTR2_" + (i - offset).ToString


                            cControl.Visible = False


                    End Select


                Next
            Next i
        Catch ex As Exception
            MsgBox("Fehler: " & msg & ex.GetType().Name & " / " & ex.Message)
            Exit Sub
        End Try
    End Sub


    '--------------------------------------------------------------------------------
    ' paintBinary			Paints the rows of binary data onto screen 
    '--------------------------------------------------------------------------------
    Private Sub paintBinary(ByVal gr As Graphics)

        '
        ' Local Variables
        '
        Dim err_nr As Integer = 0
        Dim msg As String = "frmLA : paintBinary"
        Dim g_start As DateTime = Now
        Dim g_end As TimeSpan
        Dim ii As Integer
        Dim l_signal, iChannel As Integer
        Dim ipos As Long
        Dim len As Integer
        Dim pstart As Single = 0         ' Current position on screen
        Dim py As Single
        Dim pDeltaY As Single = 30      ' Distanz zur nächsten Linie
        Dim value, OldVal As Integer
        Dim myPen As System.Drawing.Pen

        'first visible line for offset
        Dim offset As Integer

        'Offset for scrolling
        offset = VScrollBar1.Value

        '
        ' Ermittle jede Zeile
        '

        Dim OldChannel As Integer
        ' -1 matches no row, so the first drawn row is treated as a new channel.
        OldChannel = -1
        Try
            ' Each row scans all of LA.logiData and keeps only entries whose channel equals the
            ' row's signal number.
            For ii = 0 To maxChannelsDefault
                'Display only logical channels up to noOfChannelsDefault
                If ii <= ModLA.noOfChannelsDefault Then
                    '
                    ' Abarbeiten aller logischen Daten nach Channel
                    '
                    'naechsten Satz finden
                    For ipos = 0 To LA.anzLogiData - 1
                        ' Entries are matched to the row through lines(ii).signal, the same
                        ' channel remapping that refreshC1C2 uses.
                        If lines(ii).signal = LA.logiData(ipos).channel Then
                            l_signal = lines(ii).signal
                            If Not lines(ii).multi And Not lines(ii).special And lines(ii).connected Then

                                'ii auf Zeile umrechnen
                                iChannel = LA.logiData(ipos).channel
                                'so viele Zeilen ausgeben, wie Channels definiert sind.
                                If ii <= noOfChannelsDefault And ii >= offset Then
                                    ' A new row restarts x at 0. Rows scrolled above offset are
                                    ' skipped, and the row's y centre is 30 + (row - offset) * 20.
                                    ' Example: ii = 5, offset = 2 gives py = 90. A row whose py +
                                    ' 6 reaches the scrollbar limit is not drawn.
                                    If OldChannel <> ii Then
                                        'neuer Channel, Initialisieren für den Fall log=default
                                        pstart = 0
                                    End If

                                    'y-Startposition errechnen (30 Pixel von oben)
                                    py = 30 + (ii - offset) * 20

                                    'logisches Signal ausgeben
                                    If py + 6 < HScrollBar1.Top + HScrollBar1.Height - Panel0.Top - 20 Then

                                        'Signallänge komplett ausgeben
                                        len = LA.logiData(ipos).len
                                        ' Wert ?
                                        value = LA.logiData(ipos).value

                                        'Prüfe auf Aenderung, nur wenn aenderung dann horiz.
                                        If OldChannel <> ii Then
                                            'first time here --> make sure that we draw a vertical line
                                            OldVal = value
                                        End If
                                        ' An edge is drawn at the segment start only when the
                                        ' value changed and the segment has width. The first entry
                                        ' of a row copies its own value into OldVal, so no edge
                                        ' appears at x = 0.
                                        If OldVal <> value AndAlso len <> 0 Then
                                            gr.DrawLine(ModLA.myPen(iChannel), pstart, py - 6, pstart, py + 6)
                                        End If

                                        ' A separate pen is used so that changing widths never
                                        ' alters the shared ModLA.myPen for this channel.
                                        myPen = New System.Drawing.Pen(ModLA.myPen(iChannel).Color)
                                        Select Case value
                                            Case 1
                                                'vert. Linie auf 0
                                                gr.DrawLine(ModLA.myPen(iChannel), pstart, py + 6, pstart + len, py + 6)
                                            Case 2
                                                'vert. Linie auf 1
                                                gr.DrawLine(ModLA.myPen(iChannel), pstart, py - 6, pstart + len, py - 6)

                                            ' A 12-pixel band centred on the row covers both
                                            ' levels in the channel colour.
                                            Case 3
                                                ' dicke vert.Linie auf 0.5
                                                myPen.Width = "12"
                                                gr.DrawLine(myPen, pstart, py, pstart + len, py)
                                                myPen.Width = "1"

                                            ' Two bands: a 7-pixel dark band centred 3 pixels
                                            ' above the row centre, and a 6-pixel band in the
                                            ' light colour centred 4 pixels below it.
                                            Case 4
                                                ' dicke vert.Linie auf 0.5-0.3   (dark color)
                                                myPen.Width = "7"
                                                gr.DrawLine(myPen, pstart, py - 3, pstart + len, py - 3)
                                                'hellere Linie (light color 0.3-0.4)
                                                myPen.Dispose()
                                                myPen = New System.Drawing.Pen(ModLA.myLightPen(iChannel).Color)
                                                myPen.Width = "6"
                                                gr.DrawLine(myPen, pstart, py + 4, pstart + len, py + 4)
                                                myPen.Width = "1"


                                            ' The mirror of value 4: a 6-pixel dark band below the
                                            ' centre, then a 7-pixel light band above it.
                                            Case 5
                                                ' dicke vert.Linie auf 0.5
                                                myPen.Width = "6"
                                                gr.DrawLine(myPen, pstart, py + 4, pstart + len, py + 4)
                                                'hellere Linie (light color 0.3-0.4)
                                                myPen.Dispose()
                                                myPen = New System.Drawing.Pen(ModLA.myLightPen(iChannel).Color)
                                                myPen.Width = "7"
                                                gr.DrawLine(myPen, pstart, py - 3, pstart + len, py - 3)
                                                myPen.Width = "1"


                                            Case Else
                                                ' Any value outside 1..5 is reported through
                                                ' ErrHandler with code 523 and draws nothing for
                                                ' this segment.
                                                err_nr = 523
                                                ErrHandler(err_nr, msg, False, "")
                                        End Select
                                        ' The pen replaced in cases 4 and 5 was already disposed,
                                        ' so this releases whichever pen is current.
                                        myPen.Dispose()

                                    End If 'py + 6


                                    ' The x position advances even when the row lies below the
                                    ' drawing area. This keeps each segment's start equal to the
                                    ' sum of the earlier lengths in that row, which refreshC1C2
                                    ' relies on.
                                    pstart = pstart + len
                                    OldChannel = ii
                                    OldVal = value
                                End If 'ii<noOfChannelsDefault
                            End If 'select single channel
                        End If 'ii = ...channel
                    Next 'ipos
                End If
            Next 'ii


        Catch ex As Exception
            ' Any exception ends the remaining rows and is shown in a message box.
            MsgBox(msg & ": " & ex.GetType().Name & " / " & ex.Message & "(" & 0 & ")")
        End Try
        g_end = Now().Subtract(g_start)
    End Sub

End Class
