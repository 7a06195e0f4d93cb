' Lets the user pick English ("en") or German ("de"): the constructor applies ModLA.myLanguage as
' UI culture, Load chooses the matching help file and radio button, and the radio button handlers
' write language codes into ModLA.myLanguage. OK and Cancel only set DialogResult.
Partial Public Class frmChangeLang

    ''' <summary>
    ''' Runs on every check-state change, checked or unchecked, and assigns "en" without reading
    ''' Checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ModLA.myLanguage = "en"
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ModLA.myLanguage = "de"
    End Sub

    Private Sub frmChangeLang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myInfo As System.IO.FileInfo
        Dim myFilename As String
        Dim hlpFile As String
        myInfo = New System.IO.FileInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        myFilename = myInfo.DirectoryName
        ' Any value other than "de" falls back to the default help file.
        If ModLA.myLanguage = "de" Then
            hlpFile = myFilename + ModLA.myHelpFile_de
        Else
            hlpFile = myFilename + ModLA.myHelpFile
        End If
        HelpProvider1.HelpNamespace = hlpFile

        If ModLA.myLanguage = "de" Then
            RadioButton2.Checked = True
            RadioButton1.Checked = False
        Else
            RadioButton1.Checked = True
            RadioButton2.Checked = False
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub New()
        Dim myProcedure As String = "frmLA: New"

        ' Runs before InitializeComponent so localized resources load in the chosen culture.
        My.Application.ChangeUICulture(ModLA.myLanguage)

        Try
            InitializeComponent()
        Catch ex As Exception
            MsgBox("Fehler: " + myProcedure + ex.GetType.Name + " / " + ex.Message)
            ' Rethrows after the message so construction still fails for the caller.
            Throw
        End Try
    End Sub

End Class
