''' <summary>
''' Fills labels with the program, DLL, interpreter and hardware version strings when the form
''' loads. The constructor switches the UI culture to myLanguage before InitializeComponent, so the
''' form is built in that language, and OK closes it.
''' </summary>
Public Class AboutBox2

    Public Sub New()
        Dim myFunct As String = "AboutBox2: New"

        My.Application.ChangeUICulture(myLanguage)

        Try
            InitializeComponent()
        Catch ex As Exception
            MsgBox("Fehler: " & myFunct & ex.GetType.Name & " / " & ex.Message)
        End Try

    End Sub

    Private Sub AboutBox2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        labVersion.Text = "Version: " & myVersion
        labDllVersion.Text = "DLL: " & dllVersion
        labInterpreterVersion.Text = "Interpreter: " & InterpreterVersion
        labHWVersion.Text = "Hardware: " & myHWVersion
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
