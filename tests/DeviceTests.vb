Imports Dev = LA.LA

''' <summary>The program as it joins the analyser (class LA over the device stand-in).</summary>
Public Class DeviceTests
    <Fact>
    Public Sub Start_ReadsDeviceListAndClocks()
        Program.Run(Sub()
                        Assert.Empty(Program.StartMessages)
                        Assert.True(ModLA.FTDIok)
                        Assert.Equal(1, Dev.anzDev)
                        Assert.Equal("Simulated analyser", ModLA.devArr(1).name)
                        Assert.Equal(ModLA.timArr(0).str, Program.Window.tsbTime.Items(0))
                        Assert.Equal(100000000L, ModLA.timArr(0).sc)
                        Program.Window.tsbRefreshDevice.PerformClick()
                        Assert.Equal("Simulated analyser", ModLA.devArr(1).name)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Configure_TurnsTriggerLettersIntoWords()
        Dim conf As Global.LA.LAdll.LA_Configuration = Program.Run(Function()
                                                                       Dim letters As String = "UOBSFX"
                                                                       For i As Integer = 0 To 5
                                                                           ModLA.trigger1(i) = letters(i)
                                                                           ModLA.trigger2(30 + i) = letters(i)
                                                                       Next
                                                                       Assert.Equal(0, frmLA.myLA.configure())
                                                                       For i As Integer = 0 To 35
                                                                           ModLA.trigger1(i) = "B"c
                                                                           ModLA.trigger2(i) = "B"c
                                                                       Next
                                                                       Return Dev.myLAConf
                                                                   End Function)
        Dim t = conf.triggArr
        ' Condition 1, channels 0..5 = U O B S F X, the rest don't care (low and high).
        Assert.Equal(&HFFFFFFC5UI, t(0))      ' low allowed: U, B and the others
        Assert.Equal(&HFFFFFFC6UI, t(8))      ' high allowed: O, B and the others
        Assert.Equal(&H28UI, t(16))            ' rising: S, X
        Assert.Equal(&H30UI, t(24))            ' falling: F, X
        Assert.Equal(&HFUI, t(1))             ' X0..X3 don't care
        ' Condition 2, channels 30..35 = U O B S F X.
        Assert.Equal(&H7FFFFFFFUI, t(4))
        Assert.Equal(&HBFFFFFFFUI, t(12))
        Assert.Equal(&H1UI, t(5))             ' X0 (32) B; X1..X3 edges only
        Assert.Equal(&H1UI, t(13))
        Assert.Equal(0UI, t(20))
        Assert.Equal(&HAUI, t(21))            ' rising: X1 S, X3 X
        Assert.Equal(0UI, t(28))
        Assert.Equal(&HCUI, t(29))            ' falling: X2 F, X3 X
    End Sub

    <Fact>
    Public Sub SingleCapture_TriggersAtPretriggerAndFillsTheView()
        Program.Run(Sub()
                        ModLA.trigger1(0) = "S"c    ' CH0 rising
                        Program.Window.tsbPreTrigger.SelectedIndex = 2
                    End Sub)
        Program.Capture(Function() Program.Window.tsbModeSingle)
        Program.Run(Sub()
                        ModLA.trigger1(0) = "B"c
                        Dim p As Long = ModLA.myTriggPos
                        Assert.Equal(Dev.myHWInfo.samples_max * 3 \ 8, p)
                        Assert.Equal(1, Program.Level(p, 0))
                        Assert.Equal(0, Program.Level(p - 1, 0))
                        Dim pixels(35) As Integer
                        For i As Integer = 0 To CInt(Dev.anzLogiData) - 1
                            pixels(Dev.logiData(i).channel) += Dev.logiData(i).len
                        Next
                        For ch As Integer = 0 To 35
                            Assert.Equal(basics.myScreenLen, pixels(ch))
                        Next
                    End Sub)
    End Sub
End Class
