Partial Class frmLA
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLA))
        Me.gbTriggSel1.TabStop = False
        Me.clbTriggSel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.clbTriggSel1, "clbTriggSel1")
        Me.clbTriggSel1.FormattingEnabled = True
        Me.clbTriggSel1.Name = "clbTriggSel1"
        Me.HelpProvider1.SetShowHelp(Me.clbTriggSel1, CType(resources.GetObject("clbTriggSel1.ShowHelp"), Boolean))
        Me.gbHelper1.Controls.Add(Me.clbHelper1)
        resources.ApplyResources(Me.gbHelper1, "gbHelper1")
        Me.gbHelper1.Name = "gbHelper1"
        Me.HelpProvider1.SetShowHelp(Me.gbHelper1, CType(resources.GetObject("gbHelper1.ShowHelp"), Boolean))
        Me.gbHelper1.TabStop = False
        Me.clbHelper1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.clbHelper1, "clbHelper1")
        Me.clbHelper1.FormattingEnabled = True
        Me.clbHelper1.Name = "clbHelper1"
        Me.HelpProvider1.SetShowHelp(Me.clbHelper1, CType(resources.GetObject("clbHelper1.ShowHelp"), Boolean))
        Me.gbHelper0.Controls.Add(Me.clbHelper0)
        resources.ApplyResources(Me.gbHelper0, "gbHelper0")
        Me.gbHelper0.Name = "gbHelper0"
        Me.HelpProvider1.SetShowHelp(Me.gbHelper0, CType(resources.GetObject("gbHelper0.ShowHelp"), Boolean))
        Me.gbHelper0.TabStop = False
        Me.clbHelper0.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.clbHelper0, "clbHelper0")
        Me.clbHelper0.FormattingEnabled = True
        Me.clbHelper0.Name = "clbHelper0"
        Me.HelpProvider1.SetShowHelp(Me.clbHelper0, CType(resources.GetObject("clbHelper0.ShowHelp"), Boolean))
        Me.gbTR1.Controls.Add(Me.TableLayoutPanel2)
        resources.ApplyResources(Me.gbTR1, "gbTR1")
        Me.gbTR1.Name = "gbTR1"
        Me.HelpProvider1.SetShowHelp(Me.gbTR1, CType(resources.GetObject("gbTR1.ShowHelp"), Boolean))
        Me.gbTR1.TabStop = False
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_35, 0, 35)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_3, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_0, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_2, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_4, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_5, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_6, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_7, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_8, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_9, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_10, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_11, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_12, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_13, 0, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_14, 0, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_15, 0, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_16, 0, 16)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_17, 0, 17)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_18, 0, 18)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_19, 0, 19)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_20, 0, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_21, 0, 21)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_22, 0, 22)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_23, 0, 23)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_24, 0, 24)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_25, 0, 25)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_26, 0, 26)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_27, 0, 27)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_28, 0, 28)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_29, 0, 29)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_30, 0, 30)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_31, 0, 31)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_32, 0, 32)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_33, 0, 33)
        Me.TableLayoutPanel2.Controls.Add(Me.pbTTR1_34, 0, 34)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.HelpProvider1.SetShowHelp(Me.TableLayoutPanel2, CType(resources.GetObject("TableLayoutPanel2.ShowHelp"), Boolean))
        resources.ApplyResources(Me.pbTTR1_35, "pbTTR1_35")
        Me.pbTTR1_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_35.Name = "pbTTR1_35"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_35, CType(resources.GetObject("pbTTR1_35.ShowHelp"), Boolean))
        Me.pbTTR1_35.TabStop = False
        resources.ApplyResources(Me.pbTTR1_3, "pbTTR1_3")
        Me.pbTTR1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_3.Name = "pbTTR1_3"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_3, CType(resources.GetObject("pbTTR1_3.ShowHelp"), Boolean))
        Me.pbTTR1_3.TabStop = False
        resources.ApplyResources(Me.pbTTR1_1, "pbTTR1_1")
        Me.pbTTR1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_1.Name = "pbTTR1_1"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_1, CType(resources.GetObject("pbTTR1_1.ShowHelp"), Boolean))
        Me.pbTTR1_1.TabStop = False
        resources.ApplyResources(Me.pbTTR1_0, "pbTTR1_0")
        Me.pbTTR1_0.BackColor = System.Drawing.Color.White
        Me.pbTTR1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_0.Image = My.Resources.Resources.KEIN
        Me.pbTTR1_0.Name = "pbTTR1_0"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_0, CType(resources.GetObject("pbTTR1_0.ShowHelp"), Boolean))
        Me.pbTTR1_0.TabStop = False
        resources.ApplyResources(Me.pbTTR1_2, "pbTTR1_2")
        Me.pbTTR1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_2.Name = "pbTTR1_2"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_2, CType(resources.GetObject("pbTTR1_2.ShowHelp"), Boolean))
        Me.pbTTR1_2.TabStop = False
        resources.ApplyResources(Me.pbTTR1_4, "pbTTR1_4")
        Me.pbTTR1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_4.Name = "pbTTR1_4"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_4, CType(resources.GetObject("pbTTR1_4.ShowHelp"), Boolean))
        Me.pbTTR1_4.TabStop = False
        resources.ApplyResources(Me.pbTTR1_5, "pbTTR1_5")
        Me.pbTTR1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_5.Name = "pbTTR1_5"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_5, CType(resources.GetObject("pbTTR1_5.ShowHelp"), Boolean))
        Me.pbTTR1_5.TabStop = False
        resources.ApplyResources(Me.pbTTR1_6, "pbTTR1_6")
        Me.pbTTR1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_6.Name = "pbTTR1_6"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_6, CType(resources.GetObject("pbTTR1_6.ShowHelp"), Boolean))
        Me.pbTTR1_6.TabStop = False
        resources.ApplyResources(Me.pbTTR1_7, "pbTTR1_7")
        Me.pbTTR1_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_7.Name = "pbTTR1_7"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_7, CType(resources.GetObject("pbTTR1_7.ShowHelp"), Boolean))
        Me.pbTTR1_7.TabStop = False
        resources.ApplyResources(Me.pbTTR1_8, "pbTTR1_8")
        Me.pbTTR1_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_8.Name = "pbTTR1_8"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_8, CType(resources.GetObject("pbTTR1_8.ShowHelp"), Boolean))
        Me.pbTTR1_8.TabStop = False
        resources.ApplyResources(Me.pbTTR1_9, "pbTTR1_9")
        Me.pbTTR1_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_9.Name = "pbTTR1_9"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_9, CType(resources.GetObject("pbTTR1_9.ShowHelp"), Boolean))
        Me.pbTTR1_9.TabStop = False
        resources.ApplyResources(Me.pbTTR1_10, "pbTTR1_10")
        Me.pbTTR1_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_10.Name = "pbTTR1_10"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_10, CType(resources.GetObject("pbTTR1_10.ShowHelp"), Boolean))
        Me.pbTTR1_10.TabStop = False
        resources.ApplyResources(Me.pbTTR1_11, "pbTTR1_11")
        Me.pbTTR1_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_11.Name = "pbTTR1_11"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_11, CType(resources.GetObject("pbTTR1_11.ShowHelp"), Boolean))
        Me.pbTTR1_11.TabStop = False
        resources.ApplyResources(Me.pbTTR1_12, "pbTTR1_12")
        Me.pbTTR1_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_12.Name = "pbTTR1_12"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_12, CType(resources.GetObject("pbTTR1_12.ShowHelp"), Boolean))
        Me.pbTTR1_12.TabStop = False
        resources.ApplyResources(Me.pbTTR1_13, "pbTTR1_13")
        Me.pbTTR1_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_13.Name = "pbTTR1_13"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_13, CType(resources.GetObject("pbTTR1_13.ShowHelp"), Boolean))
        Me.pbTTR1_13.TabStop = False
        resources.ApplyResources(Me.pbTTR1_14, "pbTTR1_14")
        Me.pbTTR1_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_14.Name = "pbTTR1_14"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_14, CType(resources.GetObject("pbTTR1_14.ShowHelp"), Boolean))
        Me.pbTTR1_14.TabStop = False
        resources.ApplyResources(Me.pbTTR1_15, "pbTTR1_15")
        Me.pbTTR1_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_15.Name = "pbTTR1_15"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_15, CType(resources.GetObject("pbTTR1_15.ShowHelp"), Boolean))
        Me.pbTTR1_15.TabStop = False
        resources.ApplyResources(Me.pbTTR1_16, "pbTTR1_16")
        Me.pbTTR1_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_16.Name = "pbTTR1_16"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_16, CType(resources.GetObject("pbTTR1_16.ShowHelp"), Boolean))
        Me.pbTTR1_16.TabStop = False
        resources.ApplyResources(Me.pbTTR1_17, "pbTTR1_17")
        Me.pbTTR1_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_17.Name = "pbTTR1_17"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_17, CType(resources.GetObject("pbTTR1_17.ShowHelp"), Boolean))
        Me.pbTTR1_17.TabStop = False
        resources.ApplyResources(Me.pbTTR1_18, "pbTTR1_18")
        Me.pbTTR1_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_18.Name = "pbTTR1_18"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_18, CType(resources.GetObject("pbTTR1_18.ShowHelp"), Boolean))
        Me.pbTTR1_18.TabStop = False
        resources.ApplyResources(Me.pbTTR1_19, "pbTTR1_19")
        Me.pbTTR1_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_19.Name = "pbTTR1_19"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_19, CType(resources.GetObject("pbTTR1_19.ShowHelp"), Boolean))
        Me.pbTTR1_19.TabStop = False
        resources.ApplyResources(Me.pbTTR1_20, "pbTTR1_20")
        Me.pbTTR1_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_20.Name = "pbTTR1_20"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_20, CType(resources.GetObject("pbTTR1_20.ShowHelp"), Boolean))
        Me.pbTTR1_20.TabStop = False
        resources.ApplyResources(Me.pbTTR1_21, "pbTTR1_21")
        Me.pbTTR1_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_21.Name = "pbTTR1_21"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_21, CType(resources.GetObject("pbTTR1_21.ShowHelp"), Boolean))
        Me.pbTTR1_21.TabStop = False
        resources.ApplyResources(Me.pbTTR1_22, "pbTTR1_22")
        Me.pbTTR1_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_22.Name = "pbTTR1_22"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_22, CType(resources.GetObject("pbTTR1_22.ShowHelp"), Boolean))
        Me.pbTTR1_22.TabStop = False
        resources.ApplyResources(Me.pbTTR1_23, "pbTTR1_23")
        Me.pbTTR1_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_23.Name = "pbTTR1_23"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_23, CType(resources.GetObject("pbTTR1_23.ShowHelp"), Boolean))
        Me.pbTTR1_23.TabStop = False
        resources.ApplyResources(Me.pbTTR1_24, "pbTTR1_24")
        Me.pbTTR1_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_24.Name = "pbTTR1_24"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_24, CType(resources.GetObject("pbTTR1_24.ShowHelp"), Boolean))
        Me.pbTTR1_24.TabStop = False
        resources.ApplyResources(Me.pbTTR1_25, "pbTTR1_25")
        Me.pbTTR1_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_25.Name = "pbTTR1_25"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_25, CType(resources.GetObject("pbTTR1_25.ShowHelp"), Boolean))
        Me.pbTTR1_25.TabStop = False
        resources.ApplyResources(Me.pbTTR1_26, "pbTTR1_26")
        Me.pbTTR1_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_26.Name = "pbTTR1_26"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_26, CType(resources.GetObject("pbTTR1_26.ShowHelp"), Boolean))
        Me.pbTTR1_26.TabStop = False
        resources.ApplyResources(Me.pbTTR1_27, "pbTTR1_27")
        Me.pbTTR1_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_27.Name = "pbTTR1_27"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_27, CType(resources.GetObject("pbTTR1_27.ShowHelp"), Boolean))
        Me.pbTTR1_27.TabStop = False
        resources.ApplyResources(Me.pbTTR1_28, "pbTTR1_28")
        Me.pbTTR1_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_28.Name = "pbTTR1_28"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_28, CType(resources.GetObject("pbTTR1_28.ShowHelp"), Boolean))
        Me.pbTTR1_28.TabStop = False
        resources.ApplyResources(Me.pbTTR1_29, "pbTTR1_29")
        Me.pbTTR1_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_29.Name = "pbTTR1_29"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_29, CType(resources.GetObject("pbTTR1_29.ShowHelp"), Boolean))
        Me.pbTTR1_29.TabStop = False
        resources.ApplyResources(Me.pbTTR1_30, "pbTTR1_30")
        Me.pbTTR1_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_30.Name = "pbTTR1_30"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_30, CType(resources.GetObject("pbTTR1_30.ShowHelp"), Boolean))
        Me.pbTTR1_30.TabStop = False
        resources.ApplyResources(Me.pbTTR1_31, "pbTTR1_31")
        Me.pbTTR1_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_31.Name = "pbTTR1_31"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_31, CType(resources.GetObject("pbTTR1_31.ShowHelp"), Boolean))
        Me.pbTTR1_31.TabStop = False
        resources.ApplyResources(Me.pbTTR1_32, "pbTTR1_32")
        Me.pbTTR1_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_32.Name = "pbTTR1_32"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_32, CType(resources.GetObject("pbTTR1_32.ShowHelp"), Boolean))
        Me.pbTTR1_32.TabStop = False
        resources.ApplyResources(Me.pbTTR1_33, "pbTTR1_33")
        Me.pbTTR1_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_33.Name = "pbTTR1_33"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_33, CType(resources.GetObject("pbTTR1_33.ShowHelp"), Boolean))
        Me.pbTTR1_33.TabStop = False
        resources.ApplyResources(Me.pbTTR1_34, "pbTTR1_34")
        Me.pbTTR1_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR1_34.Name = "pbTTR1_34"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR1_34, CType(resources.GetObject("pbTTR1_34.ShowHelp"), Boolean))
        Me.pbTTR1_34.TabStop = False
        Me.gbTR2.Controls.Add(Me.TableLayoutPanel3)
        resources.ApplyResources(Me.gbTR2, "gbTR2")
        Me.gbTR2.Name = "gbTR2"
        Me.HelpProvider1.SetShowHelp(Me.gbTR2, CType(resources.GetObject("gbTR2.ShowHelp"), Boolean))
        Me.gbTR2.TabStop = False
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_35, 0, 35)
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox2, 0, 35)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_3, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_0, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_2, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_4, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_5, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_6, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_7, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_8, 0, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_9, 0, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_10, 0, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_11, 0, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_12, 0, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_13, 0, 13)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_14, 0, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_15, 0, 15)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_16, 0, 16)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_17, 0, 17)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_18, 0, 18)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_19, 0, 19)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_20, 0, 20)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_21, 0, 21)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_22, 0, 22)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_23, 0, 23)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_24, 0, 24)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_25, 0, 25)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_26, 0, 26)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_27, 0, 27)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_28, 0, 28)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_29, 0, 29)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_30, 0, 30)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_31, 0, 31)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_32, 0, 32)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_33, 0, 33)
        Me.TableLayoutPanel3.Controls.Add(Me.pbTTR2_34, 0, 34)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.HelpProvider1.SetShowHelp(Me.TableLayoutPanel3, CType(resources.GetObject("TableLayoutPanel3.ShowHelp"), Boolean))
        resources.ApplyResources(Me.pbTTR2_35, "pbTTR2_35")
        Me.pbTTR2_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_35.Name = "pbTTR2_35"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_35, CType(resources.GetObject("pbTTR2_35.ShowHelp"), Boolean))
        Me.pbTTR2_35.TabStop = False
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Name = "PictureBox2"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox2, CType(resources.GetObject("PictureBox2.ShowHelp"), Boolean))
        Me.PictureBox2.TabStop = False
        resources.ApplyResources(Me.pbTTR2_3, "pbTTR2_3")
        Me.pbTTR2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_3.Name = "pbTTR2_3"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_3, CType(resources.GetObject("pbTTR2_3.ShowHelp"), Boolean))
        Me.pbTTR2_3.TabStop = False
        resources.ApplyResources(Me.pbTTR2_1, "pbTTR2_1")
        Me.pbTTR2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_1.Name = "pbTTR2_1"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_1, CType(resources.GetObject("pbTTR2_1.ShowHelp"), Boolean))
        Me.pbTTR2_1.TabStop = False
        resources.ApplyResources(Me.pbTTR2_0, "pbTTR2_0")
        Me.pbTTR2_0.BackColor = System.Drawing.Color.White
        Me.pbTTR2_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_0.Image = My.Resources.Resources.KEIN
        Me.pbTTR2_0.Name = "pbTTR2_0"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_0, CType(resources.GetObject("pbTTR2_0.ShowHelp"), Boolean))
        Me.pbTTR2_0.TabStop = False
        resources.ApplyResources(Me.pbTTR2_2, "pbTTR2_2")
        Me.pbTTR2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_2.Name = "pbTTR2_2"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_2, CType(resources.GetObject("pbTTR2_2.ShowHelp"), Boolean))
        Me.pbTTR2_2.TabStop = False
        resources.ApplyResources(Me.pbTTR2_4, "pbTTR2_4")
        Me.pbTTR2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_4.Name = "pbTTR2_4"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_4, CType(resources.GetObject("pbTTR2_4.ShowHelp"), Boolean))
        Me.pbTTR2_4.TabStop = False
        resources.ApplyResources(Me.pbTTR2_5, "pbTTR2_5")
        Me.pbTTR2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_5.Name = "pbTTR2_5"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_5, CType(resources.GetObject("pbTTR2_5.ShowHelp"), Boolean))
        Me.pbTTR2_5.TabStop = False
        resources.ApplyResources(Me.pbTTR2_6, "pbTTR2_6")
        Me.pbTTR2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_6.Name = "pbTTR2_6"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_6, CType(resources.GetObject("pbTTR2_6.ShowHelp"), Boolean))
        Me.pbTTR2_6.TabStop = False
        resources.ApplyResources(Me.pbTTR2_7, "pbTTR2_7")
        Me.pbTTR2_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_7.Name = "pbTTR2_7"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_7, CType(resources.GetObject("pbTTR2_7.ShowHelp"), Boolean))
        Me.pbTTR2_7.TabStop = False
        resources.ApplyResources(Me.pbTTR2_8, "pbTTR2_8")
        Me.pbTTR2_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_8.Name = "pbTTR2_8"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_8, CType(resources.GetObject("pbTTR2_8.ShowHelp"), Boolean))
        Me.pbTTR2_8.TabStop = False
        resources.ApplyResources(Me.pbTTR2_9, "pbTTR2_9")
        Me.pbTTR2_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_9.Name = "pbTTR2_9"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_9, CType(resources.GetObject("pbTTR2_9.ShowHelp"), Boolean))
        Me.pbTTR2_9.TabStop = False
        resources.ApplyResources(Me.pbTTR2_10, "pbTTR2_10")
        Me.pbTTR2_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_10.Name = "pbTTR2_10"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_10, CType(resources.GetObject("pbTTR2_10.ShowHelp"), Boolean))
        Me.pbTTR2_10.TabStop = False
        resources.ApplyResources(Me.pbTTR2_11, "pbTTR2_11")
        Me.pbTTR2_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_11.Name = "pbTTR2_11"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_11, CType(resources.GetObject("pbTTR2_11.ShowHelp"), Boolean))
        Me.pbTTR2_11.TabStop = False
        resources.ApplyResources(Me.pbTTR2_12, "pbTTR2_12")
        Me.pbTTR2_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_12.Name = "pbTTR2_12"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_12, CType(resources.GetObject("pbTTR2_12.ShowHelp"), Boolean))
        Me.pbTTR2_12.TabStop = False
        resources.ApplyResources(Me.pbTTR2_13, "pbTTR2_13")
        Me.pbTTR2_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_13.Name = "pbTTR2_13"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_13, CType(resources.GetObject("pbTTR2_13.ShowHelp"), Boolean))
        Me.pbTTR2_13.TabStop = False
        resources.ApplyResources(Me.pbTTR2_14, "pbTTR2_14")
        Me.pbTTR2_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_14.Name = "pbTTR2_14"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_14, CType(resources.GetObject("pbTTR2_14.ShowHelp"), Boolean))
        Me.pbTTR2_14.TabStop = False
        resources.ApplyResources(Me.pbTTR2_15, "pbTTR2_15")
        Me.pbTTR2_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_15.Name = "pbTTR2_15"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_15, CType(resources.GetObject("pbTTR2_15.ShowHelp"), Boolean))
        Me.pbTTR2_15.TabStop = False
        resources.ApplyResources(Me.pbTTR2_16, "pbTTR2_16")
        Me.pbTTR2_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_16.Name = "pbTTR2_16"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_16, CType(resources.GetObject("pbTTR2_16.ShowHelp"), Boolean))
        Me.pbTTR2_16.TabStop = False
        resources.ApplyResources(Me.pbTTR2_17, "pbTTR2_17")
        Me.pbTTR2_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_17.Name = "pbTTR2_17"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_17, CType(resources.GetObject("pbTTR2_17.ShowHelp"), Boolean))
        Me.pbTTR2_17.TabStop = False
        resources.ApplyResources(Me.pbTTR2_18, "pbTTR2_18")
        Me.pbTTR2_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_18.Name = "pbTTR2_18"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_18, CType(resources.GetObject("pbTTR2_18.ShowHelp"), Boolean))
        Me.pbTTR2_18.TabStop = False
        resources.ApplyResources(Me.pbTTR2_19, "pbTTR2_19")
        Me.pbTTR2_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_19.Name = "pbTTR2_19"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_19, CType(resources.GetObject("pbTTR2_19.ShowHelp"), Boolean))
        Me.pbTTR2_19.TabStop = False
        resources.ApplyResources(Me.pbTTR2_20, "pbTTR2_20")
        Me.pbTTR2_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_20.Name = "pbTTR2_20"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_20, CType(resources.GetObject("pbTTR2_20.ShowHelp"), Boolean))
        Me.pbTTR2_20.TabStop = False
        resources.ApplyResources(Me.pbTTR2_21, "pbTTR2_21")
        Me.pbTTR2_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_21.Name = "pbTTR2_21"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_21, CType(resources.GetObject("pbTTR2_21.ShowHelp"), Boolean))
        Me.pbTTR2_21.TabStop = False
        resources.ApplyResources(Me.pbTTR2_22, "pbTTR2_22")
        Me.pbTTR2_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_22.Name = "pbTTR2_22"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_22, CType(resources.GetObject("pbTTR2_22.ShowHelp"), Boolean))
        Me.pbTTR2_22.TabStop = False
        resources.ApplyResources(Me.pbTTR2_23, "pbTTR2_23")
        Me.pbTTR2_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_23.Name = "pbTTR2_23"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_23, CType(resources.GetObject("pbTTR2_23.ShowHelp"), Boolean))
        Me.pbTTR2_23.TabStop = False
        resources.ApplyResources(Me.pbTTR2_24, "pbTTR2_24")
        Me.pbTTR2_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_24.Name = "pbTTR2_24"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_24, CType(resources.GetObject("pbTTR2_24.ShowHelp"), Boolean))
        Me.pbTTR2_24.TabStop = False
        resources.ApplyResources(Me.pbTTR2_25, "pbTTR2_25")
        Me.pbTTR2_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_25.Name = "pbTTR2_25"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_25, CType(resources.GetObject("pbTTR2_25.ShowHelp"), Boolean))
        Me.pbTTR2_25.TabStop = False
        resources.ApplyResources(Me.pbTTR2_26, "pbTTR2_26")
        Me.pbTTR2_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_26.Name = "pbTTR2_26"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_26, CType(resources.GetObject("pbTTR2_26.ShowHelp"), Boolean))
        Me.pbTTR2_26.TabStop = False
        resources.ApplyResources(Me.pbTTR2_27, "pbTTR2_27")
        Me.pbTTR2_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_27.Name = "pbTTR2_27"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_27, CType(resources.GetObject("pbTTR2_27.ShowHelp"), Boolean))
        Me.pbTTR2_27.TabStop = False
        resources.ApplyResources(Me.pbTTR2_28, "pbTTR2_28")
        Me.pbTTR2_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_28.Name = "pbTTR2_28"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_28, CType(resources.GetObject("pbTTR2_28.ShowHelp"), Boolean))
        Me.pbTTR2_28.TabStop = False
        resources.ApplyResources(Me.pbTTR2_29, "pbTTR2_29")
        Me.pbTTR2_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_29.Name = "pbTTR2_29"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_29, CType(resources.GetObject("pbTTR2_29.ShowHelp"), Boolean))
        Me.pbTTR2_29.TabStop = False
        resources.ApplyResources(Me.pbTTR2_30, "pbTTR2_30")
        Me.pbTTR2_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_30.Name = "pbTTR2_30"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_30, CType(resources.GetObject("pbTTR2_30.ShowHelp"), Boolean))
        Me.pbTTR2_30.TabStop = False
        resources.ApplyResources(Me.pbTTR2_31, "pbTTR2_31")
        Me.pbTTR2_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_31.Name = "pbTTR2_31"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_31, CType(resources.GetObject("pbTTR2_31.ShowHelp"), Boolean))
        Me.pbTTR2_31.TabStop = False
        resources.ApplyResources(Me.pbTTR2_32, "pbTTR2_32")
        Me.pbTTR2_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_32.Name = "pbTTR2_32"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_32, CType(resources.GetObject("pbTTR2_32.ShowHelp"), Boolean))
        Me.pbTTR2_32.TabStop = False
        resources.ApplyResources(Me.pbTTR2_33, "pbTTR2_33")
        Me.pbTTR2_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_33.Name = "pbTTR2_33"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_33, CType(resources.GetObject("pbTTR2_33.ShowHelp"), Boolean))
        Me.pbTTR2_33.TabStop = False
        resources.ApplyResources(Me.pbTTR2_34, "pbTTR2_34")
        Me.pbTTR2_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTTR2_34.Name = "pbTTR2_34"
        Me.HelpProvider1.SetShowHelp(Me.pbTTR2_34, CType(resources.GetObject("pbTTR2_34.ShowHelp"), Boolean))
        Me.pbTTR2_34.TabStop = False
        Me.PrintDialog1.UseEXDialog = True
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.PrintPreviewDialog1, "PrintPreviewDialog1")
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.HelpProvider1.SetShowHelp(Me.PrintPreviewDialog1, CType(resources.GetObject("PrintPreviewDialog1.ShowHelp"), Boolean))
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel0)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLA"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel0.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pbView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.pbTR2_35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR1_34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTR2_34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvChannels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCounter.ResumeLayout(False)
        Me.gbCounter.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTriggSel2.ResumeLayout(False)
        Me.gbTriggSel1.ResumeLayout(False)
        Me.gbHelper1.ResumeLayout(False)
        Me.gbHelper0.ResumeLayout(False)
        Me.gbTR1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.pbTTR1_35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR1_34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTR2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.pbTTR2_35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTTR2_34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
