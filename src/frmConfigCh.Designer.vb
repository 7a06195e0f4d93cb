<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigCh
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigCh))
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.cboAuswahl0 = New System.Windows.Forms.ComboBox
        Me.cboCh0 = New System.Windows.Forms.ComboBox
        Me.tbName3 = New System.Windows.Forms.TextBox
        Me.tbName2 = New System.Windows.Forms.TextBox
        Me.tbName1 = New System.Windows.Forms.TextBox
        Me.tbName0 = New System.Windows.Forms.TextBox
        Me.cboCh1 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl1 = New System.Windows.Forms.ComboBox
        Me.cboCh2 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl2 = New System.Windows.Forms.ComboBox
        Me.cboCh3 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl3 = New System.Windows.Forms.ComboBox
        Me.tbName4 = New System.Windows.Forms.TextBox
        Me.cboCh4 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl4 = New System.Windows.Forms.ComboBox
        Me.tbName5 = New System.Windows.Forms.TextBox
        Me.cboCh5 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl5 = New System.Windows.Forms.ComboBox
        Me.tbName6 = New System.Windows.Forms.TextBox
        Me.cboCh6 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl6 = New System.Windows.Forms.ComboBox
        Me.tbName7 = New System.Windows.Forms.TextBox
        Me.cboCh7 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl7 = New System.Windows.Forms.ComboBox
        Me.tbName8 = New System.Windows.Forms.TextBox
        Me.cboCh8 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl8 = New System.Windows.Forms.ComboBox
        Me.tbName9 = New System.Windows.Forms.TextBox
        Me.cboCh9 = New System.Windows.Forms.ComboBox
        Me.cboAuswahl9 = New System.Windows.Forms.ComboBox
        Me.btnReset2 = New System.Windows.Forms.Button
        Me.lblInterpreter = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.txtBox0 = New System.Windows.Forms.TextBox
        Me.txtBox1 = New System.Windows.Forms.TextBox
        Me.txtBox2 = New System.Windows.Forms.TextBox
        Me.txtBox3 = New System.Windows.Forms.TextBox
        Me.txtBox4 = New System.Windows.Forms.TextBox
        Me.txtBox5 = New System.Windows.Forms.TextBox
        Me.txtBox6 = New System.Windows.Forms.TextBox
        Me.txtBox7 = New System.Windows.Forms.TextBox
        Me.txtBox8 = New System.Windows.Forms.TextBox
        Me.txtBox9 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.Name = "lblInfo"
        Me.HelpProvider1.SetShowHelp(Me.lblInfo, CType(resources.GetObject("lblInfo.ShowHelp"), Boolean))
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.HelpProvider1.SetShowHelp(Me.btnCancel, CType(resources.GetObject("btnCancel.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboType, "cboType")
        Me.cboType.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cboType, resources.GetString("cboType.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cboType, CType(resources.GetObject("cboType.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cboType.Name = "cboType"
        Me.HelpProvider1.SetShowHelp(Me.cboType, CType(resources.GetObject("cboType.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboType, resources.GetString("cboType.ToolTip"))
        '
        'cboAuswahl0
        '
        resources.ApplyResources(Me.cboAuswahl0, "cboAuswahl0")
        Me.cboAuswahl0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl0.FormattingEnabled = True
        Me.cboAuswahl0.Name = "cboAuswahl0"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl0, CType(resources.GetObject("cboAuswahl0.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl0, resources.GetString("cboAuswahl0.ToolTip"))
        '
        'cboCh0
        '
        resources.ApplyResources(Me.cboCh0, "cboCh0")
        Me.cboCh0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh0.FormattingEnabled = True
        Me.cboCh0.Name = "cboCh0"
        Me.HelpProvider1.SetShowHelp(Me.cboCh0, CType(resources.GetObject("cboCh0.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh0, resources.GetString("cboCh0.ToolTip"))
        '
        'tbName3
        '
        resources.ApplyResources(Me.tbName3, "tbName3")
        Me.tbName3.Name = "tbName3"
        Me.tbName3.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName3, CType(resources.GetObject("tbName3.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName3, resources.GetString("tbName3.ToolTip"))
        '
        'tbName2
        '
        resources.ApplyResources(Me.tbName2, "tbName2")
        Me.tbName2.Name = "tbName2"
        Me.tbName2.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName2, CType(resources.GetObject("tbName2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName2, resources.GetString("tbName2.ToolTip"))
        '
        'tbName1
        '
        resources.ApplyResources(Me.tbName1, "tbName1")
        Me.tbName1.Name = "tbName1"
        Me.tbName1.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName1, CType(resources.GetObject("tbName1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName1, resources.GetString("tbName1.ToolTip"))
        '
        'tbName0
        '
        resources.ApplyResources(Me.tbName0, "tbName0")
        Me.tbName0.Name = "tbName0"
        Me.tbName0.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName0, CType(resources.GetObject("tbName0.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName0, resources.GetString("tbName0.ToolTip"))
        '
        'cboCh1
        '
        resources.ApplyResources(Me.cboCh1, "cboCh1")
        Me.cboCh1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh1.FormattingEnabled = True
        Me.cboCh1.Name = "cboCh1"
        Me.HelpProvider1.SetShowHelp(Me.cboCh1, CType(resources.GetObject("cboCh1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh1, resources.GetString("cboCh1.ToolTip"))
        '
        'cboAuswahl1
        '
        resources.ApplyResources(Me.cboAuswahl1, "cboAuswahl1")
        Me.cboAuswahl1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl1.FormattingEnabled = True
        Me.cboAuswahl1.Name = "cboAuswahl1"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl1, CType(resources.GetObject("cboAuswahl1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl1, resources.GetString("cboAuswahl1.ToolTip"))
        '
        'cboCh2
        '
        resources.ApplyResources(Me.cboCh2, "cboCh2")
        Me.cboCh2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh2.FormattingEnabled = True
        Me.cboCh2.Name = "cboCh2"
        Me.HelpProvider1.SetShowHelp(Me.cboCh2, CType(resources.GetObject("cboCh2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh2, resources.GetString("cboCh2.ToolTip"))
        '
        'cboAuswahl2
        '
        resources.ApplyResources(Me.cboAuswahl2, "cboAuswahl2")
        Me.cboAuswahl2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl2.FormattingEnabled = True
        Me.cboAuswahl2.Name = "cboAuswahl2"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl2, CType(resources.GetObject("cboAuswahl2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl2, resources.GetString("cboAuswahl2.ToolTip"))
        '
        'cboCh3
        '
        resources.ApplyResources(Me.cboCh3, "cboCh3")
        Me.cboCh3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh3.FormattingEnabled = True
        Me.cboCh3.Name = "cboCh3"
        Me.HelpProvider1.SetShowHelp(Me.cboCh3, CType(resources.GetObject("cboCh3.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh3, resources.GetString("cboCh3.ToolTip"))
        '
        'cboAuswahl3
        '
        resources.ApplyResources(Me.cboAuswahl3, "cboAuswahl3")
        Me.cboAuswahl3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl3.FormattingEnabled = True
        Me.cboAuswahl3.Name = "cboAuswahl3"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl3, CType(resources.GetObject("cboAuswahl3.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl3, resources.GetString("cboAuswahl3.ToolTip"))
        '
        'tbName4
        '
        resources.ApplyResources(Me.tbName4, "tbName4")
        Me.tbName4.Name = "tbName4"
        Me.tbName4.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName4, CType(resources.GetObject("tbName4.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName4, resources.GetString("tbName4.ToolTip"))
        '
        'cboCh4
        '
        resources.ApplyResources(Me.cboCh4, "cboCh4")
        Me.cboCh4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh4.FormattingEnabled = True
        Me.cboCh4.Name = "cboCh4"
        Me.HelpProvider1.SetShowHelp(Me.cboCh4, CType(resources.GetObject("cboCh4.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh4, resources.GetString("cboCh4.ToolTip"))
        '
        'cboAuswahl4
        '
        resources.ApplyResources(Me.cboAuswahl4, "cboAuswahl4")
        Me.cboAuswahl4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl4.FormattingEnabled = True
        Me.cboAuswahl4.Name = "cboAuswahl4"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl4, CType(resources.GetObject("cboAuswahl4.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl4, resources.GetString("cboAuswahl4.ToolTip"))
        '
        'tbName5
        '
        resources.ApplyResources(Me.tbName5, "tbName5")
        Me.tbName5.Name = "tbName5"
        Me.tbName5.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName5, CType(resources.GetObject("tbName5.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName5, resources.GetString("tbName5.ToolTip"))
        '
        'cboCh5
        '
        resources.ApplyResources(Me.cboCh5, "cboCh5")
        Me.cboCh5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh5.FormattingEnabled = True
        Me.cboCh5.Name = "cboCh5"
        Me.HelpProvider1.SetShowHelp(Me.cboCh5, CType(resources.GetObject("cboCh5.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh5, resources.GetString("cboCh5.ToolTip"))
        '
        'cboAuswahl5
        '
        resources.ApplyResources(Me.cboAuswahl5, "cboAuswahl5")
        Me.cboAuswahl5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl5.FormattingEnabled = True
        Me.cboAuswahl5.Name = "cboAuswahl5"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl5, CType(resources.GetObject("cboAuswahl5.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl5, resources.GetString("cboAuswahl5.ToolTip"))
        '
        'tbName6
        '
        resources.ApplyResources(Me.tbName6, "tbName6")
        Me.tbName6.Name = "tbName6"
        Me.tbName6.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName6, CType(resources.GetObject("tbName6.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName6, resources.GetString("tbName6.ToolTip"))
        '
        'cboCh6
        '
        resources.ApplyResources(Me.cboCh6, "cboCh6")
        Me.cboCh6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh6.FormattingEnabled = True
        Me.cboCh6.Name = "cboCh6"
        Me.HelpProvider1.SetShowHelp(Me.cboCh6, CType(resources.GetObject("cboCh6.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh6, resources.GetString("cboCh6.ToolTip"))
        '
        'cboAuswahl6
        '
        resources.ApplyResources(Me.cboAuswahl6, "cboAuswahl6")
        Me.cboAuswahl6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl6.FormattingEnabled = True
        Me.cboAuswahl6.Name = "cboAuswahl6"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl6, CType(resources.GetObject("cboAuswahl6.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl6, resources.GetString("cboAuswahl6.ToolTip"))
        '
        'tbName7
        '
        resources.ApplyResources(Me.tbName7, "tbName7")
        Me.tbName7.Name = "tbName7"
        Me.tbName7.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName7, CType(resources.GetObject("tbName7.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName7, resources.GetString("tbName7.ToolTip"))
        '
        'cboCh7
        '
        resources.ApplyResources(Me.cboCh7, "cboCh7")
        Me.cboCh7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh7.FormattingEnabled = True
        Me.cboCh7.Name = "cboCh7"
        Me.HelpProvider1.SetShowHelp(Me.cboCh7, CType(resources.GetObject("cboCh7.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh7, resources.GetString("cboCh7.ToolTip"))
        '
        'cboAuswahl7
        '
        resources.ApplyResources(Me.cboAuswahl7, "cboAuswahl7")
        Me.cboAuswahl7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl7.FormattingEnabled = True
        Me.cboAuswahl7.Name = "cboAuswahl7"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl7, CType(resources.GetObject("cboAuswahl7.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl7, resources.GetString("cboAuswahl7.ToolTip"))
        '
        'tbName8
        '
        resources.ApplyResources(Me.tbName8, "tbName8")
        Me.tbName8.Name = "tbName8"
        Me.tbName8.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName8, CType(resources.GetObject("tbName8.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName8, resources.GetString("tbName8.ToolTip"))
        '
        'cboCh8
        '
        resources.ApplyResources(Me.cboCh8, "cboCh8")
        Me.cboCh8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh8.FormattingEnabled = True
        Me.cboCh8.Name = "cboCh8"
        Me.HelpProvider1.SetShowHelp(Me.cboCh8, CType(resources.GetObject("cboCh8.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh8, resources.GetString("cboCh8.ToolTip"))
        '
        'cboAuswahl8
        '
        resources.ApplyResources(Me.cboAuswahl8, "cboAuswahl8")
        Me.cboAuswahl8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl8.FormattingEnabled = True
        Me.cboAuswahl8.Name = "cboAuswahl8"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl8, CType(resources.GetObject("cboAuswahl8.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl8, resources.GetString("cboAuswahl8.ToolTip"))
        '
        'tbName9
        '
        resources.ApplyResources(Me.tbName9, "tbName9")
        Me.tbName9.Name = "tbName9"
        Me.tbName9.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.tbName9, CType(resources.GetObject("tbName9.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.tbName9, resources.GetString("tbName9.ToolTip"))
        '
        'cboCh9
        '
        resources.ApplyResources(Me.cboCh9, "cboCh9")
        Me.cboCh9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCh9.FormattingEnabled = True
        Me.cboCh9.Name = "cboCh9"
        Me.HelpProvider1.SetShowHelp(Me.cboCh9, CType(resources.GetObject("cboCh9.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboCh9, resources.GetString("cboCh9.ToolTip"))
        '
        'cboAuswahl9
        '
        resources.ApplyResources(Me.cboAuswahl9, "cboAuswahl9")
        Me.cboAuswahl9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuswahl9.FormattingEnabled = True
        Me.cboAuswahl9.Name = "cboAuswahl9"
        Me.HelpProvider1.SetShowHelp(Me.cboAuswahl9, CType(resources.GetObject("cboAuswahl9.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.cboAuswahl9, resources.GetString("cboAuswahl9.ToolTip"))
        '
        'btnReset2
        '
        resources.ApplyResources(Me.btnReset2, "btnReset2")
        Me.btnReset2.Name = "btnReset2"
        Me.HelpProvider1.SetShowHelp(Me.btnReset2, CType(resources.GetObject("btnReset2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnReset2, resources.GetString("btnReset2.ToolTip"))
        Me.btnReset2.UseVisualStyleBackColor = True
        '
        'lblInterpreter
        '
        resources.ApplyResources(Me.lblInterpreter, "lblInterpreter")
        Me.lblInterpreter.Name = "lblInterpreter"
        Me.HelpProvider1.SetShowHelp(Me.lblInterpreter, CType(resources.GetObject("lblInterpreter.ShowHelp"), Boolean))
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox9, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox8, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox7, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox6, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox5, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox4, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox3, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox2, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox1, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl9, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh9, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName9, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl8, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh8, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName8, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl7, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh7, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName7, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl6, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh6, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl5, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh5, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName5, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl4, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl3, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl2, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName0, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCh0, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboAuswahl0, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBox0, 3, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.HelpProvider1.SetShowHelp(Me.TableLayoutPanel1, CType(resources.GetObject("TableLayoutPanel1.ShowHelp"), Boolean))
        '
        'txtBox0
        '
        resources.ApplyResources(Me.txtBox0, "txtBox0")
        Me.txtBox0.Name = "txtBox0"
        '
        'txtBox1
        '
        resources.ApplyResources(Me.txtBox1, "txtBox1")
        Me.txtBox1.Name = "txtBox1"
        Me.HelpProvider1.SetShowHelp(Me.txtBox1, CType(resources.GetObject("txtBox1.ShowHelp"), Boolean))
        '
        'txtBox2
        '
        resources.ApplyResources(Me.txtBox2, "txtBox2")
        Me.txtBox2.Name = "txtBox2"
        Me.HelpProvider1.SetShowHelp(Me.txtBox2, CType(resources.GetObject("txtBox2.ShowHelp"), Boolean))
        '
        'txtBox3
        '
        resources.ApplyResources(Me.txtBox3, "txtBox3")
        Me.txtBox3.Name = "txtBox3"
        Me.HelpProvider1.SetShowHelp(Me.txtBox3, CType(resources.GetObject("txtBox3.ShowHelp"), Boolean))
        '
        'txtBox4
        '
        resources.ApplyResources(Me.txtBox4, "txtBox4")
        Me.txtBox4.Name = "txtBox4"
        Me.HelpProvider1.SetShowHelp(Me.txtBox4, CType(resources.GetObject("txtBox4.ShowHelp"), Boolean))
        '
        'txtBox5
        '
        resources.ApplyResources(Me.txtBox5, "txtBox5")
        Me.txtBox5.Name = "txtBox5"
        Me.HelpProvider1.SetShowHelp(Me.txtBox5, CType(resources.GetObject("txtBox5.ShowHelp"), Boolean))
        '
        'txtBox6
        '
        resources.ApplyResources(Me.txtBox6, "txtBox6")
        Me.txtBox6.Name = "txtBox6"
        Me.HelpProvider1.SetShowHelp(Me.txtBox6, CType(resources.GetObject("txtBox6.ShowHelp"), Boolean))
        '
        'txtBox7
        '
        resources.ApplyResources(Me.txtBox7, "txtBox7")
        Me.txtBox7.Name = "txtBox7"
        Me.HelpProvider1.SetShowHelp(Me.txtBox7, CType(resources.GetObject("txtBox7.ShowHelp"), Boolean))
        '
        'txtBox8
        '
        resources.ApplyResources(Me.txtBox8, "txtBox8")
        Me.txtBox8.Name = "txtBox8"
        Me.HelpProvider1.SetShowHelp(Me.txtBox8, CType(resources.GetObject("txtBox8.ShowHelp"), Boolean))
        '
        'txtBox9
        '
        resources.ApplyResources(Me.txtBox9, "txtBox9")
        Me.txtBox9.Name = "txtBox9"
        Me.HelpProvider1.SetShowHelp(Me.txtBox9, CType(resources.GetObject("txtBox9.ShowHelp"), Boolean))
        '
        'frmConfigCh
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.btnReset2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblInterpreter)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmConfigCh"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblInterpreter As System.Windows.Forms.Label
    Friend WithEvents cboAuswahl0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCh0 As System.Windows.Forms.ComboBox
    Friend WithEvents tbName3 As System.Windows.Forms.TextBox
    Friend WithEvents tbName2 As System.Windows.Forms.TextBox
    Friend WithEvents tbName1 As System.Windows.Forms.TextBox
    Friend WithEvents tbName0 As System.Windows.Forms.TextBox
    Friend WithEvents cboCh1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCh2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCh3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl3 As System.Windows.Forms.ComboBox
    Friend WithEvents tbName4 As System.Windows.Forms.TextBox
    Friend WithEvents cboCh4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl4 As System.Windows.Forms.ComboBox
    Friend WithEvents tbName5 As System.Windows.Forms.TextBox
    Friend WithEvents cboCh5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl5 As System.Windows.Forms.ComboBox
    Friend WithEvents tbName6 As System.Windows.Forms.TextBox
    Friend WithEvents cboCh6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl6 As System.Windows.Forms.ComboBox
    Friend WithEvents tbName7 As System.Windows.Forms.TextBox
    Friend WithEvents cboCh7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl7 As System.Windows.Forms.ComboBox
    Friend WithEvents tbName8 As System.Windows.Forms.TextBox
    Friend WithEvents cboCh8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl8 As System.Windows.Forms.ComboBox
    Friend WithEvents tbName9 As System.Windows.Forms.TextBox
    Friend WithEvents cboCh9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAuswahl9 As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnReset2 As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtBox0 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox9 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox8 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox7 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox6 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox5 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox4 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox3 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBox1 As System.Windows.Forms.TextBox
End Class
