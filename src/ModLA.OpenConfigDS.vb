' Loads a configuration from an XSD schema file and an XML data file into the shared dsConfig data
' set. It then reads the version stored in the dtConfig table and passes the file names to a
' reader chosen by that version. OpenConfigDS is the entry point and calls OpenOldConfigDS when
' the stored version sorts below myVersion. Results are integer codes, where zero means success.
Option Strict Off
Option Explicit On
Imports System.IO


Partial Module ModLA

    ''' <summary>
    ''' Versions are compared as strings, character by character, so "1.0.090501.1" falls in the
    ''' second range and goes to Open0905131, while anything from "2.0.100712.0" up uses the current
    ''' reader.
    ''' </summary>
    Friend Function OpenOldConfigDS(ByVal vers As String, ByVal fnXsd As String, ByVal fnXml As String, ByRef conf As LAdll.LA_Configuration, ByRef hwi As LAdll.LA_HWInfo, ByRef scrollValue As Long) As Integer

        Dim retval As Integer = -1

        If vers < "1.0.090422.1" Then
            retval = 157
        ElseIf vers >= "1.0.090422.1" And vers < "1.0.090513.1" Then
            retval = Open0905131(vers, fnXsd, fnXml, conf, hwi, scrollValue)
        ElseIf vers >= "1.0.090422.1" And vers < "2.0.100712.0" Then
            retval = Open100712(fnXsd, fnXml, conf, hwi, scrollValue)
        Else
            retval = OpenCurrentConfigDS(fnXsd, fnXml, conf, hwi, scrollValue)
            Return retval
        End If

        OpenOldConfigDS = retval

    End Function

    Friend Function setHWInfo(ByVal hwi As LAdll.LA_HWInfo) As Integer
        Dim retval As Integer = 0
        Dim atitle As String
        atitle = "modLA: setHWInfo"

        retval = LAdll.LA_SetHWInfo(hwi)

        LA.OutputDebugString("PC | modLA | setHWInfo: result=" & retval.ToString)

        setHWInfo = retval
    End Function

    Friend Function OpenConfigDS(ByVal fnXsd As String, ByVal fnXml As String, ByRef conf As LAdll.LA_Configuration, ByRef hwi As LAdll.LA_HWInfo, ByRef scrollValue As Long) As Integer
        Dim fsXsd As FileStream
        Dim fsXml As FileStream

        Dim retval As Integer
        Dim act_info As String
        Dim version As String
        Dim cc As String = ""
        Dim rowConfig As DataRow

        Dim i As Integer
        Dim errval As Integer

        act_info = "modLA:OpenConfigDS "
        ' Clears the per-channel arrays for indexes 0 through maxChannels inclusive.
        For i = 0 To maxChannels
            cval1(i) = ""
            cval2(i) = ""
        Next
        errval = 0
        version = ""

        ' An empty name or a missing file for either path gives code 150 before any stream is
        ' opened.
        If ((fnXsd = "" Or Not My.Computer.FileSystem.FileExists(fnXsd)) Or (fnXml = "" Or Not My.Computer.FileSystem.FileExists(fnXml))) Then
            errval = 150
            GoTo ende
        End If

        fsXsd = New FileStream(fnXsd, FileMode.Open, FileAccess.Read)
        fsXml = New FileStream(fnXml, FileMode.Open, FileAccess.Read)

        dtConfig.Clear()

        Try
            dsConfig.ReadXmlSchema(fsXsd)
            fsXsd.Close()

            dsConfig.ReadXml(fsXml)
            fsXml.Close()

        Catch ex As Exception
            ' Any failure while reading the schema or the data gives code 151 and closes both
            ' streams.
            errval = 151
            MsgBox("Fehler: " & act_info & ex.GetType.Name & " / " & ex.Message)
            fsXsd.Close()
            fsXml.Close()
            GoTo ende
        End Try

        dtConfig = dsConfig.Tables("dtConfig")

        ' Each row overwrites version, so the last row decides. With no rows or a null value, the
        ' empty string sorts below a nonempty myVersion, and OpenOldConfigDS then returns 157.
        For Each rowConfig In dtConfig.Rows
            If rowConfig.Item("version") IsNot DBNull.Value Then
                version = rowConfig.Item("Version")
            Else
                version = ""
            End If
        Next

        If Trim(version) < Trim(myVersion) Then
            errval = OpenOldConfigDS(version, fnXsd, fnXml, conf, hwi, scrollValue)
            ' Zero reaches ende, which copies errval to retval. Other codes go through ErrHandler
            ' and are returned.
            If errval = 0 Then GoTo ende
            ErrHandler(errval, act_info, False, "")
            retval = errval
            GoTo finish
        Else
            errval = OpenCurrentConfigDS(fnXsd, fnXml, conf, hwi, scrollValue)
            If errval = 0 Then GoTo ende
            ErrHandler(errval, act_info, False, "")
            retval = errval
            GoTo finish
        End If

ende:
        retval = errval
finish:
        OpenConfigDS = retval
    End Function

End Module
