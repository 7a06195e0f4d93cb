' Writes logic analyzer data out in three forms: a DataTable as an XSD schema file plus an XML
' data file, the channel grid as an Excel workbook through COM automation, and the current
' configuration as a plain text file with one value per line. Each function returns an integer
' status code: 0 on success, 140 for an empty file name, and higher codes for the step that
' failed. The XML and config writers show a message box for each exception they catch. The config
' file has no labels, so its line order is its only structure.
Imports System.IO

Partial Module ModLA

#Region "File handling"

    ''' <summary>
    ''' Returns 0 on success, 140 when either name is empty, or 146 when writing fails. The schema
    ''' goes to its own file because WriteXml on a stream writes rows only and no schema.
    ''' </summary>
    Friend Function SaveFileXML(ByVal fnXsd As String, ByVal fnXml As String, ByVal chData As System.Data.DataTable) As Integer
        Dim msgToUser As String = "modLA:SaveFileXML "

        Dim fs_xsd As FileStream
        Dim fs_xml As FileStream

        SaveFileXML = -1
        If (fnXsd = "") Or (fnXml = "") Then
            SaveFileXML = 140
            Exit Function
        End If
        ' FileMode.Create truncates existing files. Both streams are opened before the Try, so a
        ' failure while opening one of them is not turned into a status code here.
        fs_xsd = New FileStream(fnXsd, FileMode.Create, FileAccess.Write)
        fs_xml = New FileStream(fnXml, FileMode.Create, FileAccess.Write)
        Try
            chData.WriteXmlSchema(fs_xsd)
            fs_xsd.Flush()
            fs_xsd.Close()

            chData.WriteXml(fs_xml)
            fs_xml.Flush()
            fs_xml.Close()
            SaveFileXML = 0
        Catch ex As Exception
            SaveFileXML = 146
            MsgBox("Fehler: " & msgToUser & ex.GetType.Name & " / " & ex.Message)
            fs_xsd.Close()
            fs_xml.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 when Excel cannot be started or, under On Error Resume Next, when any later step
    ''' failed; otherwise 0.
    ''' </summary>
    Friend Function SaveFileEXCEL(ByVal fn As String, ByVal chData As System.Data.DataTable) As Integer
        On Error Resume Next
        Dim o As Object
        ' This object only tests whether Excel can start. The workbook is built on the separate
        ' instance created below.
        o = CreateObject("Excel.Application")
        If (Err.Number = 0) And Not (o Is Nothing) Then
            ' Start Excel and get Application object
            Dim myExcel As Microsoft.Office.Interop.Excel.Application
            myExcel = New Microsoft.Office.Interop.Excel.ApplicationClass

            'Get a new workbook.
            Dim oWb As Microsoft.Office.Interop.Excel.Workbook
            oWb = myExcel.Workbooks.Add()
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
            oSheet = oWb.ActiveSheet

            'Add table headers going cell by cell
            Dim myColumn As DataGridViewColumn
            Dim myRow As DataGridViewRow
            Dim iCol As Integer
            Dim iRow As Integer

            ' iCol starts at 0 as an Integer default, so the headers fill row 1 from column 1.
            ' Cells on the application object addresses the active sheet.
            For Each myColumn In frmLA.dgvChannels.Columns
                iCol = iCol + 1
                myExcel.Cells(1, iCol) = myColumn.HeaderText
            Next

            'Table body
            For Each myRow In frmLA.dgvChannels.Rows
                iRow = iRow + 1
                ' The column counter is reset for each row, so every row starts again at column 1.
                ' For example, with iRow = 1 the values go to Excel row 2, just under the headers.
                iCol = 0

                For Each myColumn In frmLA.dgvChannels.Columns
                    iCol = iCol + 1
                    myExcel.Cells(iRow + 1, iCol) = myRow.Cells(myColumn.Index).Value
                Next
            Next

            'Optional: Resize the column 
            oSheet.Columns.AutoFit()

            'Save to a file
            oWb.SaveAs(fn)

            'Optional: open it to see the contents in Excel
            myExcel.Workbooks.Open(fn)

            'Sichtbar machen
            myExcel.Visible = True

            SaveFileEXCEL = If(Err.Number = 0, 0, 1)
        Else
            SaveFileEXCEL = 1
        End If
    End Function

    ''' <summary>
    ''' Returns 0, 140 for an empty name, or 141 to 146 for the section that failed. Later sections
    ''' still run after an earlier one fails and can overwrite its code.
    ''' </summary>
    Friend Function SaveConfig(ByVal fn As String, ByVal conf As LAdll.LA_Configuration, ByVal hwi As LAdll.LA_HWInfo) As Integer
        Dim fs As FileStream
        Dim sw As StreamWriter
        Dim index As Integer
        Dim msgToUser As String = "modLA:SaveConfig "

        SaveConfig = -1
        If (fn = "") Then
            SaveConfig = 140
            Exit Function
        End If
        ' OpenOrCreate keeps an existing file's length, so when the new text is shorter, the old
        ' bytes remain after it.
        fs = New FileStream(fn, FileMode.OpenOrCreate)
        sw = New StreamWriter(fs)
        Try
            sw.WriteLine(myVersion)
            sw.WriteLine(conf.version.ToString)
            sw.WriteLine(basics.myTM)
            sw.WriteLine(myZoom)
            sw.WriteLine(frmLA.HScrollBar1.Value)
            sw.WriteLine(conf.pretrigger.ToString)
            sw.WriteLine(myTime.ToString)
            sw.WriteLine(myTriggPos.ToString)
            sw.WriteLine(myTrigg1Pos.ToString)
            sw.WriteLine(myTrigg2Pos.ToString)

            sw.WriteLine(conf.trigger_ignore)
            sw.WriteLine(conf.trigger_Helper0)
            sw.WriteLine(conf.trigger_Helper1)
            sw.WriteLine(conf.trigger_Selection0)
            sw.WriteLine(conf.trigger_Selection1)
            sw.WriteLine(conf.trigger_Counter0)

            sw.WriteLine(hwi.bytes_per_sample)
            sw.WriteLine(hwi.samples_max)
            sw.WriteLine(hwi.channel_max)
            sw.WriteLine(hwi.version)
            sw.WriteLine(hwi.adress_mask)
        Catch ex As Exception
            SaveConfig = 141
            MsgBox("Fehler: " & msgToUser & ex.GetType.Name & " / " & ex.Message)
        End Try
        Try
            ' Always 32 trigger entries, for indices 0 to 31.
            For index = 0 To 31
                sw.WriteLine(conf.triggArr(index).ToString)
            Next
        Catch ex As Exception
            SaveConfig = 142
            MsgBox("Fehler: " & msgToUser & ex.GetType.Name & " / " & ex.Message)
        End Try
        Try
            ' The loop includes maxChannels, so maxChannels + 1 channels are written, with four
            ' lines each.
            For index = 0 To maxChannels
                sw.WriteLine(lines(index).description)
                sw.WriteLine(lines(index).signal)
                sw.WriteLine(trigger1(index))
                sw.WriteLine(trigger2(index))
            Next index
        Catch ex As Exception
            SaveConfig = 143
            MsgBox("Fehler: " & msgToUser & ex.GetType.Name & " / " & ex.Message)
        End Try
        ' For each channel index, the panel's controls are scanned for the two text boxes with
        ' matching names. Their order within the file follows the order of the control collection.
        ' A missing box writes no line and shifts every value after it.
        For index = 0 To maxChannels
            For Each c As Control In frmLA.TableLayoutPanel1.Controls
                If TypeOf c Is TextBox Then
                    If c.Name = "tbC1_" & index.ToString Then
                        Try
                            sw.WriteLine(c.Text)
                        Catch ex As Exception
                            SaveConfig = 144
                            MsgBox("Fehler: " & msgToUser & ex.GetType.Name & " / " & ex.Message)
                        End Try
                    End If
                    If c.Name = "tbC2_" & index.ToString Then
                        Try
                            sw.WriteLine(c.Text)
                        Catch ex As Exception
                            SaveConfig = 145
                            MsgBox("Fehler: " & msgToUser & ex.GetType.Name & " / " & ex.Message)
                        End Try
                    End If
                End If
            Next c
        Next index
        Try
            sw.Flush()
            fs.Flush()
            sw.Close()
            fs.Close()
            ' A code 141 to 145 set by a section above stays.
            If SaveConfig = -1 Then SaveConfig = 0
        Catch ex As Exception
            ' 146 replaces any code set earlier.
            SaveConfig = 146
            MsgBox("Fehler: " & msgToUser & ex.GetType.Name & " / " & ex.Message)
        End Try

    End Function

#End Region
End Module
