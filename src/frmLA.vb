Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Everything in this region belongs to the Windows Forms designer, which rewrites these
    ''' declarations whenever the form is edited in Visual Studio. Hand edits here can be lost, so
    ''' fields that must survive go below the region.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls declared WithEvents can be bound with Handles clauses. Assigning a new object to
    ''' such a field moves those handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' miFile and every field after it are Friend, so any code in the same assembly can read or
    ''' change them, not just this form. Click handlers attach through Handles clauses on these
    ''' field names, so renaming a field means renaming it in every Handles clause too, or the
    ''' project stops compiling.
    ''' </summary>
    Friend WithEvents miFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSaveAs As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The order of items on screen comes from the DropDownItems collection each item is added to,
    ''' not from the order of these declarations, so reordering these lines changes nothing in the
    ''' menu.
    ''' </summary>
    Friend WithEvents ExportDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miXLSToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripMenuItem shows a check mark only through its Checked property. It toggles by
    ''' itself only when CheckOnClick is True, and the type does nothing to make sibling items such
    ''' as these two mutually exclusive, so code must set and clear each one.
    ''' </summary>
    Friend WithEvents InternalClockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExternalClockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miModeSingle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miModeStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miModeStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miTriggerIgnore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TriggerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miTriggerReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoomMinus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoomPlus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoomMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miZoomMax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miGoTrigger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miGoTrigger1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miGoTrigger2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miExtras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miChangeLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miChannelAssignment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miChannelConfiguration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miCheckHardware As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundViewBlackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundViewWhiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mmiInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' ToolStrip buttons raise Click just as menu items do, so a toolbar button and a menu entry
    ''' can share one handler by listing both in a single Handles clause.
    ''' </summary>
    Friend WithEvents tsbRefreshDevice As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A ToolStripComboBox wraps a ComboBox. Its SelectedIndex is -1 when nothing is chosen, and
    ''' SelectedItem is then Nothing, so code that reads the selection has to allow for that case.
    ''' </summary>
    Friend WithEvents tsbDevice As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The pbTR1_ and pbTR2_ boxes come in pairs with the same suffix, from 4 to 24, which gives 21
    ''' of each and 42 in all. Each is its own field rather than an array element, so code that
    ''' walks them in order must gather them itself, for example with Controls.Find on a name
    ''' string, which matches the control's Name property rather than the field.
    ''' </summary>
    Friend WithEvents pbTR1_4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_10 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_10 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_11 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_11 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_12 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_12 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_13 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_13 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_14 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_14 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_15 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_15 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_16 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_16 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_17 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_17 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_18 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_18 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_19 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_19 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_20 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_20 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_21 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_21 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_22 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_22 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_23 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_23 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR1_24 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR2_24 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A TableLayoutPanel places each child by column and row, not by its Location, so moving a
    ''' control inside it means changing its cell position.
    ''' </summary>
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' pbTTR2_ runs from 0 to 35 with every index present, 36 boxes in all, though declared out of
    ''' order: 35 comes first and 0 to 3 are shuffled. PictureBox2 sits among them without the
    ''' naming pattern, so a lookup that builds names from the prefix and an index will not reach
    ''' it.
    ''' </summary>
    Friend WithEvents pbTTR2_35 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_0 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_10 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_11 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_12 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_13 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_14 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_15 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_16 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_17 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_18 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_19 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_20 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_21 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_22 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_23 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_24 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_25 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_26 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_27 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_28 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_29 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_30 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_31 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_32 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_33 As System.Windows.Forms.PictureBox
    Friend WithEvents pbTTR2_34 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' PrintDocument1 raises PrintPage once per page during printing or preview. A handler draws on
    ''' e.Graphics and sets e.HasMorePages to True to ask for another page; leaving it False ends
    ''' the job after the current page. PrintDialog and PrintPreviewDialog act only on a document
    ''' assigned to their Document property.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' The file dialogs return DialogResult.OK only when the user confirms, and FileName holds a
    ''' usable path only then, so code should check the result before reading it.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    ''' <summary>
    ''' HelpProvider and ToolTip attach their text to other controls through per-control extender
    ''' calls such as ToolTip1.SetToolTip, not through anything stored on these fields.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' When the user moves a VScrollBar, Value stops at Maximum minus LargeChange plus one, not at
    ''' Maximum: with Maximum 100 and LargeChange 10, scrolling reaches at most 91. Code may still
    ''' set any Value from Minimum to Maximum, and a value outside that range throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    ''' <summary>
    ''' The text box returns whatever the user typed as a String in its Text property, so code that
    ''' needs a number from it must convert it and cope with empty or non-numeric input.
    ''' </summary>
    Friend WithEvents tsbFreq As System.Windows.Forms.ToolStripTextBox
    ''' <summary>
    ''' Setting labMeasure.Text redraws the label on the toolbar. Like any ToolStripItem it must be
    ''' changed on the UI thread, so code on another thread has to go through the form, for example
    ''' with Invoke.
    ''' </summary>
    Friend WithEvents labMeasure As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Because this field is Shared, every frmLA instance sees the same myLA. Assigning it from any
    ''' instance replaces it for all of them and moves the Handles bindings to the new object.
    ''' </summary>
    Friend Shared WithEvents myLA As LA

#End Region
    ''' <summary>
    ''' Like myLA, this field is Shared and stays Nothing until assigned. It is not WithEvents, so
    ''' no Handles clause can bind to its events.
    ''' </summary>
    Friend Shared myBasics As basics

End Class
