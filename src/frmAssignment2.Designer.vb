Partial Class frmAssignment2
    Inherits System.Windows.Forms.Form

    'NOTE: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssignment2))
        Me.tbCh35 = New System.Windows.Forms.TextBox()
        Me.tbCh33 = New System.Windows.Forms.TextBox()
        Me.tbCh32 = New System.Windows.Forms.TextBox()
        Me.tbCh31 = New System.Windows.Forms.TextBox()
        Me.tbCh30 = New System.Windows.Forms.TextBox()
        Me.tbCh29 = New System.Windows.Forms.TextBox()
        Me.tbCh28 = New System.Windows.Forms.TextBox()
        Me.tbCh27 = New System.Windows.Forms.TextBox()
        Me.tbCh26 = New System.Windows.Forms.TextBox()
        Me.tbCh25 = New System.Windows.Forms.TextBox()
        Me.tbCh24 = New System.Windows.Forms.TextBox()
        Me.tbCh23 = New System.Windows.Forms.TextBox()
        Me.tbCh34 = New System.Windows.Forms.TextBox()
        Me.tbCh22 = New System.Windows.Forms.TextBox()
        Me.tbCh21 = New System.Windows.Forms.TextBox()
        Me.tbCh20 = New System.Windows.Forms.TextBox()
        Me.tbCh19 = New System.Windows.Forms.TextBox()
        Me.tbCh18 = New System.Windows.Forms.TextBox()
        Me.tbCh17 = New System.Windows.Forms.TextBox()
        Me.tbCh16 = New System.Windows.Forms.TextBox()
        Me.tbCh15 = New System.Windows.Forms.TextBox()
        Me.tbCh14 = New System.Windows.Forms.TextBox()
        Me.tbCh13 = New System.Windows.Forms.TextBox()
        Me.tbCh12 = New System.Windows.Forms.TextBox()
        Me.tbCh11 = New System.Windows.Forms.TextBox()
        Me.tbCh10 = New System.Windows.Forms.TextBox()
        Me.tbCh9 = New System.Windows.Forms.TextBox()
        Me.tbCh8 = New System.Windows.Forms.TextBox()
        Me.tbCh6 = New System.Windows.Forms.TextBox()
        Me.tbCh5 = New System.Windows.Forms.TextBox()
        Me.tbCh4 = New System.Windows.Forms.TextBox()
        Me.tbCh3 = New System.Windows.Forms.TextBox()
        Me.tbCh2 = New System.Windows.Forms.TextBox()
        Me.tbCh1 = New System.Windows.Forms.TextBox()
        Me.tbCh0 = New System.Windows.Forms.TextBox()
        Me.tbCh7 = New System.Windows.Forms.TextBox()
        Me.btnReset2 = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cbS0 = New System.Windows.Forms.CheckBox()
        Me.LabelSpecial = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCh0 = New System.Windows.Forms.Button()
        Me.btnCh1 = New System.Windows.Forms.Button()
        Me.btnCh2 = New System.Windows.Forms.Button()
        Me.btnCh3 = New System.Windows.Forms.Button()
        Me.btnCh4 = New System.Windows.Forms.Button()
        Me.btnCh5 = New System.Windows.Forms.Button()
        Me.btnCh6 = New System.Windows.Forms.Button()
        Me.btnCh7 = New System.Windows.Forms.Button()
        Me.btnCh8 = New System.Windows.Forms.Button()
        Me.btnCh9 = New System.Windows.Forms.Button()
        Me.btnCh10 = New System.Windows.Forms.Button()
        Me.btnCh11 = New System.Windows.Forms.Button()
        Me.btnCh12 = New System.Windows.Forms.Button()
        Me.btnCh13 = New System.Windows.Forms.Button()
        Me.btnCh14 = New System.Windows.Forms.Button()
        Me.btnCh15 = New System.Windows.Forms.Button()
        Me.btnCh16 = New System.Windows.Forms.Button()
        Me.btnCh17 = New System.Windows.Forms.Button()
        Me.btnCh18 = New System.Windows.Forms.Button()
        Me.btnCh19 = New System.Windows.Forms.Button()
        Me.btnCh20 = New System.Windows.Forms.Button()
        Me.btnCh21 = New System.Windows.Forms.Button()
        Me.btnCh22 = New System.Windows.Forms.Button()
        Me.btnCh23 = New System.Windows.Forms.Button()
        Me.btnCh24 = New System.Windows.Forms.Button()
        Me.btnCh25 = New System.Windows.Forms.Button()
        Me.btnCh26 = New System.Windows.Forms.Button()
        Me.btnCh27 = New System.Windows.Forms.Button()
        Me.btnCh28 = New System.Windows.Forms.Button()
        Me.btnCh29 = New System.Windows.Forms.Button()
        Me.btnCh30 = New System.Windows.Forms.Button()
        Me.btnCh31 = New System.Windows.Forms.Button()
        Me.btnCh32 = New System.Windows.Forms.Button()
        Me.btnCh33 = New System.Windows.Forms.Button()
        Me.btnCh34 = New System.Windows.Forms.Button()
        Me.btnCh35 = New System.Windows.Forms.Button()
        Me.cbS1 = New System.Windows.Forms.CheckBox()
        Me.cbS2 = New System.Windows.Forms.CheckBox()
        Me.cbS3 = New System.Windows.Forms.CheckBox()
        Me.cbS4 = New System.Windows.Forms.CheckBox()
        Me.cbS5 = New System.Windows.Forms.CheckBox()
        Me.cbS6 = New System.Windows.Forms.CheckBox()
        Me.cbS7 = New System.Windows.Forms.CheckBox()
        Me.cbS8 = New System.Windows.Forms.CheckBox()
        Me.cbS9 = New System.Windows.Forms.CheckBox()
        Me.cbS10 = New System.Windows.Forms.CheckBox()
        Me.cbS11 = New System.Windows.Forms.CheckBox()
        Me.cbS12 = New System.Windows.Forms.CheckBox()
        Me.cbS13 = New System.Windows.Forms.CheckBox()
        Me.cbS14 = New System.Windows.Forms.CheckBox()
        Me.cbS15 = New System.Windows.Forms.CheckBox()
        Me.cbS16 = New System.Windows.Forms.CheckBox()
        Me.cbS17 = New System.Windows.Forms.CheckBox()
        Me.cbS18 = New System.Windows.Forms.CheckBox()
        Me.cbS19 = New System.Windows.Forms.CheckBox()
        Me.cbS20 = New System.Windows.Forms.CheckBox()
        Me.cbS21 = New System.Windows.Forms.CheckBox()
        Me.cbS22 = New System.Windows.Forms.CheckBox()
        Me.cbS23 = New System.Windows.Forms.CheckBox()
        Me.cbS24 = New System.Windows.Forms.CheckBox()
        Me.cbS25 = New System.Windows.Forms.CheckBox()
        Me.cbS26 = New System.Windows.Forms.CheckBox()
        Me.cbS27 = New System.Windows.Forms.CheckBox()
        Me.cbS28 = New System.Windows.Forms.CheckBox()
        Me.cbS29 = New System.Windows.Forms.CheckBox()
        Me.cbS30 = New System.Windows.Forms.CheckBox()
        Me.cbS31 = New System.Windows.Forms.CheckBox()
        Me.cbS32 = New System.Windows.Forms.CheckBox()
        Me.cbS33 = New System.Windows.Forms.CheckBox()
        Me.cbS34 = New System.Windows.Forms.CheckBox()
        Me.cbS35 = New System.Windows.Forms.CheckBox()
        Me.cboCh0 = New System.Windows.Forms.ComboBox()
        Me.cbConn0 = New System.Windows.Forms.CheckBox()
        Me.cboCh1 = New System.Windows.Forms.ComboBox()
        Me.cbConn1 = New System.Windows.Forms.CheckBox()
        Me.cboCh2 = New System.Windows.Forms.ComboBox()
        Me.cbConn2 = New System.Windows.Forms.CheckBox()
        Me.cboCh3 = New System.Windows.Forms.ComboBox()
        Me.cbConn3 = New System.Windows.Forms.CheckBox()
        Me.cboCh4 = New System.Windows.Forms.ComboBox()
        Me.cbConn4 = New System.Windows.Forms.CheckBox()
        Me.cboCh5 = New System.Windows.Forms.ComboBox()
        Me.cbConn5 = New System.Windows.Forms.CheckBox()
        Me.cboCh6 = New System.Windows.Forms.ComboBox()
        Me.cboCh7 = New System.Windows.Forms.ComboBox()
        Me.cboCh8 = New System.Windows.Forms.ComboBox()
        Me.cbConn6 = New System.Windows.Forms.CheckBox()
        Me.cboCh9 = New System.Windows.Forms.ComboBox()
        Me.cboCh10 = New System.Windows.Forms.ComboBox()
        Me.cboCh11 = New System.Windows.Forms.ComboBox()
        Me.cboCh12 = New System.Windows.Forms.ComboBox()
        Me.cboCh13 = New System.Windows.Forms.ComboBox()
        Me.cboCh14 = New System.Windows.Forms.ComboBox()
        Me.cboCh15 = New System.Windows.Forms.ComboBox()
        Me.cboCh16 = New System.Windows.Forms.ComboBox()
        Me.cboCh17 = New System.Windows.Forms.ComboBox()
        Me.cboCh18 = New System.Windows.Forms.ComboBox()
        Me.cboCh19 = New System.Windows.Forms.ComboBox()
        Me.cboCh20 = New System.Windows.Forms.ComboBox()
        Me.cboCh21 = New System.Windows.Forms.ComboBox()
        Me.cboCh22 = New System.Windows.Forms.ComboBox()
        Me.cboCh23 = New System.Windows.Forms.ComboBox()
        Me.cboCh24 = New System.Windows.Forms.ComboBox()
        Me.cboCh25 = New System.Windows.Forms.ComboBox()
        Me.cboCh26 = New System.Windows.Forms.ComboBox()
        Me.cboCh27 = New System.Windows.Forms.ComboBox()
        Me.cboCh28 = New System.Windows.Forms.ComboBox()
        Me.cboCh29 = New System.Windows.Forms.ComboBox()
        Me.cboCh30 = New System.Windows.Forms.ComboBox()
        Me.cboCh31 = New System.Windows.Forms.ComboBox()
        Me.cboCh32 = New System.Windows.Forms.ComboBox()
        Me.cboCh33 = New System.Windows.Forms.ComboBox()
        Me.cboCh34 = New System.Windows.Forms.ComboBox()
        Me.cboCh35 = New System.Windows.Forms.ComboBox()
        Me.cbConn7 = New System.Windows.Forms.CheckBox()
        Me.cbConn8 = New System.Windows.Forms.CheckBox()
        Me.cbConn9 = New System.Windows.Forms.CheckBox()
        Me.cbConn10 = New System.Windows.Forms.CheckBox()
        Me.cbConn11 = New System.Windows.Forms.CheckBox()
        Me.cbConn12 = New System.Windows.Forms.CheckBox()
        Me.cbConn13 = New System.Windows.Forms.CheckBox()
        Me.cbConn14 = New System.Windows.Forms.CheckBox()
        Me.cbConn15 = New System.Windows.Forms.CheckBox()
        Me.cbConn16 = New System.Windows.Forms.CheckBox()
        Me.cbConn17 = New System.Windows.Forms.CheckBox()
        Me.cbConn18 = New System.Windows.Forms.CheckBox()
        Me.cbConn19 = New System.Windows.Forms.CheckBox()
        Me.cbConn20 = New System.Windows.Forms.CheckBox()
        Me.cbConn21 = New System.Windows.Forms.CheckBox()
        Me.cbConn22 = New System.Windows.Forms.CheckBox()
        Me.cbConn23 = New System.Windows.Forms.CheckBox()
        Me.cbConn24 = New System.Windows.Forms.CheckBox()
        Me.cbConn25 = New System.Windows.Forms.CheckBox()
        Me.cbConn26 = New System.Windows.Forms.CheckBox()
        Me.cbConn27 = New System.Windows.Forms.CheckBox()
        Me.cbConn28 = New System.Windows.Forms.CheckBox()
        Me.cbConn29 = New System.Windows.Forms.CheckBox()
        Me.cbConn30 = New System.Windows.Forms.CheckBox()
        Me.cbConn31 = New System.Windows.Forms.CheckBox()
        Me.cbConn32 = New System.Windows.Forms.CheckBox()
        Me.cbConn33 = New System.Windows.Forms.CheckBox()
        Me.cbConn34 = New System.Windows.Forms.CheckBox()
        Me.cbConn35 = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbCh35
        '
        resources.ApplyResources(Me.tbCh35, "tbCh35")
        Me.tbCh35.Name = "tbCh35"
        Me.HelpProvider1.SetShowHelp(Me.tbCh35, CType(resources.GetObject("tbCh35.ShowHelp"), Boolean))
        '
        'tbCh33
        '
        resources.ApplyResources(Me.tbCh33, "tbCh33")
        Me.tbCh33.Name = "tbCh33"
        Me.HelpProvider1.SetShowHelp(Me.tbCh33, CType(resources.GetObject("tbCh33.ShowHelp"), Boolean))
        '
        'tbCh32
        '
        resources.ApplyResources(Me.tbCh32, "tbCh32")
        Me.tbCh32.Name = "tbCh32"
        Me.HelpProvider1.SetShowHelp(Me.tbCh32, CType(resources.GetObject("tbCh32.ShowHelp"), Boolean))
        '
        'tbCh31
        '
        resources.ApplyResources(Me.tbCh31, "tbCh31")
        Me.tbCh31.Name = "tbCh31"
        Me.HelpProvider1.SetShowHelp(Me.tbCh31, CType(resources.GetObject("tbCh31.ShowHelp"), Boolean))
        '
        'tbCh30
        '
        resources.ApplyResources(Me.tbCh30, "tbCh30")
        Me.tbCh30.Name = "tbCh30"
        Me.HelpProvider1.SetShowHelp(Me.tbCh30, CType(resources.GetObject("tbCh30.ShowHelp"), Boolean))
        '
        'tbCh29
        '
        resources.ApplyResources(Me.tbCh29, "tbCh29")
        Me.tbCh29.Name = "tbCh29"
        Me.HelpProvider1.SetShowHelp(Me.tbCh29, CType(resources.GetObject("tbCh29.ShowHelp"), Boolean))
        '
        'tbCh28
        '
        resources.ApplyResources(Me.tbCh28, "tbCh28")
        Me.tbCh28.Name = "tbCh28"
        Me.HelpProvider1.SetShowHelp(Me.tbCh28, CType(resources.GetObject("tbCh28.ShowHelp"), Boolean))
        '
        'tbCh27
        '
        resources.ApplyResources(Me.tbCh27, "tbCh27")
        Me.tbCh27.Name = "tbCh27"
        Me.HelpProvider1.SetShowHelp(Me.tbCh27, CType(resources.GetObject("tbCh27.ShowHelp"), Boolean))
        '
        'tbCh26
        '
        resources.ApplyResources(Me.tbCh26, "tbCh26")
        Me.tbCh26.Name = "tbCh26"
        Me.HelpProvider1.SetShowHelp(Me.tbCh26, CType(resources.GetObject("tbCh26.ShowHelp"), Boolean))
        '
        'tbCh25
        '
        resources.ApplyResources(Me.tbCh25, "tbCh25")
        Me.tbCh25.Name = "tbCh25"
        Me.HelpProvider1.SetShowHelp(Me.tbCh25, CType(resources.GetObject("tbCh25.ShowHelp"), Boolean))
        '
        'tbCh24
        '
        resources.ApplyResources(Me.tbCh24, "tbCh24")
        Me.tbCh24.Name = "tbCh24"
        Me.HelpProvider1.SetShowHelp(Me.tbCh24, CType(resources.GetObject("tbCh24.ShowHelp"), Boolean))
        '
        'tbCh23
        '
        resources.ApplyResources(Me.tbCh23, "tbCh23")
        Me.tbCh23.Name = "tbCh23"
        Me.HelpProvider1.SetShowHelp(Me.tbCh23, CType(resources.GetObject("tbCh23.ShowHelp"), Boolean))
        '
        'tbCh34
        '
        resources.ApplyResources(Me.tbCh34, "tbCh34")
        Me.tbCh34.Name = "tbCh34"
        Me.HelpProvider1.SetShowHelp(Me.tbCh34, CType(resources.GetObject("tbCh34.ShowHelp"), Boolean))
        '
        'tbCh22
        '
        resources.ApplyResources(Me.tbCh22, "tbCh22")
        Me.tbCh22.Name = "tbCh22"
        Me.HelpProvider1.SetShowHelp(Me.tbCh22, CType(resources.GetObject("tbCh22.ShowHelp"), Boolean))
        '
        'tbCh21
        '
        resources.ApplyResources(Me.tbCh21, "tbCh21")
        Me.tbCh21.Name = "tbCh21"
        Me.HelpProvider1.SetShowHelp(Me.tbCh21, CType(resources.GetObject("tbCh21.ShowHelp"), Boolean))
        '
        'tbCh20
        '
        resources.ApplyResources(Me.tbCh20, "tbCh20")
        Me.tbCh20.Name = "tbCh20"
        Me.HelpProvider1.SetShowHelp(Me.tbCh20, CType(resources.GetObject("tbCh20.ShowHelp"), Boolean))
        '
        'tbCh19
        '
        resources.ApplyResources(Me.tbCh19, "tbCh19")
        Me.tbCh19.Name = "tbCh19"
        Me.HelpProvider1.SetShowHelp(Me.tbCh19, CType(resources.GetObject("tbCh19.ShowHelp"), Boolean))
        '
        'tbCh18
        '
        resources.ApplyResources(Me.tbCh18, "tbCh18")
        Me.tbCh18.Name = "tbCh18"
        Me.HelpProvider1.SetShowHelp(Me.tbCh18, CType(resources.GetObject("tbCh18.ShowHelp"), Boolean))
        '
        'tbCh17
        '
        resources.ApplyResources(Me.tbCh17, "tbCh17")
        Me.tbCh17.Name = "tbCh17"
        Me.HelpProvider1.SetShowHelp(Me.tbCh17, CType(resources.GetObject("tbCh17.ShowHelp"), Boolean))
        '
        'tbCh16
        '
        resources.ApplyResources(Me.tbCh16, "tbCh16")
        Me.tbCh16.Name = "tbCh16"
        Me.HelpProvider1.SetShowHelp(Me.tbCh16, CType(resources.GetObject("tbCh16.ShowHelp"), Boolean))
        '
        'tbCh15
        '
        resources.ApplyResources(Me.tbCh15, "tbCh15")
        Me.tbCh15.Name = "tbCh15"
        Me.HelpProvider1.SetShowHelp(Me.tbCh15, CType(resources.GetObject("tbCh15.ShowHelp"), Boolean))
        '
        'tbCh14
        '
        resources.ApplyResources(Me.tbCh14, "tbCh14")
        Me.tbCh14.Name = "tbCh14"
        Me.HelpProvider1.SetShowHelp(Me.tbCh14, CType(resources.GetObject("tbCh14.ShowHelp"), Boolean))
        '
        'tbCh13
        '
        resources.ApplyResources(Me.tbCh13, "tbCh13")
        Me.tbCh13.Name = "tbCh13"
        Me.HelpProvider1.SetShowHelp(Me.tbCh13, CType(resources.GetObject("tbCh13.ShowHelp"), Boolean))
        '
        'tbCh12
        '
        resources.ApplyResources(Me.tbCh12, "tbCh12")
        Me.tbCh12.Name = "tbCh12"
        Me.HelpProvider1.SetShowHelp(Me.tbCh12, CType(resources.GetObject("tbCh12.ShowHelp"), Boolean))
        '
        'tbCh11
        '
        resources.ApplyResources(Me.tbCh11, "tbCh11")
        Me.tbCh11.Name = "tbCh11"
        Me.HelpProvider1.SetShowHelp(Me.tbCh11, CType(resources.GetObject("tbCh11.ShowHelp"), Boolean))
        '
        'tbCh10
        '
        resources.ApplyResources(Me.tbCh10, "tbCh10")
        Me.tbCh10.Name = "tbCh10"
        Me.HelpProvider1.SetShowHelp(Me.tbCh10, CType(resources.GetObject("tbCh10.ShowHelp"), Boolean))
        '
        'tbCh9
        '
        resources.ApplyResources(Me.tbCh9, "tbCh9")
        Me.tbCh9.Name = "tbCh9"
        Me.HelpProvider1.SetShowHelp(Me.tbCh9, CType(resources.GetObject("tbCh9.ShowHelp"), Boolean))
        '
        'tbCh8
        '
        resources.ApplyResources(Me.tbCh8, "tbCh8")
        Me.tbCh8.Name = "tbCh8"
        Me.HelpProvider1.SetShowHelp(Me.tbCh8, CType(resources.GetObject("tbCh8.ShowHelp"), Boolean))
        '
        'tbCh6
        '
        resources.ApplyResources(Me.tbCh6, "tbCh6")
        Me.tbCh6.Name = "tbCh6"
        Me.tbCh6.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.tbCh6, CType(resources.GetObject("tbCh6.ShowHelp"), Boolean))
        '
        'tbCh5
        '
        resources.ApplyResources(Me.tbCh5, "tbCh5")
        Me.tbCh5.Name = "tbCh5"
        Me.HelpProvider1.SetShowHelp(Me.tbCh5, CType(resources.GetObject("tbCh5.ShowHelp"), Boolean))
        '
        'tbCh4
        '
        resources.ApplyResources(Me.tbCh4, "tbCh4")
        Me.tbCh4.Name = "tbCh4"
        Me.HelpProvider1.SetShowHelp(Me.tbCh4, CType(resources.GetObject("tbCh4.ShowHelp"), Boolean))
        '
        'tbCh3
        '
        resources.ApplyResources(Me.tbCh3, "tbCh3")
        Me.tbCh3.Name = "tbCh3"
        Me.HelpProvider1.SetShowHelp(Me.tbCh3, CType(resources.GetObject("tbCh3.ShowHelp"), Boolean))
        '
        'tbCh2
        '
        resources.ApplyResources(Me.tbCh2, "tbCh2")
        Me.tbCh2.Name = "tbCh2"
        Me.HelpProvider1.SetShowHelp(Me.tbCh2, CType(resources.GetObject("tbCh2.ShowHelp"), Boolean))
        '
        'tbCh1
        '
        resources.ApplyResources(Me.tbCh1, "tbCh1")
        Me.tbCh1.Name = "tbCh1"
        Me.HelpProvider1.SetShowHelp(Me.tbCh1, CType(resources.GetObject("tbCh1.ShowHelp"), Boolean))
        '
        'tbCh0
        '
        resources.ApplyResources(Me.tbCh0, "tbCh0")
        Me.tbCh0.Name = "tbCh0"
        Me.HelpProvider1.SetShowHelp(Me.tbCh0, CType(resources.GetObject("tbCh0.ShowHelp"), Boolean))
        '
        'tbCh7
        '
        resources.ApplyResources(Me.tbCh7, "tbCh7")
        Me.tbCh7.Name = "tbCh7"
        Me.HelpProvider1.SetShowHelp(Me.tbCh7, CType(resources.GetObject("tbCh7.ShowHelp"), Boolean))
        '
        'btnReset2
        '
        resources.ApplyResources(Me.btnReset2, "btnReset2")
        Me.btnReset2.Name = "btnReset2"
        Me.HelpProvider1.SetShowHelp(Me.btnReset2, CType(resources.GetObject("btnReset2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnReset2, resources.GetString("btnReset2.ToolTip"))
        Me.btnReset2.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.HelpProvider1.SetShowHelp(Me.btnCancel, CType(resources.GetObject("btnCancel.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cbS0
        '
        resources.ApplyResources(Me.cbS0, "cbS0")
        Me.cbS0.Name = "cbS0"
        Me.HelpProvider1.SetShowHelp(Me.cbS0, CType(resources.GetObject("cbS0.ShowHelp"), Boolean))
        Me.cbS0.UseVisualStyleBackColor = True
        '
        'LabelSpecial
        '
        resources.ApplyResources(Me.LabelSpecial, "LabelSpecial")
        Me.LabelSpecial.Name = "LabelSpecial"
        Me.HelpProvider1.SetShowHelp(Me.LabelSpecial, CType(resources.GetObject("LabelSpecial.ShowHelp"), Boolean))
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.txtLabel, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh35, 0, 36)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh33, 0, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh34, 0, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelSpecial, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh32, 0, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh31, 0, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh30, 0, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh29, 0, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh28, 0, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh27, 0, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh26, 0, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh25, 0, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh24, 0, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh23, 0, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh22, 0, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh21, 0, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh20, 0, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh19, 0, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh18, 0, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh17, 0, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh16, 0, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh15, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh14, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh13, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh12, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh11, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh10, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh9, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh8, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh6, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh7, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh5, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh4, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh3, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh0, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh0, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh1, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh2, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh3, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh4, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh5, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh6, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh7, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh8, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh9, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh10, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh11, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh12, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh13, 2, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh14, 2, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh15, 2, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh16, 2, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh17, 2, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh18, 2, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh19, 2, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh20, 2, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh21, 2, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh22, 2, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh23, 2, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh24, 2, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh25, 2, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh26, 2, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh27, 2, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh28, 2, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh29, 2, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh30, 2, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh31, 2, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh32, 2, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh33, 2, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh34, 2, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCh35, 2, 36)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS0, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS3, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS4, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS5, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS6, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS7, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS8, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS9, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS10, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS11, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS12, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS13, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS14, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS15, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS16, 1, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS17, 1, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS18, 1, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS19, 1, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS20, 1, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS21, 1, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS22, 1, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS23, 1, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS24, 1, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS25, 1, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS26, 1, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS27, 1, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS28, 1, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS29, 1, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS30, 1, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS31, 1, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS32, 1, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS33, 1, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS34, 1, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.cbS35, 1, 36)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh0, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn0, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh1, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn1, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh2, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn2, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh3, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn3, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh4, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn4, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh5, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn5, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh6, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh7, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh8, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn6, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh9, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh10, 4, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh11, 4, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh12, 4, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh13, 4, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh14, 4, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh15, 4, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh16, 4, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh17, 4, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh18, 4, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh19, 4, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh20, 4, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh21, 4, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh22, 4, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh23, 4, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh24, 4, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh25, 4, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh26, 4, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh27, 4, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh28, 4, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh29, 4, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh30, 4, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh31, 4, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh32, 4, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh33, 4, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh34, 4, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh35, 4, 36)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn7, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn8, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn9, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn10, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn11, 3, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn12, 3, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn13, 3, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn14, 3, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn15, 3, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn16, 3, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn17, 3, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn18, 3, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn19, 3, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn20, 3, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn21, 3, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn22, 3, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn23, 3, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn24, 3, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn25, 3, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn26, 3, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn27, 3, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn28, 3, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn29, 3, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn30, 3, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn31, 3, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn32, 3, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn33, 3, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn34, 3, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.cbConn35, 3, 36)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.HelpProvider1.SetShowHelp(Me.TableLayoutPanel1, CType(resources.GetObject("TableLayoutPanel1.ShowHelp"), Boolean))
        '
        'txtLabel
        '
        Me.txtLabel.BackColor = System.Drawing.SystemColors.Control
        Me.txtLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtLabel, "txtLabel")
        Me.txtLabel.Name = "txtLabel"
        Me.HelpProvider1.SetShowHelp(Me.txtLabel, CType(resources.GetObject("txtLabel.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'btnCh0
        '
        resources.ApplyResources(Me.btnCh0, "btnCh0")
        Me.btnCh0.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh0.Name = "btnCh0"
        Me.HelpProvider1.SetShowHelp(Me.btnCh0, CType(resources.GetObject("btnCh0.ShowHelp"), Boolean))
        Me.btnCh0.UseVisualStyleBackColor = False
        '
        'btnCh1
        '
        resources.ApplyResources(Me.btnCh1, "btnCh1")
        Me.btnCh1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh1.Name = "btnCh1"
        Me.HelpProvider1.SetShowHelp(Me.btnCh1, CType(resources.GetObject("btnCh1.ShowHelp"), Boolean))
        Me.btnCh1.UseVisualStyleBackColor = False
        '
        'btnCh2
        '
        resources.ApplyResources(Me.btnCh2, "btnCh2")
        Me.btnCh2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh2.Name = "btnCh2"
        Me.HelpProvider1.SetShowHelp(Me.btnCh2, CType(resources.GetObject("btnCh2.ShowHelp"), Boolean))
        Me.btnCh2.UseVisualStyleBackColor = False
        '
        'btnCh3
        '
        resources.ApplyResources(Me.btnCh3, "btnCh3")
        Me.btnCh3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh3.Name = "btnCh3"
        Me.HelpProvider1.SetShowHelp(Me.btnCh3, CType(resources.GetObject("btnCh3.ShowHelp"), Boolean))
        Me.btnCh3.UseVisualStyleBackColor = False
        '
        'btnCh4
        '
        resources.ApplyResources(Me.btnCh4, "btnCh4")
        Me.btnCh4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh4.Name = "btnCh4"
        Me.HelpProvider1.SetShowHelp(Me.btnCh4, CType(resources.GetObject("btnCh4.ShowHelp"), Boolean))
        Me.btnCh4.UseVisualStyleBackColor = False
        '
        'btnCh5
        '
        resources.ApplyResources(Me.btnCh5, "btnCh5")
        Me.btnCh5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh5.Name = "btnCh5"
        Me.HelpProvider1.SetShowHelp(Me.btnCh5, CType(resources.GetObject("btnCh5.ShowHelp"), Boolean))
        Me.btnCh5.UseVisualStyleBackColor = False
        '
        'btnCh6
        '
        resources.ApplyResources(Me.btnCh6, "btnCh6")
        Me.btnCh6.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh6.Name = "btnCh6"
        Me.HelpProvider1.SetShowHelp(Me.btnCh6, CType(resources.GetObject("btnCh6.ShowHelp"), Boolean))
        Me.btnCh6.UseVisualStyleBackColor = False
        '
        'btnCh7
        '
        resources.ApplyResources(Me.btnCh7, "btnCh7")
        Me.btnCh7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh7.Name = "btnCh7"
        Me.HelpProvider1.SetShowHelp(Me.btnCh7, CType(resources.GetObject("btnCh7.ShowHelp"), Boolean))
        Me.btnCh7.UseVisualStyleBackColor = False
        '
        'btnCh8
        '
        resources.ApplyResources(Me.btnCh8, "btnCh8")
        Me.btnCh8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh8.Name = "btnCh8"
        Me.HelpProvider1.SetShowHelp(Me.btnCh8, CType(resources.GetObject("btnCh8.ShowHelp"), Boolean))
        Me.btnCh8.UseVisualStyleBackColor = False
        '
        'btnCh9
        '
        resources.ApplyResources(Me.btnCh9, "btnCh9")
        Me.btnCh9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh9.Name = "btnCh9"
        Me.HelpProvider1.SetShowHelp(Me.btnCh9, CType(resources.GetObject("btnCh9.ShowHelp"), Boolean))
        Me.btnCh9.UseVisualStyleBackColor = False
        '
        'btnCh10
        '
        resources.ApplyResources(Me.btnCh10, "btnCh10")
        Me.btnCh10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh10.Name = "btnCh10"
        Me.HelpProvider1.SetShowHelp(Me.btnCh10, CType(resources.GetObject("btnCh10.ShowHelp"), Boolean))
        Me.btnCh10.UseVisualStyleBackColor = False
        '
        'btnCh11
        '
        resources.ApplyResources(Me.btnCh11, "btnCh11")
        Me.btnCh11.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh11.Name = "btnCh11"
        Me.HelpProvider1.SetShowHelp(Me.btnCh11, CType(resources.GetObject("btnCh11.ShowHelp"), Boolean))
        Me.btnCh11.UseVisualStyleBackColor = False
        '
        'btnCh12
        '
        resources.ApplyResources(Me.btnCh12, "btnCh12")
        Me.btnCh12.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh12.Name = "btnCh12"
        Me.HelpProvider1.SetShowHelp(Me.btnCh12, CType(resources.GetObject("btnCh12.ShowHelp"), Boolean))
        Me.btnCh12.UseVisualStyleBackColor = False
        '
        'btnCh13
        '
        resources.ApplyResources(Me.btnCh13, "btnCh13")
        Me.btnCh13.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh13.Name = "btnCh13"
        Me.HelpProvider1.SetShowHelp(Me.btnCh13, CType(resources.GetObject("btnCh13.ShowHelp"), Boolean))
        Me.btnCh13.UseVisualStyleBackColor = False
        '
        'btnCh14
        '
        resources.ApplyResources(Me.btnCh14, "btnCh14")
        Me.btnCh14.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh14.Name = "btnCh14"
        Me.HelpProvider1.SetShowHelp(Me.btnCh14, CType(resources.GetObject("btnCh14.ShowHelp"), Boolean))
        Me.btnCh14.UseVisualStyleBackColor = False
        '
        'btnCh15
        '
        resources.ApplyResources(Me.btnCh15, "btnCh15")
        Me.btnCh15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh15.Name = "btnCh15"
        Me.HelpProvider1.SetShowHelp(Me.btnCh15, CType(resources.GetObject("btnCh15.ShowHelp"), Boolean))
        Me.btnCh15.UseVisualStyleBackColor = False
        '
        'btnCh16
        '
        resources.ApplyResources(Me.btnCh16, "btnCh16")
        Me.btnCh16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh16.Name = "btnCh16"
        Me.HelpProvider1.SetShowHelp(Me.btnCh16, CType(resources.GetObject("btnCh16.ShowHelp"), Boolean))
        Me.btnCh16.UseVisualStyleBackColor = False
        '
        'btnCh17
        '
        resources.ApplyResources(Me.btnCh17, "btnCh17")
        Me.btnCh17.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh17.Name = "btnCh17"
        Me.HelpProvider1.SetShowHelp(Me.btnCh17, CType(resources.GetObject("btnCh17.ShowHelp"), Boolean))
        Me.btnCh17.UseVisualStyleBackColor = False
        '
        'btnCh18
        '
        resources.ApplyResources(Me.btnCh18, "btnCh18")
        Me.btnCh18.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh18.Name = "btnCh18"
        Me.HelpProvider1.SetShowHelp(Me.btnCh18, CType(resources.GetObject("btnCh18.ShowHelp"), Boolean))
        Me.btnCh18.UseVisualStyleBackColor = False
        '
        'btnCh19
        '
        resources.ApplyResources(Me.btnCh19, "btnCh19")
        Me.btnCh19.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh19.Name = "btnCh19"
        Me.HelpProvider1.SetShowHelp(Me.btnCh19, CType(resources.GetObject("btnCh19.ShowHelp"), Boolean))
        Me.btnCh19.UseVisualStyleBackColor = False
        '
        'btnCh20
        '
        resources.ApplyResources(Me.btnCh20, "btnCh20")
        Me.btnCh20.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh20.Name = "btnCh20"
        Me.HelpProvider1.SetShowHelp(Me.btnCh20, CType(resources.GetObject("btnCh20.ShowHelp"), Boolean))
        Me.btnCh20.UseVisualStyleBackColor = False
        '
        'btnCh21
        '
        resources.ApplyResources(Me.btnCh21, "btnCh21")
        Me.btnCh21.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh21.Name = "btnCh21"
        Me.HelpProvider1.SetShowHelp(Me.btnCh21, CType(resources.GetObject("btnCh21.ShowHelp"), Boolean))
        Me.btnCh21.UseVisualStyleBackColor = False
        '
        'btnCh22
        '
        resources.ApplyResources(Me.btnCh22, "btnCh22")
        Me.btnCh22.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh22.Name = "btnCh22"
        Me.HelpProvider1.SetShowHelp(Me.btnCh22, CType(resources.GetObject("btnCh22.ShowHelp"), Boolean))
        Me.btnCh22.UseVisualStyleBackColor = False
        '
        'btnCh23
        '
        resources.ApplyResources(Me.btnCh23, "btnCh23")
        Me.btnCh23.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh23.Name = "btnCh23"
        Me.HelpProvider1.SetShowHelp(Me.btnCh23, CType(resources.GetObject("btnCh23.ShowHelp"), Boolean))
        Me.btnCh23.UseVisualStyleBackColor = False
        '
        'btnCh24
        '
        resources.ApplyResources(Me.btnCh24, "btnCh24")
        Me.btnCh24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh24.Name = "btnCh24"
        Me.HelpProvider1.SetShowHelp(Me.btnCh24, CType(resources.GetObject("btnCh24.ShowHelp"), Boolean))
        Me.btnCh24.UseVisualStyleBackColor = False
        '
        'btnCh25
        '
        resources.ApplyResources(Me.btnCh25, "btnCh25")
        Me.btnCh25.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh25.Name = "btnCh25"
        Me.HelpProvider1.SetShowHelp(Me.btnCh25, CType(resources.GetObject("btnCh25.ShowHelp"), Boolean))
        Me.btnCh25.UseVisualStyleBackColor = False
        '
        'btnCh26
        '
        resources.ApplyResources(Me.btnCh26, "btnCh26")
        Me.btnCh26.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh26.Name = "btnCh26"
        Me.HelpProvider1.SetShowHelp(Me.btnCh26, CType(resources.GetObject("btnCh26.ShowHelp"), Boolean))
        Me.btnCh26.UseVisualStyleBackColor = False
        '
        'btnCh27
        '
        resources.ApplyResources(Me.btnCh27, "btnCh27")
        Me.btnCh27.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh27.Name = "btnCh27"
        Me.HelpProvider1.SetShowHelp(Me.btnCh27, CType(resources.GetObject("btnCh27.ShowHelp"), Boolean))
        Me.btnCh27.UseVisualStyleBackColor = False
        '
        'btnCh28
        '
        resources.ApplyResources(Me.btnCh28, "btnCh28")
        Me.btnCh28.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh28.Name = "btnCh28"
        Me.HelpProvider1.SetShowHelp(Me.btnCh28, CType(resources.GetObject("btnCh28.ShowHelp"), Boolean))
        Me.btnCh28.UseVisualStyleBackColor = False
        '
        'btnCh29
        '
        resources.ApplyResources(Me.btnCh29, "btnCh29")
        Me.btnCh29.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh29.Name = "btnCh29"
        Me.HelpProvider1.SetShowHelp(Me.btnCh29, CType(resources.GetObject("btnCh29.ShowHelp"), Boolean))
        Me.btnCh29.UseVisualStyleBackColor = False
        '
        'btnCh30
        '
        resources.ApplyResources(Me.btnCh30, "btnCh30")
        Me.btnCh30.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh30.Name = "btnCh30"
        Me.HelpProvider1.SetShowHelp(Me.btnCh30, CType(resources.GetObject("btnCh30.ShowHelp"), Boolean))
        Me.btnCh30.UseVisualStyleBackColor = False
        '
        'btnCh31
        '
        resources.ApplyResources(Me.btnCh31, "btnCh31")
        Me.btnCh31.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh31.Name = "btnCh31"
        Me.HelpProvider1.SetShowHelp(Me.btnCh31, CType(resources.GetObject("btnCh31.ShowHelp"), Boolean))
        Me.btnCh31.UseVisualStyleBackColor = False
        '
        'btnCh32
        '
        resources.ApplyResources(Me.btnCh32, "btnCh32")
        Me.btnCh32.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh32.Name = "btnCh32"
        Me.HelpProvider1.SetShowHelp(Me.btnCh32, CType(resources.GetObject("btnCh32.ShowHelp"), Boolean))
        Me.btnCh32.UseVisualStyleBackColor = False
        '
        'btnCh33
        '
        resources.ApplyResources(Me.btnCh33, "btnCh33")
        Me.btnCh33.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh33.Name = "btnCh33"
        Me.HelpProvider1.SetShowHelp(Me.btnCh33, CType(resources.GetObject("btnCh33.ShowHelp"), Boolean))
        Me.btnCh33.UseVisualStyleBackColor = False
        '
        'btnCh34
        '
        resources.ApplyResources(Me.btnCh34, "btnCh34")
        Me.btnCh34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh34.Name = "btnCh34"
        Me.HelpProvider1.SetShowHelp(Me.btnCh34, CType(resources.GetObject("btnCh34.ShowHelp"), Boolean))
        Me.btnCh34.UseVisualStyleBackColor = False
        '
        'btnCh35
        '
        resources.ApplyResources(Me.btnCh35, "btnCh35")
        Me.btnCh35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCh35.Name = "btnCh35"
        Me.HelpProvider1.SetShowHelp(Me.btnCh35, CType(resources.GetObject("btnCh35.ShowHelp"), Boolean))
        Me.btnCh35.UseVisualStyleBackColor = False
        '
        'cbS1
        '
        resources.ApplyResources(Me.cbS1, "cbS1")
        Me.cbS1.Name = "cbS1"
        Me.HelpProvider1.SetShowHelp(Me.cbS1, CType(resources.GetObject("cbS1.ShowHelp"), Boolean))
        Me.cbS1.UseVisualStyleBackColor = True
        '
        'cbS2
        '
        resources.ApplyResources(Me.cbS2, "cbS2")
        Me.cbS2.Name = "cbS2"
        Me.HelpProvider1.SetShowHelp(Me.cbS2, CType(resources.GetObject("cbS2.ShowHelp"), Boolean))
        Me.cbS2.UseVisualStyleBackColor = True
        '
        'cbS3
        '
        resources.ApplyResources(Me.cbS3, "cbS3")
        Me.cbS3.Name = "cbS3"
        Me.HelpProvider1.SetShowHelp(Me.cbS3, CType(resources.GetObject("cbS3.ShowHelp"), Boolean))
        Me.cbS3.UseVisualStyleBackColor = True
        '
        'cbS4
        '
        resources.ApplyResources(Me.cbS4, "cbS4")
        Me.cbS4.Name = "cbS4"
        Me.HelpProvider1.SetShowHelp(Me.cbS4, CType(resources.GetObject("cbS4.ShowHelp"), Boolean))
        Me.cbS4.UseVisualStyleBackColor = True
        '
        'cbS5
        '
        resources.ApplyResources(Me.cbS5, "cbS5")
        Me.cbS5.Name = "cbS5"
        Me.HelpProvider1.SetShowHelp(Me.cbS5, CType(resources.GetObject("cbS5.ShowHelp"), Boolean))
        Me.cbS5.UseVisualStyleBackColor = True
        '
        'cbS6
        '
        resources.ApplyResources(Me.cbS6, "cbS6")
        Me.cbS6.Name = "cbS6"
        Me.HelpProvider1.SetShowHelp(Me.cbS6, CType(resources.GetObject("cbS6.ShowHelp"), Boolean))
        Me.cbS6.UseVisualStyleBackColor = True
        '
        'cbS7
        '
        resources.ApplyResources(Me.cbS7, "cbS7")
        Me.cbS7.Name = "cbS7"
        Me.HelpProvider1.SetShowHelp(Me.cbS7, CType(resources.GetObject("cbS7.ShowHelp"), Boolean))
        Me.cbS7.UseVisualStyleBackColor = True
        '
        'cbS8
        '
        resources.ApplyResources(Me.cbS8, "cbS8")
        Me.cbS8.Name = "cbS8"
        Me.HelpProvider1.SetShowHelp(Me.cbS8, CType(resources.GetObject("cbS8.ShowHelp"), Boolean))
        Me.cbS8.UseVisualStyleBackColor = True
        '
        'cbS9
        '
        resources.ApplyResources(Me.cbS9, "cbS9")
        Me.cbS9.Name = "cbS9"
        Me.HelpProvider1.SetShowHelp(Me.cbS9, CType(resources.GetObject("cbS9.ShowHelp"), Boolean))
        Me.cbS9.UseVisualStyleBackColor = True
        '
        'cbS10
        '
        resources.ApplyResources(Me.cbS10, "cbS10")
        Me.cbS10.Name = "cbS10"
        Me.HelpProvider1.SetShowHelp(Me.cbS10, CType(resources.GetObject("cbS10.ShowHelp"), Boolean))
        Me.cbS10.UseVisualStyleBackColor = True
        '
        'cbS11
        '
        resources.ApplyResources(Me.cbS11, "cbS11")
        Me.cbS11.Name = "cbS11"
        Me.HelpProvider1.SetShowHelp(Me.cbS11, CType(resources.GetObject("cbS11.ShowHelp"), Boolean))
        Me.cbS11.UseVisualStyleBackColor = True
        '
        'cbS12
        '
        resources.ApplyResources(Me.cbS12, "cbS12")
        Me.cbS12.Name = "cbS12"
        Me.HelpProvider1.SetShowHelp(Me.cbS12, CType(resources.GetObject("cbS12.ShowHelp"), Boolean))
        Me.cbS12.UseVisualStyleBackColor = True
        '
        'cbS13
        '
        resources.ApplyResources(Me.cbS13, "cbS13")
        Me.cbS13.Name = "cbS13"
        Me.HelpProvider1.SetShowHelp(Me.cbS13, CType(resources.GetObject("cbS13.ShowHelp"), Boolean))
        Me.cbS13.UseVisualStyleBackColor = True
        '
        'cbS14
        '
        resources.ApplyResources(Me.cbS14, "cbS14")
        Me.cbS14.Name = "cbS14"
        Me.HelpProvider1.SetShowHelp(Me.cbS14, CType(resources.GetObject("cbS14.ShowHelp"), Boolean))
        Me.cbS14.UseVisualStyleBackColor = True
        '
        'cbS15
        '
        resources.ApplyResources(Me.cbS15, "cbS15")
        Me.cbS15.Name = "cbS15"
        Me.HelpProvider1.SetShowHelp(Me.cbS15, CType(resources.GetObject("cbS15.ShowHelp"), Boolean))
        Me.cbS15.UseVisualStyleBackColor = True
        '
        'cbS16
        '
        resources.ApplyResources(Me.cbS16, "cbS16")
        Me.cbS16.Name = "cbS16"
        Me.HelpProvider1.SetShowHelp(Me.cbS16, CType(resources.GetObject("cbS16.ShowHelp"), Boolean))
        Me.cbS16.UseVisualStyleBackColor = True
        '
        'cbS17
        '
        resources.ApplyResources(Me.cbS17, "cbS17")
        Me.cbS17.Name = "cbS17"
        Me.HelpProvider1.SetShowHelp(Me.cbS17, CType(resources.GetObject("cbS17.ShowHelp"), Boolean))
        Me.cbS17.UseVisualStyleBackColor = True
        '
        'cbS18
        '
        resources.ApplyResources(Me.cbS18, "cbS18")
        Me.cbS18.Name = "cbS18"
        Me.HelpProvider1.SetShowHelp(Me.cbS18, CType(resources.GetObject("cbS18.ShowHelp"), Boolean))
        Me.cbS18.UseVisualStyleBackColor = True
        '
        'cbS19
        '
        resources.ApplyResources(Me.cbS19, "cbS19")
        Me.cbS19.Name = "cbS19"
        Me.HelpProvider1.SetShowHelp(Me.cbS19, CType(resources.GetObject("cbS19.ShowHelp"), Boolean))
        Me.cbS19.UseVisualStyleBackColor = True
        '
        'cbS20
        '
        resources.ApplyResources(Me.cbS20, "cbS20")
        Me.cbS20.Name = "cbS20"
        Me.HelpProvider1.SetShowHelp(Me.cbS20, CType(resources.GetObject("cbS20.ShowHelp"), Boolean))
        Me.cbS20.UseVisualStyleBackColor = True
        '
        'cbS21
        '
        resources.ApplyResources(Me.cbS21, "cbS21")
        Me.cbS21.Name = "cbS21"
        Me.HelpProvider1.SetShowHelp(Me.cbS21, CType(resources.GetObject("cbS21.ShowHelp"), Boolean))
        Me.cbS21.UseVisualStyleBackColor = True
        '
        'cbS22
        '
        resources.ApplyResources(Me.cbS22, "cbS22")
        Me.cbS22.Name = "cbS22"
        Me.HelpProvider1.SetShowHelp(Me.cbS22, CType(resources.GetObject("cbS22.ShowHelp"), Boolean))
        Me.cbS22.UseVisualStyleBackColor = True
        '
        'cbS23
        '
        resources.ApplyResources(Me.cbS23, "cbS23")
        Me.cbS23.Name = "cbS23"
        Me.HelpProvider1.SetShowHelp(Me.cbS23, CType(resources.GetObject("cbS23.ShowHelp"), Boolean))
        Me.cbS23.UseVisualStyleBackColor = True
        '
        'cbS24
        '
        resources.ApplyResources(Me.cbS24, "cbS24")
        Me.cbS24.Name = "cbS24"
        Me.HelpProvider1.SetShowHelp(Me.cbS24, CType(resources.GetObject("cbS24.ShowHelp"), Boolean))
        Me.cbS24.UseVisualStyleBackColor = True
        '
        'cbS25
        '
        resources.ApplyResources(Me.cbS25, "cbS25")
        Me.cbS25.Name = "cbS25"
        Me.HelpProvider1.SetShowHelp(Me.cbS25, CType(resources.GetObject("cbS25.ShowHelp"), Boolean))
        Me.cbS25.UseVisualStyleBackColor = True
        '
        'cbS26
        '
        resources.ApplyResources(Me.cbS26, "cbS26")
        Me.cbS26.Name = "cbS26"
        Me.HelpProvider1.SetShowHelp(Me.cbS26, CType(resources.GetObject("cbS26.ShowHelp"), Boolean))
        Me.cbS26.UseVisualStyleBackColor = True
        '
        'cbS27
        '
        resources.ApplyResources(Me.cbS27, "cbS27")
        Me.cbS27.Name = "cbS27"
        Me.HelpProvider1.SetShowHelp(Me.cbS27, CType(resources.GetObject("cbS27.ShowHelp"), Boolean))
        Me.cbS27.UseVisualStyleBackColor = True
        '
        'cbS28
        '
        resources.ApplyResources(Me.cbS28, "cbS28")
        Me.cbS28.Name = "cbS28"
        Me.HelpProvider1.SetShowHelp(Me.cbS28, CType(resources.GetObject("cbS28.ShowHelp"), Boolean))
        Me.cbS28.UseVisualStyleBackColor = True
        '
        'cbS29
        '
        resources.ApplyResources(Me.cbS29, "cbS29")
        Me.cbS29.Name = "cbS29"
        Me.HelpProvider1.SetShowHelp(Me.cbS29, CType(resources.GetObject("cbS29.ShowHelp"), Boolean))
        Me.cbS29.UseVisualStyleBackColor = True
        '
        'cbS30
        '
        resources.ApplyResources(Me.cbS30, "cbS30")
        Me.cbS30.Name = "cbS30"
        Me.HelpProvider1.SetShowHelp(Me.cbS30, CType(resources.GetObject("cbS30.ShowHelp"), Boolean))
        Me.cbS30.UseVisualStyleBackColor = True
        '
        'cbS31
        '
        resources.ApplyResources(Me.cbS31, "cbS31")
        Me.cbS31.Name = "cbS31"
        Me.HelpProvider1.SetShowHelp(Me.cbS31, CType(resources.GetObject("cbS31.ShowHelp"), Boolean))
        Me.cbS31.UseVisualStyleBackColor = True
        '
        'cbS32
        '
        resources.ApplyResources(Me.cbS32, "cbS32")
        Me.cbS32.Name = "cbS32"
        Me.HelpProvider1.SetShowHelp(Me.cbS32, CType(resources.GetObject("cbS32.ShowHelp"), Boolean))
        Me.cbS32.UseVisualStyleBackColor = True
        '
        'cbS33
        '
        resources.ApplyResources(Me.cbS33, "cbS33")
        Me.cbS33.Name = "cbS33"
        Me.HelpProvider1.SetShowHelp(Me.cbS33, CType(resources.GetObject("cbS33.ShowHelp"), Boolean))
        Me.cbS33.UseVisualStyleBackColor = True
        '
        'cbS34
        '
        resources.ApplyResources(Me.cbS34, "cbS34")
        Me.cbS34.Name = "cbS34"
        Me.HelpProvider1.SetShowHelp(Me.cbS34, CType(resources.GetObject("cbS34.ShowHelp"), Boolean))
        Me.cbS34.UseVisualStyleBackColor = True
        '
        'cbS35
        '
        resources.ApplyResources(Me.cbS35, "cbS35")
        Me.cbS35.Name = "cbS35"
        Me.HelpProvider1.SetShowHelp(Me.cbS35, CType(resources.GetObject("cbS35.ShowHelp"), Boolean))
        Me.cbS35.UseVisualStyleBackColor = True
        '
        'cboCh0
        '
        resources.ApplyResources(Me.cboCh0, "cboCh0")
        Me.cboCh0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh0.FormattingEnabled = True
        Me.cboCh0.Name = "cboCh0"
        Me.HelpProvider1.SetShowHelp(Me.cboCh0, CType(resources.GetObject("cboCh0.ShowHelp"), Boolean))
        '
        'cbConn0
        '
        resources.ApplyResources(Me.cbConn0, "cbConn0")
        Me.cbConn0.Name = "cbConn0"
        Me.HelpProvider1.SetShowHelp(Me.cbConn0, CType(resources.GetObject("cbConn0.ShowHelp"), Boolean))
        Me.cbConn0.UseVisualStyleBackColor = True
        '
        'cboCh1
        '
        resources.ApplyResources(Me.cboCh1, "cboCh1")
        Me.cboCh1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh1.FormattingEnabled = True
        Me.cboCh1.Name = "cboCh1"
        Me.HelpProvider1.SetShowHelp(Me.cboCh1, CType(resources.GetObject("cboCh1.ShowHelp"), Boolean))
        '
        'cbConn1
        '
        resources.ApplyResources(Me.cbConn1, "cbConn1")
        Me.cbConn1.Name = "cbConn1"
        Me.HelpProvider1.SetShowHelp(Me.cbConn1, CType(resources.GetObject("cbConn1.ShowHelp"), Boolean))
        Me.cbConn1.UseVisualStyleBackColor = True
        '
        'cboCh2
        '
        resources.ApplyResources(Me.cboCh2, "cboCh2")
        Me.cboCh2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh2.FormattingEnabled = True
        Me.cboCh2.Name = "cboCh2"
        Me.HelpProvider1.SetShowHelp(Me.cboCh2, CType(resources.GetObject("cboCh2.ShowHelp"), Boolean))
        '
        'cbConn2
        '
        resources.ApplyResources(Me.cbConn2, "cbConn2")
        Me.cbConn2.Name = "cbConn2"
        Me.HelpProvider1.SetShowHelp(Me.cbConn2, CType(resources.GetObject("cbConn2.ShowHelp"), Boolean))
        Me.cbConn2.UseVisualStyleBackColor = True
        '
        'cboCh3
        '
        resources.ApplyResources(Me.cboCh3, "cboCh3")
        Me.cboCh3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh3.FormattingEnabled = True
        Me.cboCh3.Name = "cboCh3"
        Me.HelpProvider1.SetShowHelp(Me.cboCh3, CType(resources.GetObject("cboCh3.ShowHelp"), Boolean))
        '
        'cbConn3
        '
        resources.ApplyResources(Me.cbConn3, "cbConn3")
        Me.cbConn3.Name = "cbConn3"
        Me.HelpProvider1.SetShowHelp(Me.cbConn3, CType(resources.GetObject("cbConn3.ShowHelp"), Boolean))
        Me.cbConn3.UseVisualStyleBackColor = True
        '
        'cboCh4
        '
        resources.ApplyResources(Me.cboCh4, "cboCh4")
        Me.cboCh4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh4.FormattingEnabled = True
        Me.cboCh4.Name = "cboCh4"
        Me.HelpProvider1.SetShowHelp(Me.cboCh4, CType(resources.GetObject("cboCh4.ShowHelp"), Boolean))
        '
        'cbConn4
        '
        resources.ApplyResources(Me.cbConn4, "cbConn4")
        Me.cbConn4.Name = "cbConn4"
        Me.HelpProvider1.SetShowHelp(Me.cbConn4, CType(resources.GetObject("cbConn4.ShowHelp"), Boolean))
        Me.cbConn4.UseVisualStyleBackColor = True
        '
        'cboCh5
        '
        resources.ApplyResources(Me.cboCh5, "cboCh5")
        Me.cboCh5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh5.FormattingEnabled = True
        Me.cboCh5.Name = "cboCh5"
        Me.HelpProvider1.SetShowHelp(Me.cboCh5, CType(resources.GetObject("cboCh5.ShowHelp"), Boolean))
        '
        'cbConn5
        '
        resources.ApplyResources(Me.cbConn5, "cbConn5")
        Me.cbConn5.Name = "cbConn5"
        Me.HelpProvider1.SetShowHelp(Me.cbConn5, CType(resources.GetObject("cbConn5.ShowHelp"), Boolean))
        Me.cbConn5.UseVisualStyleBackColor = True
        '
        'cboCh6
        '
        resources.ApplyResources(Me.cboCh6, "cboCh6")
        Me.cboCh6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh6.FormattingEnabled = True
        Me.cboCh6.Name = "cboCh6"
        Me.HelpProvider1.SetShowHelp(Me.cboCh6, CType(resources.GetObject("cboCh6.ShowHelp"), Boolean))
        '
        'cboCh7
        '
        resources.ApplyResources(Me.cboCh7, "cboCh7")
        Me.cboCh7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh7.FormattingEnabled = True
        Me.cboCh7.Name = "cboCh7"
        Me.HelpProvider1.SetShowHelp(Me.cboCh7, CType(resources.GetObject("cboCh7.ShowHelp"), Boolean))
        '
        'cboCh8
        '
        resources.ApplyResources(Me.cboCh8, "cboCh8")
        Me.cboCh8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh8.FormattingEnabled = True
        Me.cboCh8.Name = "cboCh8"
        Me.HelpProvider1.SetShowHelp(Me.cboCh8, CType(resources.GetObject("cboCh8.ShowHelp"), Boolean))
        '
        'cbConn6
        '
        resources.ApplyResources(Me.cbConn6, "cbConn6")
        Me.cbConn6.Name = "cbConn6"
        Me.HelpProvider1.SetShowHelp(Me.cbConn6, CType(resources.GetObject("cbConn6.ShowHelp"), Boolean))
        Me.cbConn6.UseVisualStyleBackColor = True
        '
        'cboCh9
        '
        resources.ApplyResources(Me.cboCh9, "cboCh9")
        Me.cboCh9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh9.FormattingEnabled = True
        Me.cboCh9.Name = "cboCh9"
        Me.HelpProvider1.SetShowHelp(Me.cboCh9, CType(resources.GetObject("cboCh9.ShowHelp"), Boolean))
        '
        'cboCh10
        '
        resources.ApplyResources(Me.cboCh10, "cboCh10")
        Me.cboCh10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh10.FormattingEnabled = True
        Me.cboCh10.Name = "cboCh10"
        Me.HelpProvider1.SetShowHelp(Me.cboCh10, CType(resources.GetObject("cboCh10.ShowHelp"), Boolean))
        '
        'cboCh11
        '
        resources.ApplyResources(Me.cboCh11, "cboCh11")
        Me.cboCh11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh11.FormattingEnabled = True
        Me.cboCh11.Name = "cboCh11"
        Me.HelpProvider1.SetShowHelp(Me.cboCh11, CType(resources.GetObject("cboCh11.ShowHelp"), Boolean))
        '
        'cboCh12
        '
        resources.ApplyResources(Me.cboCh12, "cboCh12")
        Me.cboCh12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh12.FormattingEnabled = True
        Me.cboCh12.Name = "cboCh12"
        Me.HelpProvider1.SetShowHelp(Me.cboCh12, CType(resources.GetObject("cboCh12.ShowHelp"), Boolean))
        '
        'cboCh13
        '
        resources.ApplyResources(Me.cboCh13, "cboCh13")
        Me.cboCh13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh13.FormattingEnabled = True
        Me.cboCh13.Name = "cboCh13"
        Me.HelpProvider1.SetShowHelp(Me.cboCh13, CType(resources.GetObject("cboCh13.ShowHelp"), Boolean))
        '
        'cboCh14
        '
        resources.ApplyResources(Me.cboCh14, "cboCh14")
        Me.cboCh14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh14.FormattingEnabled = True
        Me.cboCh14.Name = "cboCh14"
        Me.HelpProvider1.SetShowHelp(Me.cboCh14, CType(resources.GetObject("cboCh14.ShowHelp"), Boolean))
        '
        'cboCh15
        '
        resources.ApplyResources(Me.cboCh15, "cboCh15")
        Me.cboCh15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh15.FormattingEnabled = True
        Me.cboCh15.Name = "cboCh15"
        Me.HelpProvider1.SetShowHelp(Me.cboCh15, CType(resources.GetObject("cboCh15.ShowHelp"), Boolean))
        '
        'cboCh16
        '
        resources.ApplyResources(Me.cboCh16, "cboCh16")
        Me.cboCh16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh16.FormattingEnabled = True
        Me.cboCh16.Name = "cboCh16"
        Me.HelpProvider1.SetShowHelp(Me.cboCh16, CType(resources.GetObject("cboCh16.ShowHelp"), Boolean))
        '
        'cboCh17
        '
        resources.ApplyResources(Me.cboCh17, "cboCh17")
        Me.cboCh17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh17.FormattingEnabled = True
        Me.cboCh17.Name = "cboCh17"
        Me.HelpProvider1.SetShowHelp(Me.cboCh17, CType(resources.GetObject("cboCh17.ShowHelp"), Boolean))
        '
        'cboCh18
        '
        resources.ApplyResources(Me.cboCh18, "cboCh18")
        Me.cboCh18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh18.FormattingEnabled = True
        Me.cboCh18.Name = "cboCh18"
        Me.HelpProvider1.SetShowHelp(Me.cboCh18, CType(resources.GetObject("cboCh18.ShowHelp"), Boolean))
        '
        'cboCh19
        '
        resources.ApplyResources(Me.cboCh19, "cboCh19")
        Me.cboCh19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh19.FormattingEnabled = True
        Me.cboCh19.Name = "cboCh19"
        Me.HelpProvider1.SetShowHelp(Me.cboCh19, CType(resources.GetObject("cboCh19.ShowHelp"), Boolean))
        '
        'cboCh20
        '
        resources.ApplyResources(Me.cboCh20, "cboCh20")
        Me.cboCh20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh20.FormattingEnabled = True
        Me.cboCh20.Name = "cboCh20"
        Me.HelpProvider1.SetShowHelp(Me.cboCh20, CType(resources.GetObject("cboCh20.ShowHelp"), Boolean))
        '
        'cboCh21
        '
        resources.ApplyResources(Me.cboCh21, "cboCh21")
        Me.cboCh21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh21.FormattingEnabled = True
        Me.cboCh21.Name = "cboCh21"
        Me.HelpProvider1.SetShowHelp(Me.cboCh21, CType(resources.GetObject("cboCh21.ShowHelp"), Boolean))
        '
        'cboCh22
        '
        resources.ApplyResources(Me.cboCh22, "cboCh22")
        Me.cboCh22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh22.FormattingEnabled = True
        Me.cboCh22.Name = "cboCh22"
        Me.HelpProvider1.SetShowHelp(Me.cboCh22, CType(resources.GetObject("cboCh22.ShowHelp"), Boolean))
        '
        'cboCh23
        '
        resources.ApplyResources(Me.cboCh23, "cboCh23")
        Me.cboCh23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh23.FormattingEnabled = True
        Me.cboCh23.Name = "cboCh23"
        Me.HelpProvider1.SetShowHelp(Me.cboCh23, CType(resources.GetObject("cboCh23.ShowHelp"), Boolean))
        '
        'cboCh24
        '
        resources.ApplyResources(Me.cboCh24, "cboCh24")
        Me.cboCh24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh24.FormattingEnabled = True
        Me.cboCh24.Name = "cboCh24"
        Me.HelpProvider1.SetShowHelp(Me.cboCh24, CType(resources.GetObject("cboCh24.ShowHelp"), Boolean))
        '
        'cboCh25
        '
        resources.ApplyResources(Me.cboCh25, "cboCh25")
        Me.cboCh25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh25.FormattingEnabled = True
        Me.cboCh25.Name = "cboCh25"
        Me.HelpProvider1.SetShowHelp(Me.cboCh25, CType(resources.GetObject("cboCh25.ShowHelp"), Boolean))
        '
        'cboCh26
        '
        resources.ApplyResources(Me.cboCh26, "cboCh26")
        Me.cboCh26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh26.FormattingEnabled = True
        Me.cboCh26.Name = "cboCh26"
        Me.HelpProvider1.SetShowHelp(Me.cboCh26, CType(resources.GetObject("cboCh26.ShowHelp"), Boolean))
        '
        'cboCh27
        '
        resources.ApplyResources(Me.cboCh27, "cboCh27")
        Me.cboCh27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh27.FormattingEnabled = True
        Me.cboCh27.Name = "cboCh27"
        Me.HelpProvider1.SetShowHelp(Me.cboCh27, CType(resources.GetObject("cboCh27.ShowHelp"), Boolean))
        '
        'cboCh28
        '
        resources.ApplyResources(Me.cboCh28, "cboCh28")
        Me.cboCh28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh28.FormattingEnabled = True
        Me.cboCh28.Name = "cboCh28"
        Me.HelpProvider1.SetShowHelp(Me.cboCh28, CType(resources.GetObject("cboCh28.ShowHelp"), Boolean))
        '
        'cboCh29
        '
        resources.ApplyResources(Me.cboCh29, "cboCh29")
        Me.cboCh29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh29.FormattingEnabled = True
        Me.cboCh29.Name = "cboCh29"
        Me.HelpProvider1.SetShowHelp(Me.cboCh29, CType(resources.GetObject("cboCh29.ShowHelp"), Boolean))
        '
        'cboCh30
        '
        resources.ApplyResources(Me.cboCh30, "cboCh30")
        Me.cboCh30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh30.FormattingEnabled = True
        Me.cboCh30.Name = "cboCh30"
        Me.HelpProvider1.SetShowHelp(Me.cboCh30, CType(resources.GetObject("cboCh30.ShowHelp"), Boolean))
        '
        'cboCh31
        '
        resources.ApplyResources(Me.cboCh31, "cboCh31")
        Me.cboCh31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh31.FormattingEnabled = True
        Me.cboCh31.Name = "cboCh31"
        Me.HelpProvider1.SetShowHelp(Me.cboCh31, CType(resources.GetObject("cboCh31.ShowHelp"), Boolean))
        '
        'cboCh32
        '
        resources.ApplyResources(Me.cboCh32, "cboCh32")
        Me.cboCh32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh32.FormattingEnabled = True
        Me.cboCh32.Name = "cboCh32"
        Me.HelpProvider1.SetShowHelp(Me.cboCh32, CType(resources.GetObject("cboCh32.ShowHelp"), Boolean))
        '
        'cboCh33
        '
        resources.ApplyResources(Me.cboCh33, "cboCh33")
        Me.cboCh33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh33.FormattingEnabled = True
        Me.cboCh33.Name = "cboCh33"
        Me.HelpProvider1.SetShowHelp(Me.cboCh33, CType(resources.GetObject("cboCh33.ShowHelp"), Boolean))
        '
        'cboCh34
        '
        resources.ApplyResources(Me.cboCh34, "cboCh34")
        Me.cboCh34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh34.FormattingEnabled = True
        Me.cboCh34.Name = "cboCh34"
        Me.HelpProvider1.SetShowHelp(Me.cboCh34, CType(resources.GetObject("cboCh34.ShowHelp"), Boolean))
        '
        'cboCh35
        '
        resources.ApplyResources(Me.cboCh35, "cboCh35")
        Me.cboCh35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh35.FormattingEnabled = True
        Me.cboCh35.Name = "cboCh35"
        Me.HelpProvider1.SetShowHelp(Me.cboCh35, CType(resources.GetObject("cboCh35.ShowHelp"), Boolean))
        '
        'cbConn7
        '
        resources.ApplyResources(Me.cbConn7, "cbConn7")
        Me.cbConn7.Name = "cbConn7"
        Me.HelpProvider1.SetShowHelp(Me.cbConn7, CType(resources.GetObject("cbConn7.ShowHelp"), Boolean))
        Me.cbConn7.UseVisualStyleBackColor = True
        '
        'cbConn8
        '
        resources.ApplyResources(Me.cbConn8, "cbConn8")
        Me.cbConn8.Name = "cbConn8"
        Me.HelpProvider1.SetShowHelp(Me.cbConn8, CType(resources.GetObject("cbConn8.ShowHelp"), Boolean))
        Me.cbConn8.UseVisualStyleBackColor = True
        '
        'cbConn9
        '
        resources.ApplyResources(Me.cbConn9, "cbConn9")
        Me.cbConn9.Name = "cbConn9"
        Me.HelpProvider1.SetShowHelp(Me.cbConn9, CType(resources.GetObject("cbConn9.ShowHelp"), Boolean))
        Me.cbConn9.UseVisualStyleBackColor = True
        '
        'cbConn10
        '
        resources.ApplyResources(Me.cbConn10, "cbConn10")
        Me.cbConn10.Name = "cbConn10"
        Me.HelpProvider1.SetShowHelp(Me.cbConn10, CType(resources.GetObject("cbConn10.ShowHelp"), Boolean))
        Me.cbConn10.UseVisualStyleBackColor = True
        '
        'cbConn11
        '
        resources.ApplyResources(Me.cbConn11, "cbConn11")
        Me.cbConn11.Name = "cbConn11"
        Me.HelpProvider1.SetShowHelp(Me.cbConn11, CType(resources.GetObject("cbConn11.ShowHelp"), Boolean))
        Me.cbConn11.UseVisualStyleBackColor = True
        '
        'cbConn12
        '
        resources.ApplyResources(Me.cbConn12, "cbConn12")
        Me.cbConn12.Name = "cbConn12"
        Me.HelpProvider1.SetShowHelp(Me.cbConn12, CType(resources.GetObject("cbConn12.ShowHelp"), Boolean))
        Me.cbConn12.UseVisualStyleBackColor = True
        '
        'cbConn13
        '
        resources.ApplyResources(Me.cbConn13, "cbConn13")
        Me.cbConn13.Name = "cbConn13"
        Me.HelpProvider1.SetShowHelp(Me.cbConn13, CType(resources.GetObject("cbConn13.ShowHelp"), Boolean))
        Me.cbConn13.UseVisualStyleBackColor = True
        '
        'cbConn14
        '
        resources.ApplyResources(Me.cbConn14, "cbConn14")
        Me.cbConn14.Name = "cbConn14"
        Me.HelpProvider1.SetShowHelp(Me.cbConn14, CType(resources.GetObject("cbConn14.ShowHelp"), Boolean))
        Me.cbConn14.UseVisualStyleBackColor = True
        '
        'cbConn15
        '
        resources.ApplyResources(Me.cbConn15, "cbConn15")
        Me.cbConn15.Name = "cbConn15"
        Me.HelpProvider1.SetShowHelp(Me.cbConn15, CType(resources.GetObject("cbConn15.ShowHelp"), Boolean))
        Me.cbConn15.UseVisualStyleBackColor = True
        '
        'cbConn16
        '
        resources.ApplyResources(Me.cbConn16, "cbConn16")
        Me.cbConn16.Name = "cbConn16"
        Me.HelpProvider1.SetShowHelp(Me.cbConn16, CType(resources.GetObject("cbConn16.ShowHelp"), Boolean))
        Me.cbConn16.UseVisualStyleBackColor = True
        '
        'cbConn17
        '
        resources.ApplyResources(Me.cbConn17, "cbConn17")
        Me.cbConn17.Name = "cbConn17"
        Me.HelpProvider1.SetShowHelp(Me.cbConn17, CType(resources.GetObject("cbConn17.ShowHelp"), Boolean))
        Me.cbConn17.UseVisualStyleBackColor = True
        '
        'cbConn18
        '
        resources.ApplyResources(Me.cbConn18, "cbConn18")
        Me.cbConn18.Name = "cbConn18"
        Me.HelpProvider1.SetShowHelp(Me.cbConn18, CType(resources.GetObject("cbConn18.ShowHelp"), Boolean))
        Me.cbConn18.UseVisualStyleBackColor = True
        '
        'cbConn19
        '
        resources.ApplyResources(Me.cbConn19, "cbConn19")
        Me.cbConn19.Name = "cbConn19"
        Me.HelpProvider1.SetShowHelp(Me.cbConn19, CType(resources.GetObject("cbConn19.ShowHelp"), Boolean))
        Me.cbConn19.UseVisualStyleBackColor = True
        '
        'cbConn20
        '
        resources.ApplyResources(Me.cbConn20, "cbConn20")
        Me.cbConn20.Name = "cbConn20"
        Me.HelpProvider1.SetShowHelp(Me.cbConn20, CType(resources.GetObject("cbConn20.ShowHelp"), Boolean))
        Me.cbConn20.UseVisualStyleBackColor = True
        '
        'cbConn21
        '
        resources.ApplyResources(Me.cbConn21, "cbConn21")
        Me.cbConn21.Name = "cbConn21"
        Me.HelpProvider1.SetShowHelp(Me.cbConn21, CType(resources.GetObject("cbConn21.ShowHelp"), Boolean))
        Me.cbConn21.UseVisualStyleBackColor = True
        '
        'cbConn22
        '
        resources.ApplyResources(Me.cbConn22, "cbConn22")
        Me.cbConn22.Name = "cbConn22"
        Me.HelpProvider1.SetShowHelp(Me.cbConn22, CType(resources.GetObject("cbConn22.ShowHelp"), Boolean))
        Me.cbConn22.UseVisualStyleBackColor = True
        '
        'cbConn23
        '
        resources.ApplyResources(Me.cbConn23, "cbConn23")
        Me.cbConn23.Name = "cbConn23"
        Me.HelpProvider1.SetShowHelp(Me.cbConn23, CType(resources.GetObject("cbConn23.ShowHelp"), Boolean))
        Me.cbConn23.UseVisualStyleBackColor = True
        '
        'cbConn24
        '
        resources.ApplyResources(Me.cbConn24, "cbConn24")
        Me.cbConn24.Name = "cbConn24"
        Me.HelpProvider1.SetShowHelp(Me.cbConn24, CType(resources.GetObject("cbConn24.ShowHelp"), Boolean))
        Me.cbConn24.UseVisualStyleBackColor = True
        '
        'cbConn25
        '
        resources.ApplyResources(Me.cbConn25, "cbConn25")
        Me.cbConn25.Name = "cbConn25"
        Me.HelpProvider1.SetShowHelp(Me.cbConn25, CType(resources.GetObject("cbConn25.ShowHelp"), Boolean))
        Me.cbConn25.UseVisualStyleBackColor = True
        '
        'cbConn26
        '
        resources.ApplyResources(Me.cbConn26, "cbConn26")
        Me.cbConn26.Name = "cbConn26"
        Me.HelpProvider1.SetShowHelp(Me.cbConn26, CType(resources.GetObject("cbConn26.ShowHelp"), Boolean))
        Me.cbConn26.UseVisualStyleBackColor = True
        '
        'cbConn27
        '
        resources.ApplyResources(Me.cbConn27, "cbConn27")
        Me.cbConn27.Name = "cbConn27"
        Me.HelpProvider1.SetShowHelp(Me.cbConn27, CType(resources.GetObject("cbConn27.ShowHelp"), Boolean))
        Me.cbConn27.UseVisualStyleBackColor = True
        '
        'cbConn28
        '
        resources.ApplyResources(Me.cbConn28, "cbConn28")
        Me.cbConn28.Name = "cbConn28"
        Me.HelpProvider1.SetShowHelp(Me.cbConn28, CType(resources.GetObject("cbConn28.ShowHelp"), Boolean))
        Me.cbConn28.UseVisualStyleBackColor = True
        '
        'cbConn29
        '
        resources.ApplyResources(Me.cbConn29, "cbConn29")
        Me.cbConn29.Name = "cbConn29"
        Me.HelpProvider1.SetShowHelp(Me.cbConn29, CType(resources.GetObject("cbConn29.ShowHelp"), Boolean))
        Me.cbConn29.UseVisualStyleBackColor = True
        '
        'cbConn30
        '
        resources.ApplyResources(Me.cbConn30, "cbConn30")
        Me.cbConn30.Name = "cbConn30"
        Me.HelpProvider1.SetShowHelp(Me.cbConn30, CType(resources.GetObject("cbConn30.ShowHelp"), Boolean))
        Me.cbConn30.UseVisualStyleBackColor = True
        '
        'cbConn31
        '
        resources.ApplyResources(Me.cbConn31, "cbConn31")
        Me.cbConn31.Name = "cbConn31"
        Me.HelpProvider1.SetShowHelp(Me.cbConn31, CType(resources.GetObject("cbConn31.ShowHelp"), Boolean))
        Me.cbConn31.UseVisualStyleBackColor = True
        '
        'cbConn32
        '
        resources.ApplyResources(Me.cbConn32, "cbConn32")
        Me.cbConn32.Name = "cbConn32"
        Me.HelpProvider1.SetShowHelp(Me.cbConn32, CType(resources.GetObject("cbConn32.ShowHelp"), Boolean))
        Me.cbConn32.UseVisualStyleBackColor = True
        '
        'cbConn33
        '
        resources.ApplyResources(Me.cbConn33, "cbConn33")
        Me.cbConn33.Name = "cbConn33"
        Me.HelpProvider1.SetShowHelp(Me.cbConn33, CType(resources.GetObject("cbConn33.ShowHelp"), Boolean))
        Me.cbConn33.UseVisualStyleBackColor = True
        '
        'cbConn34
        '
        resources.ApplyResources(Me.cbConn34, "cbConn34")
        Me.cbConn34.Name = "cbConn34"
        Me.HelpProvider1.SetShowHelp(Me.cbConn34, CType(resources.GetObject("cbConn34.ShowHelp"), Boolean))
        Me.cbConn34.UseVisualStyleBackColor = True
        '
        'cbConn35
        '
        resources.ApplyResources(Me.cbConn35, "cbConn35")
        Me.cbConn35.Name = "cbConn35"
        Me.HelpProvider1.SetShowHelp(Me.cbConn35, CType(resources.GetObject("cbConn35.ShowHelp"), Boolean))
        Me.cbConn35.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ContextMenuStrip1, CType(resources.GetObject("ContextMenuStrip1.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        resources.ApplyResources(Me.NeuToolStripMenuItem, "NeuToolStripMenuItem")
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        resources.ApplyResources(Me.LöschenToolStripMenuItem, "LöschenToolStripMenuItem")
        '
        '$this
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnReset2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAssignment2"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
