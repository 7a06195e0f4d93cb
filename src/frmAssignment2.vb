' Designer form part declaring three checkboxes, a text box and fields for a context string, an
' Interpreter and two string arrays; Dispose frees the component container, then the base form.
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAssignment2
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only explicit disposal frees components, and the container stays Nothing when no
            ' component was added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbConn32 As System.Windows.Forms.CheckBox
    Friend WithEvents cbConn33 As System.Windows.Forms.CheckBox
    Friend WithEvents cbConn35 As System.Windows.Forms.CheckBox
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox

    Private strContext As String
    Friend myInterpreter As Interpreter
    ''' <summary>
    ''' Both arrays start as Nothing and must be assigned before they are indexed.
    ''' </summary>
    Friend myChannelList() As String
    Friend myChannelList18() As String
End Class
