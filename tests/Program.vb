Imports System.Threading

''' <summary>
''' Starts the program once as a user does (ModLA.Main on its own UI thread, message loop
''' included) and runs test code on that thread, where frmLA is the program's own main window.
''' Message boxes are answered and recorded, so a test can see what the program said.
''' </summary>
Friend Module Program
    Friend Window As frmLA
    Friend ReadOnly Messages As New List(Of String)
    Friend StartMessages() As String
    Friend Answer As DialogResult = DialogResult.OK

    Private Sub Start()
        If Window IsNot Nothing Then Exit Sub
        Dim ui As New Thread(AddressOf ModLA.Main)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Dim watcher As New Thread(AddressOf AnswerMessages)
        watcher.IsBackground = True
        watcher.Start()
        For i As Integer = 1 To 600
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If TypeOf f Is frmLA AndAlso f.Visible AndAlso f.IsHandleCreated Then Window = CType(f, frmLA)
            Next
            Try
                If Window IsNot Nothing AndAlso CBool(Window.Invoke(Function() Window.Visible)) Then Exit For
            Catch ex As InvalidOperationException
            End Try
            Window = Nothing
            Thread.Sleep(100)
        Next
        Assert.NotNull(Window)
        StartMessages = Messages.ToArray()
    End Sub

    Private Sub AnswerMessages()
        Do
            Thread.Sleep(50)
            Try
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType.Name = "MessageBoxForm" AndAlso f.IsHandleCreated AndAlso f.Visible Then
                        Dim text As String = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                        SyncLock Messages
                            Messages.Add(text)
                        End SyncLock
                        ' Not Invoke: a box that closes before the call runs would leave it waiting forever.
                        f.BeginInvoke(Sub() f.DialogResult = Answer).AsyncWaitHandle.WaitOne(5000)
                    End If
                Next
            Catch ex As Exception      ' the collection changed while it was read: look again
            End Try
        Loop
    End Sub

    ''' <summary>Runs code on the program's UI thread and returns its result.</summary>
    Friend Function Run(Of T)(ByVal code As Func(Of T)) As T
        Start()
        Return CType(Window.Invoke(code), T)
    End Function

    Friend Sub Run(ByVal code As Action)
        Start()
        Window.Invoke(code)
    End Sub

    ''' <summary>Queues code on the UI thread without waiting (for a click that opens a modal dialog).</summary>
    Friend Sub Post(ByVal code As Action)
        Start()
        Window.BeginInvoke(code)
    End Sub

    ''' <summary>Waits until a form of type T is shown and active, as a user sees it, and returns it.</summary>
    Friend Function WaitFor(Of T As Form)() As T
        For i As Integer = 1 To 200
            Dim f As T = Run(Function() Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible))
            If f IsNot Nothing Then
                Thread.Sleep(500)      ' the window manager activates it
                Run(Sub() Application.DoEvents())
                Return f
            End If
            Thread.Sleep(50)
        Next
        Assert.True(False, GetType(T).Name & " not shown; open: " & Run(Function() String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType.Name & ":" & f.Visible))) & " " & String.Join("|", Messages))
        Return Nothing
    End Function

    ''' <summary>Waits until a modal dialog has closed and the code that opened it has gone on.</summary>
    Friend Sub WaitClosed(ByVal dialog As Form)
        For i As Integer = 1 To 200
            Thread.Sleep(50)
            If Not Run(Function() dialog.Visible) Then Exit For
        Next
        Thread.Sleep(300)
        Run(Sub() Application.DoEvents())
    End Sub

    ''' <summary>The program's default form instances (of the UI thread: use inside Run).</summary>
    Friend Function Forms() As Global.LA.My.MyProject.MyForms
        Return Global.LA.My.MyProject.Forms
    End Function

    ''' <summary>Clicks a capture button and waits until the program has read and shown the capture.</summary>
    Friend Sub Capture(ByVal button As Func(Of ToolStripItem))
        Run(Sub() button().PerformClick())
        For i As Integer = 1 To 1200
            Thread.Sleep(50)
            If Run(Function() Global.LA.LA.isReady AndAlso Window.MenuStrip1.Enabled) Then Exit Sub
        Next
        Assert.True(False, "no capture within 60 s")
    End Sub

    ''' <summary>Answers a file dialog that a queued click opened, as a user types a name and presses Open/Save.</summary>
    Friend Sub ChooseFile(ByVal dialog As FileDialog, ByVal fileName As String)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim field = Function(name As String) GetType(FileDialog).GetField(name, flags).GetValue(dialog)
        For i As Integer = 1 To 200
            Thread.Sleep(50)
            Dim form As Form = field("form")
            If form IsNot Nothing AndAlso Run(Function() form.Visible) Then Exit For
        Next
        Run(Sub()
                CType(field("fileNameComboBox"), ComboBox).Text = fileName
                CType(field("openSaveButton"), Button).PerformClick()
            End Sub)
        WaitClosed(field("form"))
    End Sub

    ''' <summary>The whole capture buffer.</summary>
    Friend Function Buffer() As Byte()
        Return Run(Function()
                       Dim b(CInt(Global.LA.LA.myHWInfo.samples_max * 8) - 1) As Byte
                       Runtime.InteropServices.Marshal.Copy(Global.LA.LA.buffHandle, b, 0, b.Length)
                       Return b
                   End Function)
    End Function

    ''' <summary>Channel k of sample s in the capture buffer (bit k of the 8-byte sample).</summary>
    Friend Function Level(ByVal s As Long, ByVal k As Integer) As Integer
        Return CInt((Runtime.InteropServices.Marshal.ReadInt64(Global.LA.LA.buffHandle, CInt(s * 8)) >> k) And 1)
    End Function
End Module
