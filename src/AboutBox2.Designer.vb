<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labVersion = New System.Windows.Forms.Label
        Me.labDllVersion = New System.Windows.Forms.Label
        Me.labInterpreterVersion = New System.Windows.Forms.Label
        Me.labHWVersion = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labVersion
        '
        Me.labVersion.Location = New System.Drawing.Point(12, 12)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(300, 20)
        '
        'labDllVersion
        '
        Me.labDllVersion.Location = New System.Drawing.Point(12, 36)
        Me.labDllVersion.Name = "labDllVersion"
        Me.labDllVersion.Size = New System.Drawing.Size(300, 20)
        '
        'labInterpreterVersion
        '
        Me.labInterpreterVersion.Location = New System.Drawing.Point(12, 60)
        Me.labInterpreterVersion.Name = "labInterpreterVersion"
        Me.labInterpreterVersion.Size = New System.Drawing.Size(300, 20)
        '
        'labHWVersion
        '
        Me.labHWVersion.Location = New System.Drawing.Point(12, 84)
        Me.labHWVersion.Name = "labHWVersion"
        Me.labHWVersion.Size = New System.Drawing.Size(300, 20)
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(237, 114)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "OK"
        '
        'AboutBox2
        '
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(324, 151)
        Me.Controls.Add(Me.labVersion)
        Me.Controls.Add(Me.labDllVersion)
        Me.Controls.Add(Me.labInterpreterVersion)
        Me.Controls.Add(Me.labHWVersion)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Info"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labVersion As System.Windows.Forms.Label
    Friend WithEvents labDllVersion As System.Windows.Forms.Label
    Friend WithEvents labInterpreterVersion As System.Windows.Forms.Label
    Friend WithEvents labHWVersion As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
