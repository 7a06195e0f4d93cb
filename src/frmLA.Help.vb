' Sets up the form's HelpProvider so that pressing F1 over a control opens a matching topic page
' in a help file chosen by language. initHelp first sets the help file path, then gives each
' control a topic navigator and keyword, finding the channel table's cells by name prefix. It
' reads the controls directly, so it must run after they have been created.
Imports System.IO
Imports System.Reflection

Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

    Private Sub initHelp()
        ' The running assembly's location gives the directory that the help file is expected to
        ' sit in.
        Dim myFullNameOfCaller As New FileInfo(Assembly.GetExecutingAssembly.Location)

        ' Only the exact value "de" selects the German file; any other value, including an empty
        ' one, uses the default file.
        If myLanguage = "de" Then
            ' DirectoryName has no trailing separator, so the help file field must begin with one
            ' for the joined path to point inside that directory.
            Me.HelpProvider1.HelpNamespace = myFullNameOfCaller.DirectoryName & myHelpFile_de
        Else
            Me.HelpProvider1.HelpNamespace = myFullNameOfCaller.DirectoryName & myHelpFile
        End If

        Me.HelpProvider1.SetHelpNavigator(Me.MenuStrip1, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.MenuStrip1, "logi_menueleiste.htm")

        Me.HelpProvider1.SetHelpNavigator(Me.ToolStrip1, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.ToolStrip1, "low.htm")
        ' HelpProvider works on Control instances, so the help is attached to the control that
        ' each tool strip item wraps.
        Me.HelpProvider1.SetHelpNavigator(Me.tsbDevice.Control, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.tsbDevice.Control, "auswahl_der_moeglichen_geraete.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.tsbTime.Control, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.tsbTime.Control, "abtastrate_einstellen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.tsbPreTrigger.Control, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.tsbPreTrigger.Control, "pre_trigger_bedingung_einstell.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.pbView, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.pbView, "wave.htm")

        Dim ctl As Control

        ' Only direct children of the table are scanned, and the prefixes cannot overlap, so each
        ' control gets at most one topic. For example, tbC2_5 gets the same page as tbC1_
        ' controls. Names with no matching prefix get no topic here.
        For Each ctl In Me.TableLayoutPanel1.Controls
            If ctl.Name.StartsWith("tbCh_") Then
                Me.HelpProvider1.SetHelpNavigator(ctl, HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(ctl, "kanal_spalte.htm")
            End If
            If ctl.Name.StartsWith("tbC1_") Then
                Me.HelpProvider1.SetHelpNavigator(ctl, HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(ctl, "m1_und_m2_spalte.htm")
            End If
            If ctl.Name.StartsWith("tbC2_") Then
                Me.HelpProvider1.SetHelpNavigator(ctl, HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(ctl, "m1_und_m2_spalte.htm")
            End If
            If ctl.Name.StartsWith("pbTR1_") Then
                Me.HelpProvider1.SetHelpNavigator(ctl, HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(ctl, "t1_und_t2_reihe.htm")
            End If
            If ctl.Name.StartsWith("pbTR2_") Then
                Me.HelpProvider1.SetHelpNavigator(ctl, HelpNavigator.Topic)
                Me.HelpProvider1.SetHelpKeyword(ctl, "t1_und_t2_reihe.htm")
            End If
        Next
        Me.HelpProvider1.SetHelpNavigator(Me.TabControl1, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.TabControl1, "wave___list___trigger_kartei.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.dgvChannels, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.dgvChannels, "listenansicht.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel3, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.Panel3, "triggeransicht.htm")
        ' Both helper lists share one topic page.
        Me.HelpProvider1.SetHelpNavigator(Me.clbHelper0, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.clbHelper0, "helfer.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.clbHelper1, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.clbHelper1, "helfer.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.clbTriggSel1, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.clbTriggSel1, "trigger_auswahl.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.clbTriggSel2, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.clbTriggSel2, "starte_trigger.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.txtCounter, HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpKeyword(Me.txtCounter, "zaehler.htm")

    End Sub

End Class
