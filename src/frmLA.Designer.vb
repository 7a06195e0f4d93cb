Partial Class frmLA
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLA))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.miFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.miNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.miXLSToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.miPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.miPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.miExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InternalClockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExternalClockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.miModeSingle = New System.Windows.Forms.ToolStripMenuItem()
        Me.miModeStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.miModeStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.miTriggerIgnore = New System.Windows.Forms.ToolStripMenuItem()
        Me.TriggerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.miTriggerReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.miZoomMinus = New System.Windows.Forms.ToolStripMenuItem()
        Me.miZoomPlus = New System.Windows.Forms.ToolStripMenuItem()
        Me.miZoomMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.miZoomMax = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.miGoTrigger = New System.Windows.Forms.ToolStripMenuItem()
        Me.miGoTrigger1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.miGoTrigger2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.miExtras = New System.Windows.Forms.ToolStripMenuItem()
        Me.miChangeLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.miChannelAssignment = New System.Windows.Forms.ToolStripMenuItem()
        Me.miChannelConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.miCheckHardware = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundViewBlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundViewWhiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.miHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mmiInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbRefreshDevice = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.tsbDevice = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbModeSingle = New System.Windows.Forms.ToolStripButton()
        Me.tsbStart = New System.Windows.Forms.ToolStripButton()
        Me.tsbTriggerIgnore = New System.Windows.Forms.ToolStripButton()
        Me.tsbModeStop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbZoomMinus = New System.Windows.Forms.ToolStripButton()
        Me.tsbZoomPlus = New System.Windows.Forms.ToolStripButton()
        Me.tsbZoomMin = New System.Windows.Forms.ToolStripButton()
        Me.tsbZoomMax = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.tsbTime = New System.Windows.Forms.ToolStripComboBox()
        Me.labMeasure = New System.Windows.Forms.ToolStripLabel()
        Me.tsbFreq = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tsbPreTrigger = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbTriggDiff = New System.Windows.Forms.ToolStripLabel()
        Me.txtTriggDiff = New System.Windows.Forms.ToolStripTextBox()
        Me.txtTriggDiffFreq = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.txtZoom = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPlatzhalter = New System.Windows.Forms.ToolStripLabel()
        Me.tsbZoomF = New System.Windows.Forms.ToolStripLabel()
        Me.Panel0 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.labHTrigger = New System.Windows.Forms.Label()
        Me.labC1 = New System.Windows.Forms.Label()
        Me.labData = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.labTrigger = New System.Windows.Forms.Label()
        Me.labTrigger2 = New System.Windows.Forms.Label()
        Me.labTrigger1 = New System.Windows.Forms.Label()
        Me.pbView = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.labLTrigger = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pbTR2_35 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_35 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_3 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_3 = New System.Windows.Forms.PictureBox()
        Me.tbC1_2 = New System.Windows.Forms.TextBox()
        Me.tbC2_2 = New System.Windows.Forms.TextBox()
        Me.tbC1_1 = New System.Windows.Forms.TextBox()
        Me.tbC2_1 = New System.Windows.Forms.TextBox()
        Me.tbCh_1 = New System.Windows.Forms.TextBox()
        Me.pbTR2_1 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_1 = New System.Windows.Forms.PictureBox()
        Me.tbCh_0 = New System.Windows.Forms.TextBox()
        Me.pbTR1_0 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_0 = New System.Windows.Forms.PictureBox()
        Me.tbC1_0 = New System.Windows.Forms.TextBox()
        Me.tbC2_0 = New System.Windows.Forms.TextBox()
        Me.pbTR1_2 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_2 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_4 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_4 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_5 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_5 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_6 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_6 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_7 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_7 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_8 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_8 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_9 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_9 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_10 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_10 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_11 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_11 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_12 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_12 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_13 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_13 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_14 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_14 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_15 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_15 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_16 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_16 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_17 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_17 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_18 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_18 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_19 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_19 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_20 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_20 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_21 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_21 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_22 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_22 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_23 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_23 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_24 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_24 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_25 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_25 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_26 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_26 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_27 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_27 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_28 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_28 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_29 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_29 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_30 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_30 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_31 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_31 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_32 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_32 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_33 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_33 = New System.Windows.Forms.PictureBox()
        Me.pbTR1_34 = New System.Windows.Forms.PictureBox()
        Me.pbTR2_34 = New System.Windows.Forms.PictureBox()
        Me.tbC1_3 = New System.Windows.Forms.TextBox()
        Me.tbC2_3 = New System.Windows.Forms.TextBox()
        Me.tbC1_4 = New System.Windows.Forms.TextBox()
        Me.tbC2_4 = New System.Windows.Forms.TextBox()
        Me.tbC1_5 = New System.Windows.Forms.TextBox()
        Me.tbC2_5 = New System.Windows.Forms.TextBox()
        Me.tbC1_6 = New System.Windows.Forms.TextBox()
        Me.tbC2_6 = New System.Windows.Forms.TextBox()
        Me.tbC1_7 = New System.Windows.Forms.TextBox()
        Me.tbC2_7 = New System.Windows.Forms.TextBox()
        Me.tbC1_8 = New System.Windows.Forms.TextBox()
        Me.tbC1_9 = New System.Windows.Forms.TextBox()
        Me.tbC2_8 = New System.Windows.Forms.TextBox()
        Me.tbC2_9 = New System.Windows.Forms.TextBox()
        Me.tbC1_10 = New System.Windows.Forms.TextBox()
        Me.tbC2_10 = New System.Windows.Forms.TextBox()
        Me.tbC1_11 = New System.Windows.Forms.TextBox()
        Me.tbC2_11 = New System.Windows.Forms.TextBox()
        Me.tbC1_12 = New System.Windows.Forms.TextBox()
        Me.tbC2_12 = New System.Windows.Forms.TextBox()
        Me.tbC1_13 = New System.Windows.Forms.TextBox()
        Me.tbC2_13 = New System.Windows.Forms.TextBox()
        Me.tbC1_14 = New System.Windows.Forms.TextBox()
        Me.tbC2_14 = New System.Windows.Forms.TextBox()
        Me.tbC1_15 = New System.Windows.Forms.TextBox()
        Me.tbC2_15 = New System.Windows.Forms.TextBox()
        Me.tbC1_16 = New System.Windows.Forms.TextBox()
        Me.tbC2_16 = New System.Windows.Forms.TextBox()
        Me.tbC1_17 = New System.Windows.Forms.TextBox()
        Me.tbC2_17 = New System.Windows.Forms.TextBox()
        Me.tbC1_18 = New System.Windows.Forms.TextBox()
        Me.tbC2_18 = New System.Windows.Forms.TextBox()
        Me.tbC1_19 = New System.Windows.Forms.TextBox()
        Me.tbC1_20 = New System.Windows.Forms.TextBox()
        Me.tbC2_20 = New System.Windows.Forms.TextBox()
        Me.tbC2_19 = New System.Windows.Forms.TextBox()
        Me.tbC1_21 = New System.Windows.Forms.TextBox()
        Me.tbC2_21 = New System.Windows.Forms.TextBox()
        Me.tbC1_22 = New System.Windows.Forms.TextBox()
        Me.tbC2_22 = New System.Windows.Forms.TextBox()
        Me.tbC1_23 = New System.Windows.Forms.TextBox()
        Me.tbC2_23 = New System.Windows.Forms.TextBox()
        Me.tbC1_24 = New System.Windows.Forms.TextBox()
        Me.tbC2_24 = New System.Windows.Forms.TextBox()
        Me.tbC1_25 = New System.Windows.Forms.TextBox()
        Me.tbC2_25 = New System.Windows.Forms.TextBox()
        Me.tbC1_26 = New System.Windows.Forms.TextBox()
        Me.tbC2_26 = New System.Windows.Forms.TextBox()
        Me.tbC1_27 = New System.Windows.Forms.TextBox()
        Me.tbC2_27 = New System.Windows.Forms.TextBox()
        Me.tbC1_28 = New System.Windows.Forms.TextBox()
        Me.tbC2_28 = New System.Windows.Forms.TextBox()
        Me.tbC1_29 = New System.Windows.Forms.TextBox()
        Me.tbC2_29 = New System.Windows.Forms.TextBox()
        Me.tbC1_30 = New System.Windows.Forms.TextBox()
        Me.tbC2_30 = New System.Windows.Forms.TextBox()
        Me.tbC1_31 = New System.Windows.Forms.TextBox()
        Me.tbC2_31 = New System.Windows.Forms.TextBox()
        Me.tbC1_32 = New System.Windows.Forms.TextBox()
        Me.tbC2_32 = New System.Windows.Forms.TextBox()
        Me.tbC1_33 = New System.Windows.Forms.TextBox()
        Me.tbC2_33 = New System.Windows.Forms.TextBox()
        Me.tbC1_34 = New System.Windows.Forms.TextBox()
        Me.tbC2_34 = New System.Windows.Forms.TextBox()
        Me.tbC1_35 = New System.Windows.Forms.TextBox()
        Me.tbC2_35 = New System.Windows.Forms.TextBox()
        Me.tbCh_3 = New System.Windows.Forms.TextBox()
        Me.tbCh_2 = New System.Windows.Forms.TextBox()
        Me.tbCh_4 = New System.Windows.Forms.TextBox()
        Me.tbCh_5 = New System.Windows.Forms.TextBox()
        Me.tbCh_6 = New System.Windows.Forms.TextBox()
        Me.tbCh_7 = New System.Windows.Forms.TextBox()
        Me.tbCh_8 = New System.Windows.Forms.TextBox()
        Me.tbCh_9 = New System.Windows.Forms.TextBox()
        Me.tbCh_10 = New System.Windows.Forms.TextBox()
        Me.tbCh_11 = New System.Windows.Forms.TextBox()
        Me.tbCh_12 = New System.Windows.Forms.TextBox()
        Me.tbCh_13 = New System.Windows.Forms.TextBox()
        Me.tbCh_14 = New System.Windows.Forms.TextBox()
        Me.tbCh_15 = New System.Windows.Forms.TextBox()
        Me.tbCh_16 = New System.Windows.Forms.TextBox()
        Me.tbCh_17 = New System.Windows.Forms.TextBox()
        Me.tbCh_18 = New System.Windows.Forms.TextBox()
        Me.tbCh_19 = New System.Windows.Forms.TextBox()
        Me.tbCh_20 = New System.Windows.Forms.TextBox()
        Me.tbCh_21 = New System.Windows.Forms.TextBox()
        Me.tbCh_22 = New System.Windows.Forms.TextBox()
        Me.tbCh_23 = New System.Windows.Forms.TextBox()
        Me.tbCh_24 = New System.Windows.Forms.TextBox()
        Me.tbCh_25 = New System.Windows.Forms.TextBox()
        Me.tbCh_26 = New System.Windows.Forms.TextBox()
        Me.tbCh_27 = New System.Windows.Forms.TextBox()
        Me.tbCh_28 = New System.Windows.Forms.TextBox()
        Me.tbCh_29 = New System.Windows.Forms.TextBox()
        Me.tbCh_30 = New System.Windows.Forms.TextBox()
        Me.tbCh_31 = New System.Windows.Forms.TextBox()
        Me.tbCh_32 = New System.Windows.Forms.TextBox()
        Me.tbCh_33 = New System.Windows.Forms.TextBox()
        Me.tbCh_34 = New System.Windows.Forms.TextBox()
        Me.tbCh_35 = New System.Windows.Forms.TextBox()
        Me.labHTrigger2 = New System.Windows.Forms.Label()
        Me.labC2 = New System.Windows.Forms.Label()
        Me.labHTrigger1 = New System.Windows.Forms.Label()
        Me.labChannel = New System.Windows.Forms.Label()
        Me.labTR2 = New System.Windows.Forms.Label()
        Me.labTR1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvChannels = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbCounter = New System.Windows.Forms.GroupBox()
        Me.txtCounter = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.gbTriggSel2 = New System.Windows.Forms.GroupBox()
        Me.clbTriggSel2 = New System.Windows.Forms.CheckedListBox()
        Me.gbTriggSel1 = New System.Windows.Forms.GroupBox()
        Me.clbTriggSel1 = New System.Windows.Forms.CheckedListBox()
        Me.gbHelper1 = New System.Windows.Forms.GroupBox()
        Me.clbHelper1 = New System.Windows.Forms.CheckedListBox()
        Me.gbHelper0 = New System.Windows.Forms.GroupBox()
        Me.clbHelper0 = New System.Windows.Forms.CheckedListBox()
        Me.gbTR1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.pbTTR1_35 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_3 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_1 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_0 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_2 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_4 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_5 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_6 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_7 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_8 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_9 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_10 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_11 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_12 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_13 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_14 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_15 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_16 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_17 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_18 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_19 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_20 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_21 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_22 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_23 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_24 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_25 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_26 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_27 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_28 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_29 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_30 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_31 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_32 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_33 = New System.Windows.Forms.PictureBox()
        Me.pbTTR1_34 = New System.Windows.Forms.PictureBox()
        Me.gbTR2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.pbTTR2_35 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_3 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_1 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_0 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_2 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_4 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_5 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_6 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_7 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_8 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_9 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_10 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_11 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_12 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_13 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_14 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_15 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_16 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_17 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_18 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_19 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_20 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_21 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_22 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_23 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_24 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_25 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_26 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_27 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_28 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_29 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_30 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_31 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_32 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_33 = New System.Windows.Forms.PictureBox()
        Me.pbTTR2_34 = New System.Windows.Forms.PictureBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel0.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pbView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.pbTR2_35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR1_34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTR2_34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvChannels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCounter.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTriggSel2.SuspendLayout()
        Me.gbTriggSel1.SuspendLayout()
        Me.gbHelper1.SuspendLayout()
        Me.gbHelper0.SuspendLayout()
        Me.gbTR1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.pbTTR1_35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR1_34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTR2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.pbTTR2_35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTTR2_34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miFile, Me.ClockToolStripMenuItem, Me.ModusToolStripMenuItem, Me.TriggerToolStripMenuItem, Me.ZoomToolStripMenuItem, Me.GoToolStripMenuItem, Me.miExtras, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.MenuStrip1, CType(resources.GetObject("MenuStrip1.ShowHelp"), Boolean))
        '
        'miFile
        '
        Me.miFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miNew, Me.miOpen, Me.miSave, Me.miSaveAs, Me.ExportDataToolStripMenuItem, Me.miPrint, Me.miPrintPreview, Me.miExit})
        Me.miFile.Name = "miFile"
        resources.ApplyResources(Me.miFile, "miFile")
        '
        'miNew
        '
        Me.miNew.Name = "miNew"
        resources.ApplyResources(Me.miNew, "miNew")
        '
        'miOpen
        '
        Me.miOpen.Name = "miOpen"
        resources.ApplyResources(Me.miOpen, "miOpen")
        '
        'miSave
        '
        Me.miSave.Name = "miSave"
        resources.ApplyResources(Me.miSave, "miSave")
        '
        'miSaveAs
        '
        Me.miSaveAs.Name = "miSaveAs"
        resources.ApplyResources(Me.miSaveAs, "miSaveAs")
        '
        'ExportDataToolStripMenuItem
        '
        Me.ExportDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miXLSToolStrip})
        Me.ExportDataToolStripMenuItem.Name = "ExportDataToolStripMenuItem"
        resources.ApplyResources(Me.ExportDataToolStripMenuItem, "ExportDataToolStripMenuItem")
        '
        'miXLSToolStrip
        '
        Me.miXLSToolStrip.Name = "miXLSToolStrip"
        resources.ApplyResources(Me.miXLSToolStrip, "miXLSToolStrip")
        '
        'miPrint
        '
        Me.miPrint.Name = "miPrint"
        resources.ApplyResources(Me.miPrint, "miPrint")
        '
        'miPrintPreview
        '
        Me.miPrintPreview.Name = "miPrintPreview"
        resources.ApplyResources(Me.miPrintPreview, "miPrintPreview")
        '
        'miExit
        '
        Me.miExit.Name = "miExit"
        resources.ApplyResources(Me.miExit, "miExit")
        '
        'ClockToolStripMenuItem
        '
        Me.ClockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InternalClockToolStripMenuItem, Me.ExternalClockToolStripMenuItem})
        Me.ClockToolStripMenuItem.Name = "ClockToolStripMenuItem"
        resources.ApplyResources(Me.ClockToolStripMenuItem, "ClockToolStripMenuItem")
        '
        'InternalClockToolStripMenuItem
        '
        Me.InternalClockToolStripMenuItem.Checked = True
        Me.InternalClockToolStripMenuItem.CheckOnClick = True
        Me.InternalClockToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.InternalClockToolStripMenuItem.Name = "InternalClockToolStripMenuItem"
        resources.ApplyResources(Me.InternalClockToolStripMenuItem, "InternalClockToolStripMenuItem")
        '
        'ExternalClockToolStripMenuItem
        '
        Me.ExternalClockToolStripMenuItem.CheckOnClick = True
        Me.ExternalClockToolStripMenuItem.Name = "ExternalClockToolStripMenuItem"
        resources.ApplyResources(Me.ExternalClockToolStripMenuItem, "ExternalClockToolStripMenuItem")
        '
        'ModusToolStripMenuItem
        '
        Me.ModusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miModeSingle, Me.miModeStart, Me.miModeStop, Me.miTriggerIgnore})
        Me.ModusToolStripMenuItem.Name = "ModusToolStripMenuItem"
        resources.ApplyResources(Me.ModusToolStripMenuItem, "ModusToolStripMenuItem")
        '
        'miModeSingle
        '
        Me.miModeSingle.Name = "miModeSingle"
        resources.ApplyResources(Me.miModeSingle, "miModeSingle")
        '
        'miModeStart
        '
        resources.ApplyResources(Me.miModeStart, "miModeStart")
        Me.miModeStart.Name = "miModeStart"
        '
        'miModeStop
        '
        Me.miModeStop.Name = "miModeStop"
        resources.ApplyResources(Me.miModeStop, "miModeStop")
        '
        'miTriggerIgnore
        '
        Me.miTriggerIgnore.Name = "miTriggerIgnore"
        resources.ApplyResources(Me.miTriggerIgnore, "miTriggerIgnore")
        '
        'TriggerToolStripMenuItem
        '
        Me.TriggerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miTriggerReset})
        Me.TriggerToolStripMenuItem.Name = "TriggerToolStripMenuItem"
        resources.ApplyResources(Me.TriggerToolStripMenuItem, "TriggerToolStripMenuItem")
        '
        'miTriggerReset
        '
        Me.miTriggerReset.Name = "miTriggerReset"
        resources.ApplyResources(Me.miTriggerReset, "miTriggerReset")
        '
        'ZoomToolStripMenuItem
        '
        Me.ZoomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miZoomMinus, Me.miZoomPlus, Me.miZoomMin, Me.miZoomMax})
        Me.ZoomToolStripMenuItem.Name = "ZoomToolStripMenuItem"
        resources.ApplyResources(Me.ZoomToolStripMenuItem, "ZoomToolStripMenuItem")
        '
        'miZoomMinus
        '
        Me.miZoomMinus.Name = "miZoomMinus"
        resources.ApplyResources(Me.miZoomMinus, "miZoomMinus")
        '
        'miZoomPlus
        '
        Me.miZoomPlus.Name = "miZoomPlus"
        resources.ApplyResources(Me.miZoomPlus, "miZoomPlus")
        '
        'miZoomMin
        '
        Me.miZoomMin.Name = "miZoomMin"
        resources.ApplyResources(Me.miZoomMin, "miZoomMin")
        '
        'miZoomMax
        '
        Me.miZoomMax.Name = "miZoomMax"
        resources.ApplyResources(Me.miZoomMax, "miZoomMax")
        '
        'GoToolStripMenuItem
        '
        Me.GoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miGoTrigger, Me.miGoTrigger1, Me.miGoTrigger2})
        Me.GoToolStripMenuItem.Name = "GoToolStripMenuItem"
        resources.ApplyResources(Me.GoToolStripMenuItem, "GoToolStripMenuItem")
        '
        'miGoTrigger
        '
        Me.miGoTrigger.Name = "miGoTrigger"
        resources.ApplyResources(Me.miGoTrigger, "miGoTrigger")
        '
        'miGoTrigger1
        '
        Me.miGoTrigger1.Name = "miGoTrigger1"
        resources.ApplyResources(Me.miGoTrigger1, "miGoTrigger1")
        '
        'miGoTrigger2
        '
        Me.miGoTrigger2.Name = "miGoTrigger2"
        resources.ApplyResources(Me.miGoTrigger2, "miGoTrigger2")
        '
        'miExtras
        '
        Me.miExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miChangeLanguage, Me.miChannelAssignment, Me.miChannelConfiguration, Me.miCheckHardware, Me.BackgroundViewBlackToolStripMenuItem, Me.BackgroundViewWhiteToolStripMenuItem})
        Me.miExtras.Name = "miExtras"
        resources.ApplyResources(Me.miExtras, "miExtras")
        '
        'miChangeLanguage
        '
        Me.miChangeLanguage.Name = "miChangeLanguage"
        resources.ApplyResources(Me.miChangeLanguage, "miChangeLanguage")
        '
        'miChannelAssignment
        '
        Me.miChannelAssignment.Name = "miChannelAssignment"
        resources.ApplyResources(Me.miChannelAssignment, "miChannelAssignment")
        '
        'miChannelConfiguration
        '
        Me.miChannelConfiguration.Name = "miChannelConfiguration"
        resources.ApplyResources(Me.miChannelConfiguration, "miChannelConfiguration")
        '
        'miCheckHardware
        '
        resources.ApplyResources(Me.miCheckHardware, "miCheckHardware")
        Me.miCheckHardware.Name = "miCheckHardware"
        '
        'BackgroundViewBlackToolStripMenuItem
        '
        Me.BackgroundViewBlackToolStripMenuItem.Checked = True
        Me.BackgroundViewBlackToolStripMenuItem.CheckOnClick = True
        Me.BackgroundViewBlackToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BackgroundViewBlackToolStripMenuItem.Name = "BackgroundViewBlackToolStripMenuItem"
        resources.ApplyResources(Me.BackgroundViewBlackToolStripMenuItem, "BackgroundViewBlackToolStripMenuItem")
        '
        'BackgroundViewWhiteToolStripMenuItem
        '
        Me.BackgroundViewWhiteToolStripMenuItem.CheckOnClick = True
        Me.BackgroundViewWhiteToolStripMenuItem.Name = "BackgroundViewWhiteToolStripMenuItem"
        resources.ApplyResources(Me.BackgroundViewWhiteToolStripMenuItem, "BackgroundViewWhiteToolStripMenuItem")
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miHelp, Me.mmiInfo})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        resources.ApplyResources(Me.HilfeToolStripMenuItem, "HilfeToolStripMenuItem")
        '
        'miHelp
        '
        Me.miHelp.Name = "miHelp"
        resources.ApplyResources(Me.miHelp, "miHelp")
        '
        'mmiInfo
        '
        Me.mmiInfo.Name = "mmiInfo"
        resources.ApplyResources(Me.mmiInfo, "mmiInfo")
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.HelpProvider1.SetHelpNavigator(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRefreshDevice, Me.ToolStripLabel4, Me.tsbDevice, Me.ToolStripSeparator8, Me.tsbOpen, Me.tsbSave, Me.ToolStripSeparator1, Me.tsbPrintPreview, Me.tsbPrint, Me.ToolStripSeparator2, Me.tsbModeSingle, Me.tsbStart, Me.tsbTriggerIgnore, Me.tsbModeStop, Me.ToolStripSeparator3, Me.tsbZoomMinus, Me.tsbZoomPlus, Me.tsbZoomMin, Me.tsbZoomMax, Me.ToolStripSeparator6, Me.ToolStripLabel2, Me.tsbTime, Me.labMeasure, Me.tsbFreq, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.tsbPreTrigger, Me.ToolStripSeparator7, Me.tsbTriggDiff, Me.txtTriggDiff, Me.txtTriggDiffFreq, Me.ToolStripLabel3, Me.txtZoom, Me.ToolStripSeparator11, Me.tsbPlatzhalter, Me.tsbZoomF})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.ShowHelp"), Boolean))
        '
        'tsbRefreshDevice
        '
        Me.tsbRefreshDevice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRefreshDevice.Image = My.Resources.Resources.Refresh
        Me.tsbRefreshDevice.Name = "tsbRefreshDevice"
        resources.ApplyResources(Me.tsbRefreshDevice, "tsbRefreshDevice")
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        resources.ApplyResources(Me.ToolStripLabel4, "ToolStripLabel4")
        '
        'tsbDevice
        '
        resources.ApplyResources(Me.tsbDevice, "tsbDevice")
        Me.tsbDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsbDevice.Name = "tsbDevice"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbOpen, "tsbOpen")
        Me.tsbOpen.Name = "tsbOpen"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSave, "tsbSave")
        Me.tsbSave.Name = "tsbSave"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tsbPrintPreview
        '
        Me.tsbPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbPrintPreview, "tsbPrintPreview")
        Me.tsbPrintPreview.Name = "tsbPrintPreview"
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbPrint, "tsbPrint")
        Me.tsbPrint.Name = "tsbPrint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tsbModeSingle
        '
        Me.tsbModeSingle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbModeSingle.Image = My.Resources.Resources.ADD
        resources.ApplyResources(Me.tsbModeSingle, "tsbModeSingle")
        Me.tsbModeSingle.Name = "tsbModeSingle"
        '
        'tsbStart
        '
        Me.tsbStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbStart, "tsbStart")
        Me.tsbStart.Image = My.Resources.Resources.ADDALL
        Me.tsbStart.Name = "tsbStart"
        '
        'tsbTriggerIgnore
        '
        Me.tsbTriggerIgnore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTriggerIgnore.Image = My.Resources.Resources.NoTrigg
        resources.ApplyResources(Me.tsbTriggerIgnore, "tsbTriggerIgnore")
        Me.tsbTriggerIgnore.Name = "tsbTriggerIgnore"
        '
        'tsbModeStop
        '
        Me.tsbModeStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbModeStop.Image = My.Resources.Resources._CANCEL
        resources.ApplyResources(Me.tsbModeStop, "tsbModeStop")
        Me.tsbModeStop.Name = "tsbModeStop"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'tsbZoomMinus
        '
        Me.tsbZoomMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbZoomMinus, "tsbZoomMinus")
        Me.tsbZoomMinus.Name = "tsbZoomMinus"
        '
        'tsbZoomPlus
        '
        Me.tsbZoomPlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbZoomPlus, "tsbZoomPlus")
        Me.tsbZoomPlus.Name = "tsbZoomPlus"
        '
        'tsbZoomMin
        '
        Me.tsbZoomMin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbZoomMin, "tsbZoomMin")
        Me.tsbZoomMin.Name = "tsbZoomMin"
        '
        'tsbZoomMax
        '
        Me.tsbZoomMax.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbZoomMax, "tsbZoomMax")
        Me.tsbZoomMax.Name = "tsbZoomMax"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ToolStripLabel2
        '
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        '
        'tsbTime
        '
        resources.ApplyResources(Me.tsbTime, "tsbTime")
        Me.tsbTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsbTime.Name = "tsbTime"
        '
        'labMeasure
        '
        resources.ApplyResources(Me.labMeasure, "labMeasure")
        Me.labMeasure.Name = "labMeasure"
        '
        'tsbFreq
        '
        resources.ApplyResources(Me.tsbFreq, "tsbFreq")
        Me.tsbFreq.Name = "tsbFreq"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        '
        'tsbPreTrigger
        '
        Me.tsbPreTrigger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tsbPreTrigger, "tsbPreTrigger")
        Me.tsbPreTrigger.Items.AddRange(New Object() {resources.GetString("tsbPreTrigger.Items"), resources.GetString("tsbPreTrigger.Items1"), resources.GetString("tsbPreTrigger.Items2"), resources.GetString("tsbPreTrigger.Items3"), resources.GetString("tsbPreTrigger.Items4"), resources.GetString("tsbPreTrigger.Items5"), resources.GetString("tsbPreTrigger.Items6")})
        Me.tsbPreTrigger.Name = "tsbPreTrigger"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'tsbTriggDiff
        '
        Me.tsbTriggDiff.Name = "tsbTriggDiff"
        resources.ApplyResources(Me.tsbTriggDiff, "tsbTriggDiff")
        '
        'txtTriggDiff
        '
        resources.ApplyResources(Me.txtTriggDiff, "txtTriggDiff")
        Me.txtTriggDiff.Name = "txtTriggDiff"
        '
        'txtTriggDiffFreq
        '
        resources.ApplyResources(Me.txtTriggDiffFreq, "txtTriggDiffFreq")
        Me.txtTriggDiffFreq.Name = "txtTriggDiffFreq"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'txtZoom
        '
        resources.ApplyResources(Me.txtZoom, "txtZoom")
        Me.txtZoom.Name = "txtZoom"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'tsbPlatzhalter
        '
        resources.ApplyResources(Me.tsbPlatzhalter, "tsbPlatzhalter")
        Me.tsbPlatzhalter.BackColor = System.Drawing.Color.LawnGreen
        Me.tsbPlatzhalter.Name = "tsbPlatzhalter"
        '
        'tsbZoomF
        '
        Me.tsbZoomF.Name = "tsbZoomF"
        resources.ApplyResources(Me.tsbZoomF, "tsbZoomF")
        '
        'Panel0
        '
        Me.Panel0.Controls.Add(Me.TabControl1)
        resources.ApplyResources(Me.Panel0, "Panel0")
        Me.Panel0.Name = "Panel0"
        Me.HelpProvider1.SetShowHelp(Me.Panel0, CType(resources.GetObject("Panel0.ShowHelp"), Boolean))
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TabControl1, resources.GetString("TabControl1.ToolTip"))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.HScrollBar1)
        Me.TabPage1.Controls.Add(Me.labHTrigger)
        Me.TabPage1.Controls.Add(Me.labC1)
        Me.TabPage1.Controls.Add(Me.labData)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
