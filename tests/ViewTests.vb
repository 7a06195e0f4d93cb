Imports System.ComponentModel
Imports System.Globalization

''' <summary>The views (.resx) and strings as the program builds them.</summary>
Public Class ViewTests
    ''' <summary>
    ''' Walks a menu tree depth-first, yielding each menu item before the items in its drop-down.
    ''' Only ToolStripMenuItem entries are kept, so separators and other strip items are neither
    ''' yielded nor descended into.
    ''' </summary>
    Private Shared Iterator Function MenuItems(ByVal items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        For Each item As ToolStripMenuItem In items.OfType(Of ToolStripMenuItem)
            Yield item
            For Each child In MenuItems(item.DropDownItems)
                Yield child
            Next
        Next
    End Function

    <Fact>
    Public Sub MainWindow_IsLaidOutWithAll36Channels()
        Program.Run(Sub()
                        Dim w = Program.Window
                        Assert.Equal(36, w.TableLayoutPanel1.GetRowHeights().Length)
                        ' Looks each channel control up by its name, "tbCh_0" to "tbCh_35"; a name
                        ' with no control gives Nothing, and reading its Top on the next line then
                        ' fails the test.
                        Dim rows = Enumerable.Range(0, 36).Select(Function(i) w.TableLayoutPanel1.Controls("tbCh_" & i)).ToList()
                        ' Thirty-six distinct Top values means every channel sits on its own row
                        ' rather than overlapping another.
                        Assert.Equal(36, rows.Select(Function(c) c.Top).Distinct().Count())
                        ' Each row's text must equal the description in ModLA.lines at the same
                        ' index, in order.
                        Assert.Equal(Enumerable.Range(0, 36).Select(Function(i) ModLA.lines(i).description), rows.Select(Function(c) c.Text))
                        Assert.Equal("Channel 35", rows(35).Text)
                        ' Menu items nested in drop-downs are checked too, through MenuItems.
                        Assert.All(MenuItems(w.MenuStrip1.Items), Sub(m) Assert.NotEqual("", m.Text))
                        Assert.All(w.ToolStrip1.Items.OfType(Of ToolStripButton), Sub(b) Assert.NotEqual("", b.Text))
                        Assert.Equal(7, w.tsbPreTrigger.Items.Count)
                        Assert.Equal(3, w.TabControl1.TabPages.Count)
                        Assert.All(w.TabControl1.TabPages.Cast(Of TabPage), Sub(t) Assert.NotEqual("", t.Text))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Dialogs_BuildLaidOut()
        Dim before As Integer = Program.Messages.Count
        Program.Run(Sub()
                        Dim dialogs As Form() = {New frmAssignment2(), New frmConfigCh(), New frmChangeLang(), New frmPrintPreview(), New frmProgress(), New AboutBox2()}
                        For Each f In dialogs
                            ' Passes if either the form's title or the text of its first Button is
                            ' non-empty, since the two are joined before the check.
                            Assert.NotEqual("", f.Text & f.Controls.OfType(Of Button).FirstOrDefault()?.Text)
                            Dim placed = f.Controls.Cast(Of Control).Where(Function(c) c.Location <> Drawing.Point.Empty)
                            ' At least two controls must be away from (0,0); the form's name
                            ' labels a failure.
                            Assert.True(placed.Count() >= 2, f.Name)
                            f.Dispose()
                        Next
                    End Sub)
        Assert.Equal(before, Program.Messages.Count)
    End Sub

    <Fact>
    Public Sub German_MenusDialogsAndErrorTexts()
        Dim before As Integer = Program.Messages.Count
        Program.Run(Sub()
                        Try
                            ModLA.myLanguage = "de"
                            Using f As New frmChangeLang()      ' its constructor switches to myLanguage
                                Assert.Equal("Abbrechen", f.btnCancel.Text)
                            End Using
                            Dim res As New ComponentResourceManager(GetType(frmLA))
                            ' The lookup uses CurrentUICulture, so it only yields German if the
                            ' dialog's constructor has already switched the culture.
                            Assert.Equal("&Datei", res.GetString("miFile.Text", CultureInfo.CurrentUICulture))
                            ModLA.ErrHandler(145, "test")
                        Finally
                            ' Restored in Finally so later tests start in English even when an
                            ' assertion here fails.
                            ModLA.myLanguage = "en"
                            Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
                        End Try
                    End Sub)
        Assert.StartsWith("Error 145: Zeitüberschreitung", Program.Messages(before))
    End Sub

    <Fact>
    Public Sub Language_CancelKeepsIt_OkWritesLangTxt()
        Dim langFile As String = Path.Combine(Program.Run(Function() Application.StartupPath), "LANG.txt")
        ' The existing LANG.txt, if any, is kept so the Finally block can put it back unchanged.
        Dim had As Boolean = File.Exists(langFile), text As String = If(had, File.ReadAllText(langFile), "")
        Dim lang As String = Program.Run(Function() ModLA.myLanguage)
        ' Extras > Language, Deutsch, then the given button; returns what the program said.
        Dim choose = Function(button As Func(Of frmChangeLang, Button)) As List(Of String)
                         Dim before As Integer = Program.Messages.Count
                         ' The click is posted rather than run, so the test can go on to wait for
                         ' the dialog while it is open.
                         Program.Post(Sub() Program.Window.miChangeLanguage.PerformClick())
                         Dim dlg = Program.WaitFor(Of frmChangeLang)()
                         Program.Run(Sub()
                                         dlg.RadioButton2.PerformClick()
                                         button(dlg).PerformClick()
                                     End Sub)
                         Program.WaitClosed(dlg)
                         ' Only the messages produced during this choice are returned.
                         Return Program.Messages.Skip(before).ToList()
                     End Function
        Try
            ' Cancel must produce no message, and both the language and LANG.txt must stay as they
            ' were.
            Assert.Empty(choose(Function(d) d.btnCancel))
            Assert.Equal(lang, Program.Run(Function() ModLA.myLanguage))
            Assert.Equal(text, If(File.Exists(langFile), File.ReadAllText(langFile), ""))
            Dim said = choose(Function(d) d.btnOK)
            ' OK with Deutsch selected writes exactly "de" and shows note 1012.
            Assert.Equal("de", File.ReadAllText(langFile))
            Assert.Contains(Global.LA.My.Resources.LAStrings.strNote1012, said)
            ' LANG.txt can't be written (a folder took its name): error 1010, and the program goes on.
            Program.Run(Sub() ModLA.myLanguage = lang)
            File.Delete(langFile)
            ' A directory named LANG.txt makes writing the file fail.
            Directory.CreateDirectory(langFile)
            said = choose(Function(d) d.btnOK)
            Assert.Contains(said, Function(m) m.StartsWith("Error 1010"))
            Assert.DoesNotContain(Global.LA.My.Resources.LAStrings.strNote1012, said)
        Finally
            Program.Run(Sub() ModLA.myLanguage = lang)
            ' The directory is removed first, so that the saved text can be written back or the
            ' file deleted.
            If Directory.Exists(langFile) Then Directory.Delete(langFile)
            If had Then File.WriteAllText(langFile, text) Else File.Delete(langFile)
        End Try
    End Sub
End Class
