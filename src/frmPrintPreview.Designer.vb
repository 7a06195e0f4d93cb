<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintPreview
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintPreview))
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnZoomPlus = New System.Windows.Forms.Button()
        Me.btnZoomMinus = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PrintPreviewControl1
        '
        resources.ApplyResources(Me.PrintPreviewControl1, "PrintPreviewControl1")
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.HelpProvider1.SetShowHelp(Me.PrintPreviewControl1, CType(resources.GetObject("PrintPreviewControl1.ShowHelp"), Boolean))
        '
        'btnPrint
        '
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPrint.Name = "btnPrint"
        Me.HelpProvider1.SetShowHelp(Me.btnPrint, CType(resources.GetObject("btnPrint.ShowHelp"), Boolean))
        '
        'btnZoomPlus
        '
        resources.ApplyResources(Me.btnZoomPlus, "btnZoomPlus")
        Me.btnZoomPlus.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnZoomPlus.Name = "btnZoomPlus"
        Me.HelpProvider1.SetShowHelp(Me.btnZoomPlus, CType(resources.GetObject("btnZoomPlus.ShowHelp"), Boolean))
        '
        'btnZoomMinus
        '
        resources.ApplyResources(Me.btnZoomMinus, "btnZoomMinus")
        Me.btnZoomMinus.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnZoomMinus.Name = "btnZoomMinus"
        Me.HelpProvider1.SetShowHelp(Me.btnZoomMinus, CType(resources.GetObject("btnZoomMinus.ShowHelp"), Boolean))
        '
        'frmPrintPreview
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.btnZoomMinus)
        Me.Controls.Add(Me.btnZoomPlus)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.PrintPreviewControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPrintPreview"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PrintPreviewControl1 As PrintPreviewControl
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents btnPrint As Button
    Friend WithEvents btnZoomPlus As Button
    Friend WithEvents btnZoomMinus As Button
End Class
