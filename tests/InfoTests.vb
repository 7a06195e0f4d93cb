''' <summary>
''' Opens the About box from the Help menu on the window's thread, joins the Text of its direct
''' child controls with "|", closes it with OK, and checks that the program, DLL, interpreter and
''' hardware version strings each appear in that text.
''' </summary>
Public Class InfoTests
    <Fact>
    Public Sub HelpInfo_ShowsTheVersions()
        Dim texts As String = Program.Run(Function()
                                              Program.Window.mmiInfo.PerformClick()
                                              Application.DoEvents()
                                              Dim box As AboutBox2 = Application.OpenForms.OfType(Of AboutBox2).Single()
                                              ' Only direct children of the box are read, not
                                              ' controls nested inside them.
                                              Dim shown As String = String.Join("|", box.Controls.Cast(Of Control).Select(Function(c) c.Text))
                                              box.btnOK.PerformClick()
                                              Return shown
                                          End Function)
        Assert.Contains(ModLA.myVersion, texts)
        Assert.Contains(ModLA.dllVersion, texts)
        Assert.Contains(ModLA.InterpreterVersion, texts)
        Assert.Contains("Hardware: " & ModLA.myHWVersion, texts)
    End Sub
End Class
