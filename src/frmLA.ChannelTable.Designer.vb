Partial Class frmLA
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLA))
        Me.HelpProvider1.SetShowHelp(Me.tbC2_4, CType(resources.GetObject("tbC2_4.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_5, "tbC1_5")
        Me.tbC1_5.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_5.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_5.Name = "tbC1_5"
        Me.tbC1_5.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_5, CType(resources.GetObject("tbC1_5.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_5, "tbC2_5")
        Me.tbC2_5.BackColor = System.Drawing.Color.White
        Me.tbC2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_5.ForeColor = System.Drawing.Color.Red
        Me.tbC2_5.Name = "tbC2_5"
        Me.HelpProvider1.SetShowHelp(Me.tbC2_5, CType(resources.GetObject("tbC2_5.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_6, "tbC1_6")
        Me.tbC1_6.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_6.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_6.Name = "tbC1_6"
        Me.tbC1_6.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_6, CType(resources.GetObject("tbC1_6.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_6, "tbC2_6")
        Me.tbC2_6.BackColor = System.Drawing.Color.White
        Me.tbC2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_6.ForeColor = System.Drawing.Color.Red
        Me.tbC2_6.Name = "tbC2_6"
        Me.HelpProvider1.SetShowHelp(Me.tbC2_6, CType(resources.GetObject("tbC2_6.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_7, "tbC1_7")
        Me.tbC1_7.BackColor = System.Drawing.Color.White
        Me.tbC1_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_7.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_7.Name = "tbC1_7"
        Me.HelpProvider1.SetShowHelp(Me.tbC1_7, CType(resources.GetObject("tbC1_7.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_7, "tbC2_7")
        Me.tbC2_7.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_7.ForeColor = System.Drawing.Color.Red
        Me.tbC2_7.Name = "tbC2_7"
        Me.tbC2_7.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_7, CType(resources.GetObject("tbC2_7.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_8, "tbC1_8")
        Me.tbC1_8.BackColor = System.Drawing.Color.White
        Me.tbC1_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_8.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_8.Name = "tbC1_8"
        Me.HelpProvider1.SetShowHelp(Me.tbC1_8, CType(resources.GetObject("tbC1_8.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_9, "tbC1_9")
        Me.tbC1_9.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_9.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_9.Name = "tbC1_9"
        Me.tbC1_9.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_9, CType(resources.GetObject("tbC1_9.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_8, "tbC2_8")
        Me.tbC2_8.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_8.ForeColor = System.Drawing.Color.Red
        Me.tbC2_8.Name = "tbC2_8"
        Me.tbC2_8.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_8, CType(resources.GetObject("tbC2_8.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_9, "tbC2_9")
        Me.tbC2_9.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_9.ForeColor = System.Drawing.Color.Red
        Me.tbC2_9.Name = "tbC2_9"
        Me.tbC2_9.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_9, CType(resources.GetObject("tbC2_9.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_10, "tbC1_10")
        Me.tbC1_10.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_10.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_10.Name = "tbC1_10"
        Me.tbC1_10.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_10, CType(resources.GetObject("tbC1_10.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_10, "tbC2_10")
        Me.tbC2_10.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_10.ForeColor = System.Drawing.Color.Red
        Me.tbC2_10.Name = "tbC2_10"
        Me.tbC2_10.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_10, CType(resources.GetObject("tbC2_10.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_11, "tbC1_11")
        Me.tbC1_11.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_11.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_11.Name = "tbC1_11"
        Me.tbC1_11.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_11, CType(resources.GetObject("tbC1_11.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_11, "tbC2_11")
        Me.tbC2_11.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_11.ForeColor = System.Drawing.Color.Red
        Me.tbC2_11.Name = "tbC2_11"
        Me.tbC2_11.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_11, CType(resources.GetObject("tbC2_11.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_12, "tbC1_12")
        Me.tbC1_12.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_12.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_12.Name = "tbC1_12"
        Me.tbC1_12.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_12, CType(resources.GetObject("tbC1_12.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_12, "tbC2_12")
        Me.tbC2_12.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_12.ForeColor = System.Drawing.Color.Red
        Me.tbC2_12.Name = "tbC2_12"
        Me.tbC2_12.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_12, CType(resources.GetObject("tbC2_12.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_13, "tbC1_13")
        Me.tbC1_13.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_13.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_13.Name = "tbC1_13"
        Me.tbC1_13.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_13, CType(resources.GetObject("tbC1_13.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_13, "tbC2_13")
        Me.tbC2_13.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_13.ForeColor = System.Drawing.Color.Red
        Me.tbC2_13.Name = "tbC2_13"
        Me.tbC2_13.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_13, CType(resources.GetObject("tbC2_13.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_14, "tbC1_14")
        Me.tbC1_14.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_14.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_14.Name = "tbC1_14"
        Me.tbC1_14.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_14, CType(resources.GetObject("tbC1_14.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_14, "tbC2_14")
        Me.tbC2_14.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_14.ForeColor = System.Drawing.Color.Red
        Me.tbC2_14.Name = "tbC2_14"
        Me.tbC2_14.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_14, CType(resources.GetObject("tbC2_14.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_15, "tbC1_15")
        Me.tbC1_15.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_15.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_15.Name = "tbC1_15"
        Me.tbC1_15.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_15, CType(resources.GetObject("tbC1_15.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_15, "tbC2_15")
        Me.tbC2_15.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_15.ForeColor = System.Drawing.Color.Red
        Me.tbC2_15.Name = "tbC2_15"
        Me.tbC2_15.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_15, CType(resources.GetObject("tbC2_15.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_16, "tbC1_16")
        Me.tbC1_16.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_16.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_16.Name = "tbC1_16"
        Me.tbC1_16.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_16, CType(resources.GetObject("tbC1_16.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_16, "tbC2_16")
        Me.tbC2_16.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_16.ForeColor = System.Drawing.Color.Red
        Me.tbC2_16.Name = "tbC2_16"
        Me.tbC2_16.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_16, CType(resources.GetObject("tbC2_16.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_17, "tbC1_17")
        Me.tbC1_17.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_17.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_17.Name = "tbC1_17"
        Me.tbC1_17.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_17, CType(resources.GetObject("tbC1_17.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_17, "tbC2_17")
        Me.tbC2_17.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_17.ForeColor = System.Drawing.Color.Red
        Me.tbC2_17.Name = "tbC2_17"
        Me.tbC2_17.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_17, CType(resources.GetObject("tbC2_17.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_18, "tbC1_18")
        Me.tbC1_18.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_18.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_18.Name = "tbC1_18"
        Me.tbC1_18.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_18, CType(resources.GetObject("tbC1_18.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_18, "tbC2_18")
        Me.tbC2_18.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_18.ForeColor = System.Drawing.Color.Red
        Me.tbC2_18.Name = "tbC2_18"
        Me.tbC2_18.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_18, CType(resources.GetObject("tbC2_18.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_19, "tbC1_19")
        Me.tbC1_19.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_19.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_19.Name = "tbC1_19"
        Me.tbC1_19.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_19, CType(resources.GetObject("tbC1_19.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_20, "tbC1_20")
        Me.tbC1_20.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_20.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_20.Name = "tbC1_20"
        Me.tbC1_20.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_20, CType(resources.GetObject("tbC1_20.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_20, "tbC2_20")
        Me.tbC2_20.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_20.ForeColor = System.Drawing.Color.Red
        Me.tbC2_20.Name = "tbC2_20"
        Me.tbC2_20.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_20, CType(resources.GetObject("tbC2_20.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_19, "tbC2_19")
        Me.tbC2_19.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_19.ForeColor = System.Drawing.Color.Red
        Me.tbC2_19.Name = "tbC2_19"
        Me.tbC2_19.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_19, CType(resources.GetObject("tbC2_19.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_21, "tbC1_21")
        Me.tbC1_21.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_21.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_21.Name = "tbC1_21"
        Me.tbC1_21.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_21, CType(resources.GetObject("tbC1_21.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_21, "tbC2_21")
        Me.tbC2_21.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_21.ForeColor = System.Drawing.Color.Red
        Me.tbC2_21.Name = "tbC2_21"
        Me.tbC2_21.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_21, CType(resources.GetObject("tbC2_21.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_22, "tbC1_22")
        Me.tbC1_22.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_22.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_22.Name = "tbC1_22"
        Me.tbC1_22.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_22, CType(resources.GetObject("tbC1_22.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_22, "tbC2_22")
        Me.tbC2_22.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_22.ForeColor = System.Drawing.Color.Red
        Me.tbC2_22.Name = "tbC2_22"
        Me.tbC2_22.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_22, CType(resources.GetObject("tbC2_22.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_23, "tbC1_23")
        Me.tbC1_23.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_23.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_23.Name = "tbC1_23"
        Me.tbC1_23.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_23, CType(resources.GetObject("tbC1_23.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_23, "tbC2_23")
        Me.tbC2_23.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_23.ForeColor = System.Drawing.Color.Red
        Me.tbC2_23.Name = "tbC2_23"
        Me.tbC2_23.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_23, CType(resources.GetObject("tbC2_23.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_24, "tbC1_24")
        Me.tbC1_24.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_24.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_24.Name = "tbC1_24"
        Me.tbC1_24.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_24, CType(resources.GetObject("tbC1_24.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_24, "tbC2_24")
        Me.tbC2_24.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_24.ForeColor = System.Drawing.Color.Red
        Me.tbC2_24.Name = "tbC2_24"
        Me.tbC2_24.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_24, CType(resources.GetObject("tbC2_24.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_25, "tbC1_25")
        Me.tbC1_25.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_25.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_25.Name = "tbC1_25"
        Me.tbC1_25.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_25, CType(resources.GetObject("tbC1_25.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_25, "tbC2_25")
        Me.tbC2_25.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_25.ForeColor = System.Drawing.Color.Red
        Me.tbC2_25.Name = "tbC2_25"
        Me.tbC2_25.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_25, CType(resources.GetObject("tbC2_25.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_26, "tbC1_26")
        Me.tbC1_26.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_26.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_26.Name = "tbC1_26"
        Me.tbC1_26.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_26, CType(resources.GetObject("tbC1_26.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_26, "tbC2_26")
        Me.tbC2_26.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_26.ForeColor = System.Drawing.Color.Red
        Me.tbC2_26.Name = "tbC2_26"
        Me.tbC2_26.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_26, CType(resources.GetObject("tbC2_26.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_27, "tbC1_27")
        Me.tbC1_27.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_27.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_27.Name = "tbC1_27"
        Me.tbC1_27.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_27, CType(resources.GetObject("tbC1_27.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_27, "tbC2_27")
        Me.tbC2_27.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_27.ForeColor = System.Drawing.Color.Red
        Me.tbC2_27.Name = "tbC2_27"
        Me.tbC2_27.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_27, CType(resources.GetObject("tbC2_27.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_28, "tbC1_28")
        Me.tbC1_28.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_28.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_28.Name = "tbC1_28"
        Me.tbC1_28.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_28, CType(resources.GetObject("tbC1_28.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_28, "tbC2_28")
        Me.tbC2_28.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_28.ForeColor = System.Drawing.Color.Red
        Me.tbC2_28.Name = "tbC2_28"
        Me.tbC2_28.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_28, CType(resources.GetObject("tbC2_28.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_29, "tbC1_29")
        Me.tbC1_29.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_29.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_29.Name = "tbC1_29"
        Me.tbC1_29.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_29, CType(resources.GetObject("tbC1_29.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_29, "tbC2_29")
        Me.tbC2_29.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_29.ForeColor = System.Drawing.Color.Red
        Me.tbC2_29.Name = "tbC2_29"
        Me.tbC2_29.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_29, CType(resources.GetObject("tbC2_29.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_30, "tbC1_30")
        Me.tbC1_30.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_30.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_30.Name = "tbC1_30"
        Me.tbC1_30.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_30, CType(resources.GetObject("tbC1_30.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_30, "tbC2_30")
        Me.tbC2_30.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_30.ForeColor = System.Drawing.Color.Red
        Me.tbC2_30.Name = "tbC2_30"
        Me.tbC2_30.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_30, CType(resources.GetObject("tbC2_30.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_31, "tbC1_31")
        Me.tbC1_31.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_31.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_31.Name = "tbC1_31"
        Me.tbC1_31.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_31, CType(resources.GetObject("tbC1_31.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_31, "tbC2_31")
        Me.tbC2_31.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_31.ForeColor = System.Drawing.Color.Red
        Me.tbC2_31.Name = "tbC2_31"
        Me.tbC2_31.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_31, CType(resources.GetObject("tbC2_31.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_32, "tbC1_32")
        Me.tbC1_32.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_32.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_32.Name = "tbC1_32"
        Me.tbC1_32.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_32, CType(resources.GetObject("tbC1_32.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_32, "tbC2_32")
        Me.tbC2_32.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_32.ForeColor = System.Drawing.Color.Red
        Me.tbC2_32.Name = "tbC2_32"
        Me.tbC2_32.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_32, CType(resources.GetObject("tbC2_32.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_33, "tbC1_33")
        Me.tbC1_33.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_33.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_33.Name = "tbC1_33"
        Me.tbC1_33.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_33, CType(resources.GetObject("tbC1_33.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_33, "tbC2_33")
        Me.tbC2_33.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_33.ForeColor = System.Drawing.Color.Red
        Me.tbC2_33.Name = "tbC2_33"
        Me.tbC2_33.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_33, CType(resources.GetObject("tbC2_33.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_34, "tbC1_34")
        Me.tbC1_34.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_34.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_34.Name = "tbC1_34"
        Me.tbC1_34.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_34, CType(resources.GetObject("tbC1_34.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_34, "tbC2_34")
        Me.tbC2_34.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_34.ForeColor = System.Drawing.Color.Red
        Me.tbC2_34.Name = "tbC2_34"
        Me.tbC2_34.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_34, CType(resources.GetObject("tbC2_34.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC1_35, "tbC1_35")
        Me.tbC1_35.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_35.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_35.Name = "tbC1_35"
        Me.tbC1_35.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_35, CType(resources.GetObject("tbC1_35.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbC2_35, "tbC2_35")
        Me.tbC2_35.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_35.ForeColor = System.Drawing.Color.Red
        Me.tbC2_35.Name = "tbC2_35"
        Me.tbC2_35.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_35, CType(resources.GetObject("tbC2_35.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_3, "tbCh_3")
        Me.tbCh_3.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_3.Name = "tbCh_3"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_3, CType(resources.GetObject("tbCh_3.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_2, "tbCh_2")
        Me.tbCh_2.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_2.Name = "tbCh_2"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_2, CType(resources.GetObject("tbCh_2.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_4, "tbCh_4")
        Me.tbCh_4.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_4.Name = "tbCh_4"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_4, CType(resources.GetObject("tbCh_4.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_5, "tbCh_5")
        Me.tbCh_5.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_5.Name = "tbCh_5"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_5, CType(resources.GetObject("tbCh_5.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_6, "tbCh_6")
        Me.tbCh_6.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_6.Name = "tbCh_6"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_6, CType(resources.GetObject("tbCh_6.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_7, "tbCh_7")
        Me.tbCh_7.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_7.Name = "tbCh_7"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_7, CType(resources.GetObject("tbCh_7.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_8, "tbCh_8")
        Me.tbCh_8.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_8.Name = "tbCh_8"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_8, CType(resources.GetObject("tbCh_8.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_9, "tbCh_9")
        Me.tbCh_9.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_9.Name = "tbCh_9"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_9, CType(resources.GetObject("tbCh_9.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_10, "tbCh_10")
        Me.tbCh_10.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_10.Name = "tbCh_10"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_10, CType(resources.GetObject("tbCh_10.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_11, "tbCh_11")
        Me.tbCh_11.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_11.Name = "tbCh_11"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_11, CType(resources.GetObject("tbCh_11.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_12, "tbCh_12")
        Me.tbCh_12.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_12.Name = "tbCh_12"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_12, CType(resources.GetObject("tbCh_12.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_13, "tbCh_13")
        Me.tbCh_13.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_13.Name = "tbCh_13"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_13, CType(resources.GetObject("tbCh_13.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_14, "tbCh_14")
        Me.tbCh_14.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_14.Name = "tbCh_14"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_14, CType(resources.GetObject("tbCh_14.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_15, "tbCh_15")
        Me.tbCh_15.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_15.Name = "tbCh_15"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_15, CType(resources.GetObject("tbCh_15.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_16, "tbCh_16")
        Me.tbCh_16.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_16.Name = "tbCh_16"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_16, CType(resources.GetObject("tbCh_16.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_17, "tbCh_17")
        Me.tbCh_17.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_17.Name = "tbCh_17"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_17, CType(resources.GetObject("tbCh_17.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_18, "tbCh_18")
        Me.tbCh_18.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_18.Name = "tbCh_18"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_18, CType(resources.GetObject("tbCh_18.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_19, "tbCh_19")
        Me.tbCh_19.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_19.Name = "tbCh_19"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_19, CType(resources.GetObject("tbCh_19.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_20, "tbCh_20")
        Me.tbCh_20.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_20.Name = "tbCh_20"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_20, CType(resources.GetObject("tbCh_20.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_21, "tbCh_21")
        Me.tbCh_21.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_21.Name = "tbCh_21"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_21, CType(resources.GetObject("tbCh_21.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_22, "tbCh_22")
        Me.tbCh_22.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_22.Name = "tbCh_22"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_22, CType(resources.GetObject("tbCh_22.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_23, "tbCh_23")
        Me.tbCh_23.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_23.Name = "tbCh_23"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_23, CType(resources.GetObject("tbCh_23.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_24, "tbCh_24")
        Me.tbCh_24.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_24.Name = "tbCh_24"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_24, CType(resources.GetObject("tbCh_24.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_25, "tbCh_25")
        Me.tbCh_25.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_25.Name = "tbCh_25"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_25, CType(resources.GetObject("tbCh_25.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_26, "tbCh_26")
        Me.tbCh_26.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_26.Name = "tbCh_26"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_26, CType(resources.GetObject("tbCh_26.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_27, "tbCh_27")
        Me.tbCh_27.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_27.Name = "tbCh_27"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_27, CType(resources.GetObject("tbCh_27.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_28, "tbCh_28")
        Me.tbCh_28.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_28.Name = "tbCh_28"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_28, CType(resources.GetObject("tbCh_28.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_29, "tbCh_29")
        Me.tbCh_29.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_29.Name = "tbCh_29"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_29, CType(resources.GetObject("tbCh_29.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_30, "tbCh_30")
        Me.tbCh_30.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_30.Name = "tbCh_30"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_30, CType(resources.GetObject("tbCh_30.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_31, "tbCh_31")
        Me.tbCh_31.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_31.Name = "tbCh_31"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_31, CType(resources.GetObject("tbCh_31.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_32, "tbCh_32")
        Me.tbCh_32.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_32.Name = "tbCh_32"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_32, CType(resources.GetObject("tbCh_32.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_33, "tbCh_33")
        Me.tbCh_33.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_33.Name = "tbCh_33"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_33, CType(resources.GetObject("tbCh_33.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_34, "tbCh_34")
        Me.tbCh_34.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_34.Name = "tbCh_34"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_34, CType(resources.GetObject("tbCh_34.ShowHelp"), Boolean))
        resources.ApplyResources(Me.tbCh_35, "tbCh_35")
        Me.tbCh_35.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCh_35.Name = "tbCh_35"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_35, CType(resources.GetObject("tbCh_35.ShowHelp"), Boolean))
        resources.ApplyResources(Me.labHTrigger2, "labHTrigger2")
        Me.labHTrigger2.BackColor = System.Drawing.Color.OrangeRed
        Me.labHTrigger2.Name = "labHTrigger2"
        Me.HelpProvider1.SetShowHelp(Me.labHTrigger2, CType(resources.GetObject("labHTrigger2.ShowHelp"), Boolean))
        resources.ApplyResources(Me.labC2, "labC2")
        Me.labC2.Name = "labC2"
        Me.HelpProvider1.SetShowHelp(Me.labC2, CType(resources.GetObject("labC2.ShowHelp"), Boolean))
        resources.ApplyResources(Me.labHTrigger1, "labHTrigger1")
        Me.labHTrigger1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.labHTrigger1.Name = "labHTrigger1"
        Me.HelpProvider1.SetShowHelp(Me.labHTrigger1, CType(resources.GetObject("labHTrigger1.ShowHelp"), Boolean))
        resources.ApplyResources(Me.labChannel, "labChannel")
        Me.labChannel.Name = "labChannel"
        Me.HelpProvider1.SetShowHelp(Me.labChannel, CType(resources.GetObject("labChannel.ShowHelp"), Boolean))
        resources.ApplyResources(Me.labTR2, "labTR2")
        Me.labTR2.Name = "labTR2"
        Me.HelpProvider1.SetShowHelp(Me.labTR2, CType(resources.GetObject("labTR2.ShowHelp"), Boolean))
        resources.ApplyResources(Me.labTR1, "labTR1")
        Me.labTR1.Name = "labTR1"
        Me.HelpProvider1.SetShowHelp(Me.labTR1, CType(resources.GetObject("labTR1.ShowHelp"), Boolean))
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.dgvChannels)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        Me.dgvChannels.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.dgvChannels, "dgvChannels")
        Me.dgvChannels.Name = "dgvChannels"
        Me.dgvChannels.ReadOnly = True
        Me.dgvChannels.RowTemplate.Height = 24
        Me.HelpProvider1.SetShowHelp(Me.dgvChannels, CType(resources.GetObject("dgvChannels.ShowHelp"), Boolean))
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.PictureBox10)
        Me.Panel3.Controls.Add(Me.PictureBox8)
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.gbCounter)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.gbTriggSel2)
        Me.Panel3.Controls.Add(Me.gbTriggSel1)
        Me.Panel3.Controls.Add(Me.gbHelper1)
        Me.Panel3.Controls.Add(Me.gbHelper0)
        Me.Panel3.Controls.Add(Me.gbTR1)
        Me.Panel3.Controls.Add(Me.gbTR2)
        Me.Panel3.Name = "Panel3"
        Me.HelpProvider1.SetShowHelp(Me.Panel3, CType(resources.GetObject("Panel3.ShowHelp"), Boolean))
        Me.PictureBox10.Image = My.Resources.Resources.STEIG
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.Name = "PictureBox10"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox10, CType(resources.GetObject("PictureBox10.ShowHelp"), Boolean))
        Me.PictureBox10.TabStop = False
        Me.PictureBox8.Image = My.Resources.Resources.Beide
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Name = "PictureBox8"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox8, CType(resources.GetObject("PictureBox8.ShowHelp"), Boolean))
        Me.PictureBox8.TabStop = False
        Me.PictureBox5.Image = My.Resources.Resources.Oben
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox5, CType(resources.GetObject("PictureBox5.ShowHelp"), Boolean))
        Me.PictureBox5.TabStop = False
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        Me.gbCounter.Controls.Add(Me.txtCounter)
        Me.gbCounter.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.gbCounter, "gbCounter")
        Me.gbCounter.Name = "gbCounter"
        Me.HelpProvider1.SetShowHelp(Me.gbCounter, CType(resources.GetObject("gbCounter.ShowHelp"), Boolean))
        Me.gbCounter.TabStop = False
        resources.ApplyResources(Me.txtCounter, "txtCounter")
        Me.txtCounter.Name = "txtCounter"
        Me.HelpProvider1.SetShowHelp(Me.txtCounter, CType(resources.GetObject("txtCounter.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        Me.PictureBox3.Image = My.Resources.Resources.Oben
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox3, CType(resources.GetObject("PictureBox3.ShowHelp"), Boolean))
        Me.PictureBox3.TabStop = False
        Me.gbTriggSel2.Controls.Add(Me.clbTriggSel2)
        resources.ApplyResources(Me.gbTriggSel2, "gbTriggSel2")
        Me.gbTriggSel2.Name = "gbTriggSel2"
        Me.HelpProvider1.SetShowHelp(Me.gbTriggSel2, CType(resources.GetObject("gbTriggSel2.ShowHelp"), Boolean))
        Me.gbTriggSel2.TabStop = False
        Me.clbTriggSel2.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.clbTriggSel2, "clbTriggSel2")
        Me.clbTriggSel2.FormattingEnabled = True
        Me.clbTriggSel2.Name = "clbTriggSel2"
        Me.HelpProvider1.SetShowHelp(Me.clbTriggSel2, CType(resources.GetObject("clbTriggSel2.ShowHelp"), Boolean))
        Me.gbTriggSel1.Controls.Add(Me.clbTriggSel1)
        resources.ApplyResources(Me.gbTriggSel1, "gbTriggSel1")
        Me.gbTriggSel1.Name = "gbTriggSel1"
        Me.HelpProvider1.SetShowHelp(Me.gbTriggSel1, CType(resources.GetObject("gbTriggSel1.ShowHelp"), Boolean))
    End Sub

End Class
