Partial Class frmLA
    Inherits System.Windows.Forms.Form

    'Für Designer benötigt.
    'Kann mit dem Designer geändert werden.
    'Nicht mit dem Code-Editor ändern.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLA))
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'HScrollBar1
        '
        resources.ApplyResources(Me.HScrollBar1, "HScrollBar1")
        Me.HScrollBar1.LargeChange = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HelpProvider1.SetShowHelp(Me.HScrollBar1, CType(resources.GetObject("HScrollBar1.ShowHelp"), Boolean))
        Me.HScrollBar1.Value = 100
        '
        'labHTrigger
        '
        resources.ApplyResources(Me.labHTrigger, "labHTrigger")
        Me.labHTrigger.BackColor = System.Drawing.Color.LightGray
        Me.labHTrigger.Name = "labHTrigger"
        Me.HelpProvider1.SetShowHelp(Me.labHTrigger, CType(resources.GetObject("labHTrigger.ShowHelp"), Boolean))
        '
        'labC1
        '
        resources.ApplyResources(Me.labC1, "labC1")
        Me.labC1.Name = "labC1"
        Me.HelpProvider1.SetShowHelp(Me.labC1, CType(resources.GetObject("labC1.ShowHelp"), Boolean))
        '
        'labData
        '
        Me.labData.BackColor = System.Drawing.Color.Khaki
        resources.ApplyResources(Me.labData, "labData")
        Me.labData.Name = "labData"
        Me.HelpProvider1.SetShowHelp(Me.labData, CType(resources.GetObject("labData.ShowHelp"), Boolean))
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.VScrollBar1)
        Me.Panel1.Controls.Add(Me.labTrigger)
        Me.Panel1.Controls.Add(Me.labTrigger2)
        Me.Panel1.Controls.Add(Me.labTrigger1)
        Me.Panel1.Controls.Add(Me.pbView)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'VScrollBar1
        '
        resources.ApplyResources(Me.VScrollBar1, "VScrollBar1")
        Me.VScrollBar1.LargeChange = 5
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.HelpProvider1.SetShowHelp(Me.VScrollBar1, CType(resources.GetObject("VScrollBar1.ShowHelp"), Boolean))
        Me.VScrollBar1.Value = 0
        '
        'labTrigger
        '
        Me.labTrigger.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.labTrigger, "labTrigger")
        Me.labTrigger.Name = "labTrigger"
        Me.HelpProvider1.SetShowHelp(Me.labTrigger, CType(resources.GetObject("labTrigger.ShowHelp"), Boolean))
        '
        'labTrigger2
        '
        Me.labTrigger2.BackColor = System.Drawing.Color.OrangeRed
        resources.ApplyResources(Me.labTrigger2, "labTrigger2")
        Me.labTrigger2.Name = "labTrigger2"
        Me.HelpProvider1.SetShowHelp(Me.labTrigger2, CType(resources.GetObject("labTrigger2.ShowHelp"), Boolean))
        '
        'labTrigger1
        '
        Me.labTrigger1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.labTrigger1.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.labTrigger1, "labTrigger1")
        Me.labTrigger1.Name = "labTrigger1"
        Me.HelpProvider1.SetShowHelp(Me.labTrigger1, CType(resources.GetObject("labTrigger1.ShowHelp"), Boolean))
        '
        'pbView
        '
        Me.pbView.BackColor = System.Drawing.Color.Black
        Me.pbView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me.pbView, resources.GetString("pbView.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pbView, CType(resources.GetObject("pbView.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.pbView, "pbView")
        Me.pbView.Name = "pbView"
        Me.HelpProvider1.SetShowHelp(Me.pbView, CType(resources.GetObject("pbView.ShowHelp"), Boolean))
        Me.pbView.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.labLTrigger)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel2.Controls.Add(Me.labHTrigger2)
        Me.Panel2.Controls.Add(Me.labC2)
        Me.Panel2.Controls.Add(Me.labHTrigger1)
        Me.Panel2.Controls.Add(Me.labChannel)
        Me.Panel2.Controls.Add(Me.labTR2)
        Me.Panel2.Controls.Add(Me.labTR1)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'labLTrigger
        '
        Me.labLTrigger.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.labLTrigger, "labLTrigger")
        Me.labLTrigger.Name = "labLTrigger"
        Me.HelpProvider1.SetShowHelp(Me.labLTrigger, CType(resources.GetObject("labLTrigger.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_35, 1, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_35, 0, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_2, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_2, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_1, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_1, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_0, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_0, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_0, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_0, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_0, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_5, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_5, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_6, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_7, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_7, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_8, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_8, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_9, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_9, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_10, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_10, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_11, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_11, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_12, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_12, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_13, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_13, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_14, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_14, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_15, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_15, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_16, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_16, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_17, 0, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_17, 1, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_18, 0, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_18, 1, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_19, 0, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_19, 1, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_20, 0, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_20, 1, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_21, 0, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_21, 1, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_22, 0, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_22, 1, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_23, 0, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_23, 1, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_24, 0, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_24, 1, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_25, 0, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_25, 1, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_26, 0, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_26, 1, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_27, 0, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_27, 1, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_28, 0, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_28, 1, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_29, 0, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_29, 1, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_30, 0, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_30, 1, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_31, 0, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_31, 1, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_32, 1, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_32, 0, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_33, 0, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_33, 1, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR1_34, 0, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.pbTR2_34, 1, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_3, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_3, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_4, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_4, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_5, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_5, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_6, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_6, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_7, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_7, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_8, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_9, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_8, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_9, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_10, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_10, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_11, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_11, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_12, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_12, 3, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_13, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_13, 3, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_14, 2, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_14, 3, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_15, 2, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_15, 3, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_16, 2, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_16, 3, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_17, 2, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_17, 3, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_18, 2, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_18, 3, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_19, 2, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_20, 2, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_20, 3, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_19, 3, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_21, 2, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_21, 3, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_22, 2, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_22, 3, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_23, 2, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_23, 3, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_24, 2, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_24, 3, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_25, 2, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_25, 3, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_26, 2, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_26, 3, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_27, 2, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_27, 3, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_28, 2, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_28, 3, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_29, 2, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_29, 3, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_30, 2, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_30, 3, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_31, 2, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_31, 3, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_32, 2, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_32, 3, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_33, 2, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_33, 3, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_34, 2, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_34, 3, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC1_35, 2, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.tbC2_35, 3, 35)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_3, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_2, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_4, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_5, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_6, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_7, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_8, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_9, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_10, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_11, 4, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_12, 4, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_13, 4, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_14, 4, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_15, 4, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_16, 4, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_17, 4, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_18, 4, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_19, 4, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_20, 4, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_21, 4, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_22, 4, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_23, 4, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_24, 4, 24)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_25, 4, 25)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_26, 4, 26)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_27, 4, 27)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_28, 4, 28)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_29, 4, 29)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_30, 4, 30)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_31, 4, 31)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_32, 4, 32)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_33, 4, 33)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_34, 4, 34)
        Me.TableLayoutPanel1.Controls.Add(Me.tbCh_35, 4, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.HelpProvider1.SetShowHelp(Me.TableLayoutPanel1, CType(resources.GetObject("TableLayoutPanel1.ShowHelp"), Boolean))
        '
        'pbTR2_35
        '
        resources.ApplyResources(Me.pbTR2_35, "pbTR2_35")
        Me.pbTR2_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_35.Name = "pbTR2_35"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_35, CType(resources.GetObject("pbTR2_35.ShowHelp"), Boolean))
        Me.pbTR2_35.TabStop = False
        '
        'pbTR1_35
        '
        resources.ApplyResources(Me.pbTR1_35, "pbTR1_35")
        Me.pbTR1_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_35.Name = "pbTR1_35"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_35, CType(resources.GetObject("pbTR1_35.ShowHelp"), Boolean))
        Me.pbTR1_35.TabStop = False
        '
        'pbTR2_3
        '
        resources.ApplyResources(Me.pbTR2_3, "pbTR2_3")
        Me.pbTR2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_3.Name = "pbTR2_3"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_3, CType(resources.GetObject("pbTR2_3.ShowHelp"), Boolean))
        Me.pbTR2_3.TabStop = False
        '
        'pbTR1_3
        '
        resources.ApplyResources(Me.pbTR1_3, "pbTR1_3")
        Me.pbTR1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_3.Name = "pbTR1_3"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_3, CType(resources.GetObject("pbTR1_3.ShowHelp"), Boolean))
        Me.pbTR1_3.TabStop = False
        '
        'tbC1_2
        '
        resources.ApplyResources(Me.tbC1_2, "tbC1_2")
        Me.tbC1_2.BackColor = System.Drawing.Color.White
        Me.tbC1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_2.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_2.Name = "tbC1_2"
        Me.HelpProvider1.SetShowHelp(Me.tbC1_2, CType(resources.GetObject("tbC1_2.ShowHelp"), Boolean))
        '
        'tbC2_2
        '
        resources.ApplyResources(Me.tbC2_2, "tbC2_2")
        Me.tbC2_2.BackColor = System.Drawing.Color.White
        Me.tbC2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_2.ForeColor = System.Drawing.Color.Red
        Me.tbC2_2.Name = "tbC2_2"
        Me.tbC2_2.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_2, CType(resources.GetObject("tbC2_2.ShowHelp"), Boolean))
        '
        'tbC1_1
        '
        resources.ApplyResources(Me.tbC1_1, "tbC1_1")
        Me.tbC1_1.BackColor = System.Drawing.Color.White
        Me.tbC1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_1.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_1.Name = "tbC1_1"
        Me.HelpProvider1.SetShowHelp(Me.tbC1_1, CType(resources.GetObject("tbC1_1.ShowHelp"), Boolean))
        '
        'tbC2_1
        '
        resources.ApplyResources(Me.tbC2_1, "tbC2_1")
        Me.tbC2_1.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_1.ForeColor = System.Drawing.Color.Red
        Me.tbC2_1.Name = "tbC2_1"
        Me.tbC2_1.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC2_1, CType(resources.GetObject("tbC2_1.ShowHelp"), Boolean))
        '
        'tbCh_1
        '
        resources.ApplyResources(Me.tbCh_1, "tbCh_1")
        Me.tbCh_1.BackColor = System.Drawing.SystemColors.Window
        Me.tbCh_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_1.Name = "tbCh_1"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_1, CType(resources.GetObject("tbCh_1.ShowHelp"), Boolean))
        '
        'pbTR2_1
        '
        resources.ApplyResources(Me.pbTR2_1, "pbTR2_1")
        Me.pbTR2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_1.Name = "pbTR2_1"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_1, CType(resources.GetObject("pbTR2_1.ShowHelp"), Boolean))
        Me.pbTR2_1.TabStop = False
        '
        'pbTR1_1
        '
        resources.ApplyResources(Me.pbTR1_1, "pbTR1_1")
        Me.pbTR1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_1.Name = "pbTR1_1"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_1, CType(resources.GetObject("pbTR1_1.ShowHelp"), Boolean))
        Me.pbTR1_1.TabStop = False
        '
        'tbCh_0
        '
        resources.ApplyResources(Me.tbCh_0, "tbCh_0")
        Me.tbCh_0.BackColor = System.Drawing.Color.White
        Me.tbCh_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCh_0.Name = "tbCh_0"
        Me.HelpProvider1.SetShowHelp(Me.tbCh_0, CType(resources.GetObject("tbCh_0.ShowHelp"), Boolean))
        '
        'pbTR1_0
        '
        Me.pbTR1_0.BackColor = System.Drawing.Color.White
        Me.pbTR1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbTR1_0, "pbTR1_0")
        Me.pbTR1_0.Image = My.Resources.Resources.KEIN
        Me.pbTR1_0.Name = "pbTR1_0"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_0, CType(resources.GetObject("pbTR1_0.ShowHelp"), Boolean))
        Me.pbTR1_0.TabStop = False
        '
        'pbTR2_0
        '
        resources.ApplyResources(Me.pbTR2_0, "pbTR2_0")
        Me.pbTR2_0.BackColor = System.Drawing.Color.White
        Me.pbTR2_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_0.Name = "pbTR2_0"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_0, CType(resources.GetObject("pbTR2_0.ShowHelp"), Boolean))
        Me.pbTR2_0.TabStop = False
        '
        'tbC1_0
        '
        resources.ApplyResources(Me.tbC1_0, "tbC1_0")
        Me.tbC1_0.BackColor = System.Drawing.SystemColors.Window
        Me.tbC1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_0.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_0.Name = "tbC1_0"
        Me.tbC1_0.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_0, CType(resources.GetObject("tbC1_0.ShowHelp"), Boolean))
        '
        'tbC2_0
        '
        resources.ApplyResources(Me.tbC2_0, "tbC2_0")
        Me.tbC2_0.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_0.ForeColor = System.Drawing.Color.Red
        Me.tbC2_0.Name = "tbC2_0"
        Me.HelpProvider1.SetShowHelp(Me.tbC2_0, CType(resources.GetObject("tbC2_0.ShowHelp"), Boolean))
        '
        'pbTR1_2
        '
        resources.ApplyResources(Me.pbTR1_2, "pbTR1_2")
        Me.pbTR1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_2.Name = "pbTR1_2"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_2, CType(resources.GetObject("pbTR1_2.ShowHelp"), Boolean))
        Me.pbTR1_2.TabStop = False
        '
        'pbTR2_2
        '
        resources.ApplyResources(Me.pbTR2_2, "pbTR2_2")
        Me.pbTR2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_2.Name = "pbTR2_2"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_2, CType(resources.GetObject("pbTR2_2.ShowHelp"), Boolean))
        Me.pbTR2_2.TabStop = False
        '
        'pbTR1_4
        '
        resources.ApplyResources(Me.pbTR1_4, "pbTR1_4")
        Me.pbTR1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_4.Name = "pbTR1_4"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_4, CType(resources.GetObject("pbTR1_4.ShowHelp"), Boolean))
        Me.pbTR1_4.TabStop = False
        '
        'pbTR2_4
        '
        resources.ApplyResources(Me.pbTR2_4, "pbTR2_4")
        Me.pbTR2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_4.Name = "pbTR2_4"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_4, CType(resources.GetObject("pbTR2_4.ShowHelp"), Boolean))
        Me.pbTR2_4.TabStop = False
        '
        'pbTR1_5
        '
        resources.ApplyResources(Me.pbTR1_5, "pbTR1_5")
        Me.pbTR1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_5.Name = "pbTR1_5"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_5, CType(resources.GetObject("pbTR1_5.ShowHelp"), Boolean))
        Me.pbTR1_5.TabStop = False
        '
        'pbTR2_5
        '
        resources.ApplyResources(Me.pbTR2_5, "pbTR2_5")
        Me.pbTR2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_5.Name = "pbTR2_5"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_5, CType(resources.GetObject("pbTR2_5.ShowHelp"), Boolean))
        Me.pbTR2_5.TabStop = False
        '
        'pbTR1_6
        '
        resources.ApplyResources(Me.pbTR1_6, "pbTR1_6")
        Me.pbTR1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_6.Name = "pbTR1_6"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_6, CType(resources.GetObject("pbTR1_6.ShowHelp"), Boolean))
        Me.pbTR1_6.TabStop = False
        '
        'pbTR2_6
        '
        resources.ApplyResources(Me.pbTR2_6, "pbTR2_6")
        Me.pbTR2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_6.Name = "pbTR2_6"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_6, CType(resources.GetObject("pbTR2_6.ShowHelp"), Boolean))
        Me.pbTR2_6.TabStop = False
        '
        'pbTR1_7
        '
        resources.ApplyResources(Me.pbTR1_7, "pbTR1_7")
        Me.pbTR1_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_7.Name = "pbTR1_7"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_7, CType(resources.GetObject("pbTR1_7.ShowHelp"), Boolean))
        Me.pbTR1_7.TabStop = False
        '
        'pbTR2_7
        '
        resources.ApplyResources(Me.pbTR2_7, "pbTR2_7")
        Me.pbTR2_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_7.Name = "pbTR2_7"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_7, CType(resources.GetObject("pbTR2_7.ShowHelp"), Boolean))
        Me.pbTR2_7.TabStop = False
        '
        'pbTR1_8
        '
        resources.ApplyResources(Me.pbTR1_8, "pbTR1_8")
        Me.pbTR1_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_8.Name = "pbTR1_8"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_8, CType(resources.GetObject("pbTR1_8.ShowHelp"), Boolean))
        Me.pbTR1_8.TabStop = False
        '
        'pbTR2_8
        '
        resources.ApplyResources(Me.pbTR2_8, "pbTR2_8")
        Me.pbTR2_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_8.Name = "pbTR2_8"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_8, CType(resources.GetObject("pbTR2_8.ShowHelp"), Boolean))
        Me.pbTR2_8.TabStop = False
        '
        'pbTR1_9
        '
        resources.ApplyResources(Me.pbTR1_9, "pbTR1_9")
        Me.pbTR1_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_9.Name = "pbTR1_9"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_9, CType(resources.GetObject("pbTR1_9.ShowHelp"), Boolean))
        Me.pbTR1_9.TabStop = False
        '
        'pbTR2_9
        '
        resources.ApplyResources(Me.pbTR2_9, "pbTR2_9")
        Me.pbTR2_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_9.Name = "pbTR2_9"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_9, CType(resources.GetObject("pbTR2_9.ShowHelp"), Boolean))
        Me.pbTR2_9.TabStop = False
        '
        'pbTR1_10
        '
        resources.ApplyResources(Me.pbTR1_10, "pbTR1_10")
        Me.pbTR1_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_10.Name = "pbTR1_10"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_10, CType(resources.GetObject("pbTR1_10.ShowHelp"), Boolean))
        Me.pbTR1_10.TabStop = False
        '
        'pbTR2_10
        '
        resources.ApplyResources(Me.pbTR2_10, "pbTR2_10")
        Me.pbTR2_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_10.Name = "pbTR2_10"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_10, CType(resources.GetObject("pbTR2_10.ShowHelp"), Boolean))
        Me.pbTR2_10.TabStop = False
        '
        'pbTR1_11
        '
        resources.ApplyResources(Me.pbTR1_11, "pbTR1_11")
        Me.pbTR1_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_11.Name = "pbTR1_11"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_11, CType(resources.GetObject("pbTR1_11.ShowHelp"), Boolean))
        Me.pbTR1_11.TabStop = False
        '
        'pbTR2_11
        '
        resources.ApplyResources(Me.pbTR2_11, "pbTR2_11")
        Me.pbTR2_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_11.Name = "pbTR2_11"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_11, CType(resources.GetObject("pbTR2_11.ShowHelp"), Boolean))
        Me.pbTR2_11.TabStop = False
        '
        'pbTR1_12
        '
        resources.ApplyResources(Me.pbTR1_12, "pbTR1_12")
        Me.pbTR1_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_12.Name = "pbTR1_12"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_12, CType(resources.GetObject("pbTR1_12.ShowHelp"), Boolean))
        Me.pbTR1_12.TabStop = False
        '
        'pbTR2_12
        '
        resources.ApplyResources(Me.pbTR2_12, "pbTR2_12")
        Me.pbTR2_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_12.Name = "pbTR2_12"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_12, CType(resources.GetObject("pbTR2_12.ShowHelp"), Boolean))
        Me.pbTR2_12.TabStop = False
        '
        'pbTR1_13
        '
        resources.ApplyResources(Me.pbTR1_13, "pbTR1_13")
        Me.pbTR1_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_13.Name = "pbTR1_13"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_13, CType(resources.GetObject("pbTR1_13.ShowHelp"), Boolean))
        Me.pbTR1_13.TabStop = False
        '
        'pbTR2_13
        '
        resources.ApplyResources(Me.pbTR2_13, "pbTR2_13")
        Me.pbTR2_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_13.Name = "pbTR2_13"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_13, CType(resources.GetObject("pbTR2_13.ShowHelp"), Boolean))
        Me.pbTR2_13.TabStop = False
        '
        'pbTR1_14
        '
        resources.ApplyResources(Me.pbTR1_14, "pbTR1_14")
        Me.pbTR1_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_14.Name = "pbTR1_14"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_14, CType(resources.GetObject("pbTR1_14.ShowHelp"), Boolean))
        Me.pbTR1_14.TabStop = False
        '
        'pbTR2_14
        '
        resources.ApplyResources(Me.pbTR2_14, "pbTR2_14")
        Me.pbTR2_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_14.Name = "pbTR2_14"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_14, CType(resources.GetObject("pbTR2_14.ShowHelp"), Boolean))
        Me.pbTR2_14.TabStop = False
        '
        'pbTR1_15
        '
        resources.ApplyResources(Me.pbTR1_15, "pbTR1_15")
        Me.pbTR1_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_15.Name = "pbTR1_15"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_15, CType(resources.GetObject("pbTR1_15.ShowHelp"), Boolean))
        Me.pbTR1_15.TabStop = False
        '
        'pbTR2_15
        '
        resources.ApplyResources(Me.pbTR2_15, "pbTR2_15")
        Me.pbTR2_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_15.Name = "pbTR2_15"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_15, CType(resources.GetObject("pbTR2_15.ShowHelp"), Boolean))
        Me.pbTR2_15.TabStop = False
        '
        'pbTR1_16
        '
        resources.ApplyResources(Me.pbTR1_16, "pbTR1_16")
        Me.pbTR1_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_16.Name = "pbTR1_16"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_16, CType(resources.GetObject("pbTR1_16.ShowHelp"), Boolean))
        Me.pbTR1_16.TabStop = False
        '
        'pbTR2_16
        '
        resources.ApplyResources(Me.pbTR2_16, "pbTR2_16")
        Me.pbTR2_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_16.Name = "pbTR2_16"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_16, CType(resources.GetObject("pbTR2_16.ShowHelp"), Boolean))
        Me.pbTR2_16.TabStop = False
        '
        'pbTR1_17
        '
        resources.ApplyResources(Me.pbTR1_17, "pbTR1_17")
        Me.pbTR1_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_17.Name = "pbTR1_17"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_17, CType(resources.GetObject("pbTR1_17.ShowHelp"), Boolean))
        Me.pbTR1_17.TabStop = False
        '
        'pbTR2_17
        '
        resources.ApplyResources(Me.pbTR2_17, "pbTR2_17")
        Me.pbTR2_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_17.Name = "pbTR2_17"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_17, CType(resources.GetObject("pbTR2_17.ShowHelp"), Boolean))
        Me.pbTR2_17.TabStop = False
        '
        'pbTR1_18
        '
        resources.ApplyResources(Me.pbTR1_18, "pbTR1_18")
        Me.pbTR1_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_18.Name = "pbTR1_18"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_18, CType(resources.GetObject("pbTR1_18.ShowHelp"), Boolean))
        Me.pbTR1_18.TabStop = False
        '
        'pbTR2_18
        '
        resources.ApplyResources(Me.pbTR2_18, "pbTR2_18")
        Me.pbTR2_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_18.Name = "pbTR2_18"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_18, CType(resources.GetObject("pbTR2_18.ShowHelp"), Boolean))
        Me.pbTR2_18.TabStop = False
        '
        'pbTR1_19
        '
        resources.ApplyResources(Me.pbTR1_19, "pbTR1_19")
        Me.pbTR1_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_19.Name = "pbTR1_19"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_19, CType(resources.GetObject("pbTR1_19.ShowHelp"), Boolean))
        Me.pbTR1_19.TabStop = False
        '
        'pbTR2_19
        '
        resources.ApplyResources(Me.pbTR2_19, "pbTR2_19")
        Me.pbTR2_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_19.Name = "pbTR2_19"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_19, CType(resources.GetObject("pbTR2_19.ShowHelp"), Boolean))
        Me.pbTR2_19.TabStop = False
        '
        'pbTR1_20
        '
        resources.ApplyResources(Me.pbTR1_20, "pbTR1_20")
        Me.pbTR1_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_20.Name = "pbTR1_20"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_20, CType(resources.GetObject("pbTR1_20.ShowHelp"), Boolean))
        Me.pbTR1_20.TabStop = False
        '
        'pbTR2_20
        '
        resources.ApplyResources(Me.pbTR2_20, "pbTR2_20")
        Me.pbTR2_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_20.Name = "pbTR2_20"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_20, CType(resources.GetObject("pbTR2_20.ShowHelp"), Boolean))
        Me.pbTR2_20.TabStop = False
        '
        'pbTR1_21
        '
        resources.ApplyResources(Me.pbTR1_21, "pbTR1_21")
        Me.pbTR1_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_21.Name = "pbTR1_21"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_21, CType(resources.GetObject("pbTR1_21.ShowHelp"), Boolean))
        Me.pbTR1_21.TabStop = False
        '
        'pbTR2_21
        '
        resources.ApplyResources(Me.pbTR2_21, "pbTR2_21")
        Me.pbTR2_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_21.Name = "pbTR2_21"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_21, CType(resources.GetObject("pbTR2_21.ShowHelp"), Boolean))
        Me.pbTR2_21.TabStop = False
        '
        'pbTR1_22
        '
        resources.ApplyResources(Me.pbTR1_22, "pbTR1_22")
        Me.pbTR1_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_22.Name = "pbTR1_22"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_22, CType(resources.GetObject("pbTR1_22.ShowHelp"), Boolean))
        Me.pbTR1_22.TabStop = False
        '
        'pbTR2_22
        '
        resources.ApplyResources(Me.pbTR2_22, "pbTR2_22")
        Me.pbTR2_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_22.Name = "pbTR2_22"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_22, CType(resources.GetObject("pbTR2_22.ShowHelp"), Boolean))
        Me.pbTR2_22.TabStop = False
        '
        'pbTR1_23
        '
        resources.ApplyResources(Me.pbTR1_23, "pbTR1_23")
        Me.pbTR1_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_23.Name = "pbTR1_23"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_23, CType(resources.GetObject("pbTR1_23.ShowHelp"), Boolean))
        Me.pbTR1_23.TabStop = False
        '
        'pbTR2_23
        '
        resources.ApplyResources(Me.pbTR2_23, "pbTR2_23")
        Me.pbTR2_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_23.Name = "pbTR2_23"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_23, CType(resources.GetObject("pbTR2_23.ShowHelp"), Boolean))
        Me.pbTR2_23.TabStop = False
        '
        'pbTR1_24
        '
        resources.ApplyResources(Me.pbTR1_24, "pbTR1_24")
        Me.pbTR1_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_24.Name = "pbTR1_24"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_24, CType(resources.GetObject("pbTR1_24.ShowHelp"), Boolean))
        Me.pbTR1_24.TabStop = False
        '
        'pbTR2_24
        '
        resources.ApplyResources(Me.pbTR2_24, "pbTR2_24")
        Me.pbTR2_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_24.Name = "pbTR2_24"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_24, CType(resources.GetObject("pbTR2_24.ShowHelp"), Boolean))
        Me.pbTR2_24.TabStop = False
        '
        'pbTR1_25
        '
        resources.ApplyResources(Me.pbTR1_25, "pbTR1_25")
        Me.pbTR1_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_25.Name = "pbTR1_25"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_25, CType(resources.GetObject("pbTR1_25.ShowHelp"), Boolean))
        Me.pbTR1_25.TabStop = False
        '
        'pbTR2_25
        '
        resources.ApplyResources(Me.pbTR2_25, "pbTR2_25")
        Me.pbTR2_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_25.Name = "pbTR2_25"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_25, CType(resources.GetObject("pbTR2_25.ShowHelp"), Boolean))
        Me.pbTR2_25.TabStop = False
        '
        'pbTR1_26
        '
        resources.ApplyResources(Me.pbTR1_26, "pbTR1_26")
        Me.pbTR1_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_26.Name = "pbTR1_26"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_26, CType(resources.GetObject("pbTR1_26.ShowHelp"), Boolean))
        Me.pbTR1_26.TabStop = False
        '
        'pbTR2_26
        '
        resources.ApplyResources(Me.pbTR2_26, "pbTR2_26")
        Me.pbTR2_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_26.Name = "pbTR2_26"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_26, CType(resources.GetObject("pbTR2_26.ShowHelp"), Boolean))
        Me.pbTR2_26.TabStop = False
        '
        'pbTR1_27
        '
        resources.ApplyResources(Me.pbTR1_27, "pbTR1_27")
        Me.pbTR1_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_27.Name = "pbTR1_27"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_27, CType(resources.GetObject("pbTR1_27.ShowHelp"), Boolean))
        Me.pbTR1_27.TabStop = False
        '
        'pbTR2_27
        '
        resources.ApplyResources(Me.pbTR2_27, "pbTR2_27")
        Me.pbTR2_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_27.Name = "pbTR2_27"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_27, CType(resources.GetObject("pbTR2_27.ShowHelp"), Boolean))
        Me.pbTR2_27.TabStop = False
        '
        'pbTR1_28
        '
        resources.ApplyResources(Me.pbTR1_28, "pbTR1_28")
        Me.pbTR1_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_28.Name = "pbTR1_28"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_28, CType(resources.GetObject("pbTR1_28.ShowHelp"), Boolean))
        Me.pbTR1_28.TabStop = False
        '
        'pbTR2_28
        '
        resources.ApplyResources(Me.pbTR2_28, "pbTR2_28")
        Me.pbTR2_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_28.Name = "pbTR2_28"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_28, CType(resources.GetObject("pbTR2_28.ShowHelp"), Boolean))
        Me.pbTR2_28.TabStop = False
        '
        'pbTR1_29
        '
        resources.ApplyResources(Me.pbTR1_29, "pbTR1_29")
        Me.pbTR1_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_29.Name = "pbTR1_29"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_29, CType(resources.GetObject("pbTR1_29.ShowHelp"), Boolean))
        Me.pbTR1_29.TabStop = False
        '
        'pbTR2_29
        '
        resources.ApplyResources(Me.pbTR2_29, "pbTR2_29")
        Me.pbTR2_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_29.Name = "pbTR2_29"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_29, CType(resources.GetObject("pbTR2_29.ShowHelp"), Boolean))
        Me.pbTR2_29.TabStop = False
        '
        'pbTR1_30
        '
        resources.ApplyResources(Me.pbTR1_30, "pbTR1_30")
        Me.pbTR1_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_30.Name = "pbTR1_30"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_30, CType(resources.GetObject("pbTR1_30.ShowHelp"), Boolean))
        Me.pbTR1_30.TabStop = False
        '
        'pbTR2_30
        '
        resources.ApplyResources(Me.pbTR2_30, "pbTR2_30")
        Me.pbTR2_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_30.Name = "pbTR2_30"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_30, CType(resources.GetObject("pbTR2_30.ShowHelp"), Boolean))
        Me.pbTR2_30.TabStop = False
        '
        'pbTR1_31
        '
        resources.ApplyResources(Me.pbTR1_31, "pbTR1_31")
        Me.pbTR1_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_31.Name = "pbTR1_31"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_31, CType(resources.GetObject("pbTR1_31.ShowHelp"), Boolean))
        Me.pbTR1_31.TabStop = False
        '
        'pbTR2_31
        '
        resources.ApplyResources(Me.pbTR2_31, "pbTR2_31")
        Me.pbTR2_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_31.Name = "pbTR2_31"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_31, CType(resources.GetObject("pbTR2_31.ShowHelp"), Boolean))
        Me.pbTR2_31.TabStop = False
        '
        'pbTR2_32
        '
        resources.ApplyResources(Me.pbTR2_32, "pbTR2_32")
        Me.pbTR2_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_32.Name = "pbTR2_32"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_32, CType(resources.GetObject("pbTR2_32.ShowHelp"), Boolean))
        Me.pbTR2_32.TabStop = False
        '
        'pbTR1_32
        '
        resources.ApplyResources(Me.pbTR1_32, "pbTR1_32")
        Me.pbTR1_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_32.Name = "pbTR1_32"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_32, CType(resources.GetObject("pbTR1_32.ShowHelp"), Boolean))
        Me.pbTR1_32.TabStop = False
        '
        'pbTR1_33
        '
        resources.ApplyResources(Me.pbTR1_33, "pbTR1_33")
        Me.pbTR1_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_33.Name = "pbTR1_33"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_33, CType(resources.GetObject("pbTR1_33.ShowHelp"), Boolean))
        Me.pbTR1_33.TabStop = False
        '
        'pbTR2_33
        '
        resources.ApplyResources(Me.pbTR2_33, "pbTR2_33")
        Me.pbTR2_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_33.Name = "pbTR2_33"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_33, CType(resources.GetObject("pbTR2_33.ShowHelp"), Boolean))
        Me.pbTR2_33.TabStop = False
        '
        'pbTR1_34
        '
        resources.ApplyResources(Me.pbTR1_34, "pbTR1_34")
        Me.pbTR1_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR1_34.Name = "pbTR1_34"
        Me.HelpProvider1.SetShowHelp(Me.pbTR1_34, CType(resources.GetObject("pbTR1_34.ShowHelp"), Boolean))
        Me.pbTR1_34.TabStop = False
        '
        'pbTR2_34
        '
        resources.ApplyResources(Me.pbTR2_34, "pbTR2_34")
        Me.pbTR2_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTR2_34.Name = "pbTR2_34"
        Me.HelpProvider1.SetShowHelp(Me.pbTR2_34, CType(resources.GetObject("pbTR2_34.ShowHelp"), Boolean))
        Me.pbTR2_34.TabStop = False
        '
        'tbC1_3
        '
        resources.ApplyResources(Me.tbC1_3, "tbC1_3")
        Me.tbC1_3.BackColor = System.Drawing.Color.White
        Me.tbC1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_3.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_3.Name = "tbC1_3"
        Me.tbC1_3.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbC1_3, CType(resources.GetObject("tbC1_3.ShowHelp"), Boolean))
        '
        'tbC2_3
        '
        resources.ApplyResources(Me.tbC2_3, "tbC2_3")
        Me.tbC2_3.BackColor = System.Drawing.Color.White
        Me.tbC2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_3.ForeColor = System.Drawing.Color.Red
        Me.tbC2_3.Name = "tbC2_3"
        Me.HelpProvider1.SetShowHelp(Me.tbC2_3, CType(resources.GetObject("tbC2_3.ShowHelp"), Boolean))
        '
        'tbC1_4
        '
        resources.ApplyResources(Me.tbC1_4, "tbC1_4")
        Me.tbC1_4.BackColor = System.Drawing.Color.White
        Me.tbC1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC1_4.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbC1_4.Name = "tbC1_4"
        Me.HelpProvider1.SetShowHelp(Me.tbC1_4, CType(resources.GetObject("tbC1_4.ShowHelp"), Boolean))
        '
        'tbC2_4
        '
        resources.ApplyResources(Me.tbC2_4, "tbC2_4")
        Me.tbC2_4.BackColor = System.Drawing.SystemColors.Window
        Me.tbC2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbC2_4.ForeColor = System.Drawing.Color.Red
        Me.tbC2_4.Name = "tbC2_4"
        Me.tbC2_4.ReadOnly = True

    End Sub

End Class
