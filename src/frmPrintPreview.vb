' Print preview dialog: it applies the UI culture before building its controls, points the help
' provider at the German or the default help file in the program folder, changes the preview zoom
' in steps of 0.1, and closes with OK when the print button is pressed.
Imports System.IO
Imports System.Reflection

Public Class frmPrintPreview

    Public Sub New()
        Dim myFunct As String = "frmLA: New"

        My.Application.ChangeUICulture(myLanguage)

        Try
            InitializeComponent()
        Catch ex As Exception
            MsgBox("Fehler: " & myFunct & ex.GetType.Name & " / " & ex.Message)
        End Try

    End Sub

    Private Sub frmPrintPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim helpDatei As FileInfo = New FileInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)

        If myLanguage = "de" Then
            HelpProvider1.HelpNamespace = helpDatei.DirectoryName & myHelpFile_de
        Else
            HelpProvider1.HelpNamespace = helpDatei.DirectoryName & myHelpFile
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnZoomPlus_Click(sender As Object, e As EventArgs) Handles btnZoomPlus.Click
        PrintPreviewControl1.Zoom += 0.1
    End Sub

    Private Sub btnZoomMinus_Click(sender As Object, e As EventArgs) Handles btnZoomMinus.Click
        ' The check keeps zoom above zero: from 0.15 it drops to 0.05, and at 0.1 or below it
        ' stays unchanged.
        If PrintPreviewControl1.Zoom > 0.1 Then
            PrintPreviewControl1.Zoom -= 0.1
        End If
    End Sub

End Class
