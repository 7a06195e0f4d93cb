Public Class FileTests
    <Fact>
    Public Sub ExportExcel_WritesHeadersAndGridCells()
        Dim fn As String = Path.Combine(Path.GetTempPath(), "la_export_test.xls")
        Dim result As Integer = Program.Run(Function()
                                                Dim rows As New List(Of clsGD)
                                                For r As Integer = 0 To 1
                                                    Dim v(35) As String
                                                    For c As Integer = 0 To 35
                                                        v(c) = (r * 100 + c).ToString
                                                    Next
                                                    rows.Add(New clsGD("t" & r, v(0), v(1), v(2), v(3), v(4), v(5), v(6), v(7), v(8), v(9), v(10), v(11),
                                                             v(12), v(13), v(14), v(15), v(16), v(17), v(18), v(19), v(20), v(21), v(22), v(23),
                                                             v(24), v(25), v(26), v(27), v(28), v(29), v(30), v(31), v(32), v(33), v(34), v(35)))
                                                Next
                                                Program.Window.dgvChannels.DataSource = rows
                                                Return ModLA.SaveFileEXCEL(fn, Nothing)
                                            End Function)
        Assert.Equal(0, result)
        Dim lines() As String = File.ReadAllLines(fn)
        Assert.Equal("Time" & vbTab & "CH0" & vbTab & "CH1", String.Join(vbTab, lines(0).Split(ControlChars.Tab).Take(3)))
        Assert.Equal("t1" & vbTab & "100" & vbTab & "101", String.Join(vbTab, lines(2).Split(ControlChars.Tab).Take(3)))
        Assert.Equal("X3", lines(0).Split(ControlChars.Tab)(36))
    End Sub
End Class
