Partial Public Class frm10200_Auswahl
    Inherits System.Windows.Forms.Form

#Region "BUT23_Click_1"
    ''' <summary>
    ''' Swaps PLSDAUS for PLSDAUS3; BUT41 performs the exact reverse, so the two handlers must stay
    ''' in step if more panels are involved.
    ''' </summary>
    Private Sub BUT23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT23.Click
        PLSDAUS.Visible = False
        PLSDAUS3.Visible = True

    End Sub
#End Region

#Region "BUTH01_Click"
    ''' <summary>
    ''' Returns to the top-level view by hiding the selection and text panels listed below and
    ''' showing Panel1. Any panel not named here keeps whatever visibility it had.
    ''' </summary>
    Private Sub BUTH01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH01.Click

        PLSDAUS.Visible = False
        PLSDAUS2.Visible = False
        PLSDAUS3.Visible = False
        PLSDAUS4.Visible = False
        PLSDTX.Visible = False
        PLAWAUS.Visible = False
        PLPLAUS.Visible = False
        PLPLTX.Visible = False
        Panel1.Visible = True
    End Sub
#End Region

#Region "BUT22_Click_1"
    ''' <summary>
    ''' Swaps PLSDAUS for PLSDAUS2; undone by BUT31.
    ''' </summary>
    Private Sub BUT22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT22.Click
        PLSDAUS.Visible = False
        PLSDAUS2.Visible = True
    End Sub
#End Region

#Region "BUT24_Click_1"
    ''' <summary>
    ''' Swaps PLSDAUS for PLSDAUS4; undone by BUT51.
    ''' </summary>
    Private Sub BUT24_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT24.Click
        PLSDAUS.Visible = False
        PLSDAUS4.Visible = True
    End Sub
#End Region

#Region "BUT41_Click_1"
    ''' <summary>
    ''' Reverse of BUT23: PLSDAUS comes back and PLSDAUS3 is hidden, leaving the other sub-panels
    ''' untouched.
    ''' </summary>
    Private Sub BUT41_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT41.Click
        PLSDAUS.Visible = True
        PLSDAUS3.Visible = False

    End Sub
#End Region

#Region "BUT51_Click_1"
    ''' <summary>
    ''' Reverse of BUT24, restoring PLSDAUS over PLSDAUS4.
    ''' </summary>
    Private Sub BUT51_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT51.Click
        PLSDAUS.Visible = True
        PLSDAUS4.Visible = False

    End Sub
#End Region

#Region "BUT31_Click_1"
    ''' <summary>
    ''' Reverse of BUT22, restoring PLSDAUS over PLSDAUS2.
    ''' </summary>
    Private Sub BUT31_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT31.Click
        PLSDAUS.Visible = True
        PLSDAUS2.Visible = False

    End Sub
#End Region

#Region "BUT52_Click_1"
    Private Sub BUT52_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT52.Click
        ' lngPcOBJNR is assigned before the access check and stays at the target's number once the
        ' form opens. Only the refused path resets it. Refusal happens solely when tAC_READ is
        ' True and tACOFF is False; with tAC_READ False, or tACOFF True, the form opens. Example:
        ' tAC_READ True, tACOFF False gives a message, lngPcOBJNR 10100, no form; tAC_READ True,
        ' tACOFF True opens the form with lngPcOBJNR left at 20105.
        lngPcOBJNR = 20105
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                ' showMesForm is tried first; only if it returns False does the fixed German "no
                ' permission to open" text go to a plain MessageBox, so the user always sees
                ' exactly one refusal message.
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                ' Resetting here, before Exit Sub, keeps a refused attempt from leaving the
                ' target's number in the shared variable.
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        ' Unlike tsEINSTELLUNG, which opens the same form, this path sets strPcWOHER to "PERSONAL"
        ' first. The menu route therefore leaves whatever value strPcWOHER already held.
        strPcWOHER = "PERSONAL"
        frm20105_Einstellungen.Show()
        frm20105_Einstellungen.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "BUT64_Click_1"
    Private Sub BUT64_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT64.Click
        ' Same check and form as ToolStripMenuItem1 (number 30110).
        lngPcOBJNR = 30110
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm30110_PEP_Woche.Show()
        frm30110_PEP_Woche.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "BUT54_Click_1"
    ''' <summary>
    ''' Same check and form as tsKENNWORT (number 20107).
    ''' </summary>
    Private Sub BUT54_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT54.Click
        lngPcOBJNR = 20107
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20107_Kennwörter.Show()
        frm20107_Kennwörter.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "BUT42_Click_1"
    ''' <summary>
    ''' Same check and form as tsMANDANT (number 20110).
    ''' </summary>
    Private Sub BUT42_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT42.Click
        lngPcOBJNR = 20110
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20110_Mandanten.Show()
        frm20110_Mandanten.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "BUT43_Click_1"
    ''' <summary>
    ''' Same check and form as tsSTANDORT (number 20120).
    ''' </summary>
    Private Sub BUT43_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT43.Click
        lngPcOBJNR = 20120
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20120_Standorte.Show()
        frm20120_Standorte.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "BUT44_Click_1"
    ''' <summary>
    ''' Same check and form as tsFEIERTAGE (number 20130).
    ''' </summary>
    Private Sub BUT44_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT44.Click
        lngPcOBJNR = 20130
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20130_Feiertage.Show()
        frm20130_Feiertage.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "BUT53_Click_1"
    ''' <summary>
    ''' Same check and form as tsZUGRIFF (number 20190).
    ''' </summary>
    Private Sub BUT53_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT53.Click
        lngPcOBJNR = 20190
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20190_Benutzerkonten.Show()
        frm20190_Benutzerkonten.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "BUT45_Click_1"
    ''' <summary>
    ''' Same check and form as tsAUFTRAG (number 20200).
    ''' </summary>
    Private Sub BUT45_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT45.Click
        lngPcOBJNR = 20200
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20200_Aufträge.Show()
        frm20200_Aufträge.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "BUT55_Click_1"
    ''' <summary>
    ''' Same check and form as tsSTEMPELUHR (number 20210).
    ''' </summary>
    Private Sub BUT55_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT55.Click
        lngPcOBJNR = 20210
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20210_Stempeluhren.Show()
        frm20210_Stempeluhren.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "BUT65_Click_1"
    ''' <summary>
    ''' Opens frm30200_PEP_Stempeluhr under number 30200 with the usual access check; this form is
    ''' set to a normal-sized window rather than maximised.
    ''' </summary>
    Private Sub BUT65_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT65.Click
        lngPcOBJNR = 30200
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm30200_PEP_Stempeluhr.Show()
        frm30200_PEP_Stempeluhr.WindowState = FormWindowState.Normal
    End Sub
#End Region

#Region "BUT72_Click_1"
    ''' <summary>
    ''' Same check and form as PERSONALLISTE (number 40110); the list form is left at normal size.
    ''' </summary>
    Private Sub BUT72_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT72.Click
        lngPcOBJNR = 40110
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm40110_Personallisten.Show()
        frm40110_Personallisten.WindowState = FormWindowState.Normal
    End Sub
#End Region

#Region "BUT74_Click_1"
    ''' <summary>
    ''' Same check and form as ANWESENHEITMONATToolStripMenuItem (number 40200).
    ''' </summary>
    Private Sub BUT74_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT74.Click
        lngPcOBJNR = 40200
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        ' ShowDialog is modal and returns only after the dialog closes, so this handler waits
        ' there. The WindowState and StartPosition lines before it apply to this showing.
        frm40200_AnwesenheitMonat.WindowState = FormWindowState.Normal
        frm40200_AnwesenheitMonat.StartPosition = FormStartPosition.CenterScreen
        frm40200_AnwesenheitMonat.ShowDialog()
    End Sub
#End Region

#Region "BUT75_Click_1"
    ''' <summary>
    ''' Same check and form as MONATSABSCHLUSSToolStripMenuItem (number 40400).
    ''' </summary>
    Private Sub BUT75_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT75.Click
        lngPcOBJNR = 40400
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm40400_Monatsabschluss.Show()
        frm40400_Monatsabschluss.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "BUT73_Click_1"
    ''' <summary>
    ''' Same check and form as ANWESENHEITToolStripMenuItem (number 40140).
    ''' </summary>
    Private Sub BUT73_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT73.Click
        lngPcOBJNR = 40140
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        ' Modal as with the monthly attendance form, so the two property assignments run
        ' before the dialog is shown.
        frm40140_AnwesenheitForm.WindowState = FormWindowState.Maximized
        frm40140_AnwesenheitForm.StartPosition = FormStartPosition.CenterScreen
        frm40140_AnwesenheitForm.ShowDialog()
    End Sub
#End Region

#Region "BUTH03_Click"
    Private Sub BUTH03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH03.Click
        ' The offset is relative to BUTH03's own client area: x 0, y equal to its height places
        ' the menu's top-left corner at the button's bottom-left corner. For a 30-pixel button the
        ' menu opens 30 pixels below the button's top.
        ContextMenuStrip2.Show(BUTH03, 0, BUTH03.Height)
    End Sub
#End Region

#Region "MandantenToolStripMenuItem_Click"
    ''' <summary>
    ''' Menu twin of BUT42; both must carry the same number 20110 for the access check to treat them
    ''' alike.
    ''' </summary>
    Private Sub MandantenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMANDANT.Click
        lngPcOBJNR = 20110
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20110_Mandanten.Show()
        frm20110_Mandanten.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "StandorteToolStripMenuItem_Click"
    ''' <summary>
    ''' Menu twin of BUT43 (number 20120).
    ''' </summary>
    Private Sub StandorteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSTANDORT.Click
        lngPcOBJNR = 20120
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20120_Standorte.Show()
        frm20120_Standorte.WindowState = FormWindowState.Maximized


    End Sub
#End Region

#Region "FEIERTAGEToolStripMenuItem_Click"
    ''' <summary>
    ''' Menu twin of BUT44 (number 20130).
    ''' </summary>
    Private Sub FEIERTAGEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsFEIERTAGE.Click
        lngPcOBJNR = 20130
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20130_Feiertage.Show()
        frm20130_Feiertage.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "AUFTRÄGEToolStripMenuItem_Click"
    ''' <summary>
    ''' Menu twin of BUT45 (number 20200).
    ''' </summary>
    Private Sub AUFTRÄGEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAUFTRAG.Click
        lngPcOBJNR = 20200
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20200_Aufträge.Show()
        frm20200_Aufträge.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "PERSONALDATENToolStripMenuItem_Click"
    ''' <summary>
    ''' Staff data has no button twin here. After the usual check under 20170, it either opens the
    ''' staff record directly or first sends the user through a search form.
    ''' </summary>
    Private Sub PERSONALDATENToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPERSONAL.Click
        lngPcOBJNR = 20170
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        ' When cDB.tPNNR holds a value that is neither DBNull nor empty, the staff form opens
        ' straight away; otherwise the search form opens instead. AndAlso skips the second
        ' comparison when the first one is False.
        If cDB.tPNNR IsNot DBNull.Value AndAlso cDB.tPNNR <> "" Then
            frm20170_Personal.Show()
            frm20170_Personal.WindowState = FormWindowState.Maximized
        Else
            ' strPcWOHER is set to "PERSONAL" before the search form opens, the same value BUT52
            ' sets before opening the settings form.
            strPcWOHER = "PERSONAL"
            frm20175_PersonalSuch.Show()
            frm20175_PersonalSuch.WindowState = FormWindowState.Normal
        End If


    End Sub
#End Region

#Region "ANWESENHEITToolStripMenuItem_Click"
    ''' <summary>
    ''' Menu twin of BUT73; the dialog is modal, so the lines after ShowDialog run only once it is
    ''' closed.
    ''' </summary>
    Private Sub ANWESENHEITToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ANWESENHEITToolStripMenuItem.Click
        lngPcOBJNR = 40140
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm40140_AnwesenheitForm.WindowState = FormWindowState.Maximized
        frm40140_AnwesenheitForm.StartPosition = FormStartPosition.CenterScreen
        frm40140_AnwesenheitForm.ShowDialog()
    End Sub
#End Region

#Region "ANWESENHEITMONATToolStripMenuItem_Click"
    ''' <summary>
    ''' Menu twin of BUT74 (number 40200), with the same modal call order.
    ''' </summary>
    Private Sub ANWESENHEITMONATToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ANWESENHEITMONATToolStripMenuItem.Click
        lngPcOBJNR = 40200
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm40200_AnwesenheitMonat.WindowState = FormWindowState.Normal
        frm40200_AnwesenheitMonat.StartPosition = FormStartPosition.CenterScreen
        frm40200_AnwesenheitMonat.ShowDialog()

    End Sub
#End Region

#Region "MONATSABSCHLUSSToolStripMenuItem_Click"
    ''' <summary>
    ''' Menu twin of BUT75 (number 40400).
    ''' </summary>
    Private Sub MONATSABSCHLUSSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MONATSABSCHLUSSToolStripMenuItem.Click
        lngPcOBJNR = 40400
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm40400_Monatsabschluss.Show()
        frm40400_Monatsabschluss.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "BUT76_Click_1"
    ''' <summary>
    ''' Order times open under number 40500 in a normal-sized window; this handler has no menu twin
    ''' here.
    ''' </summary>
    Private Sub BUT76_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUT76.Click
        lngPcOBJNR = 40500
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm40500_Auftragszeiten.Show()
        frm40500_Auftragszeiten.WindowState = FormWindowState.Normal
    End Sub
#End Region

#Region "BUTH04_Click"
    Private Sub BUTH04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH04.Click
        ' Drops ContextMenuStrip3 directly beneath BUTH04, with the same placement arithmetic as
        ' the BUTH03 handler.
        ContextMenuStrip3.Show(BUTH04, 0, BUTH04.Height)
    End Sub
#End Region

#Region "PERSONALLISTE_Click"
    ''' <summary>
    ''' Menu twin of BUT72 (number 40110).
    ''' </summary>
    Private Sub PERSONALLISTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PERSONALLISTE.Click
        lngPcOBJNR = 40110
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm40110_Personallisten.Show()
        frm40110_Personallisten.WindowState = FormWindowState.Normal
    End Sub
#End Region

#Region "ContextMenuStrip1_Opening"
    ''' <summary>
    ''' The body is empty, so e.Cancel stays untouched and ContextMenuStrip1 opens with its items
    ''' exactly as designed.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
#End Region

#Region "tsABTEILUNG_Click"
    ''' <summary>
    ''' Departments open under number 20140 after the usual check; reachable only from this menu
    ''' item in this code.
    ''' </summary>
    Private Sub tsABTEILUNG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsABTEILUNG.Click
        lngPcOBJNR = 20140
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20140_Abteilungen.Show()
        frm20140_Abteilungen.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "tsEINSTELLUNG_Click"
    ''' <summary>
    ''' Opens the same settings form as BUT52 under the same number 20105, but does not set
    ''' strPcWOHER beforehand.
    ''' </summary>
    Private Sub tsEINSTELLUNG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEINSTELLUNG.Click
        lngPcOBJNR = 20105
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20105_Einstellungen.Show()
        frm20105_Einstellungen.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "tsKENNWORT_Click"
    ''' <summary>
    ''' Menu twin of BUT54 (number 20107).
    ''' </summary>
    Private Sub tsKENNWORT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsKENNWORT.Click
        lngPcOBJNR = 20107
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20107_Kennwörter.Show()
        frm20107_Kennwörter.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "tsKOSTENSTELLE_Click"
    ''' <summary>
    ''' Cost centres open under number 20150 after the usual check; reachable only from this menu
    ''' item in this code.
    ''' </summary>
    Private Sub tsKOSTENSTELLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsKOSTENSTELLE.Click
        lngPcOBJNR = 20150
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20150_Kostenstelle.Show()
        frm20150_Kostenstelle.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "tsSTEMPELUHR_Click"
    ''' <summary>
    ''' Menu twin of BUT55 (number 20210).
    ''' </summary>
    Private Sub tsSTEMPELUHR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSTEMPELUHR.Click
        lngPcOBJNR = 20210
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20210_Stempeluhren.Show()
        frm20210_Stempeluhren.WindowState = FormWindowState.Maximized


    End Sub
#End Region

#Region "tsZEITMODELL_Click"
    ''' <summary>
    ''' Work-time models open under number 20160 after the usual check; reachable only from this
    ''' menu item in this code.
    ''' </summary>
    Private Sub tsZEITMODELL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsZEITMODELL.Click
        lngPcOBJNR = 20160
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20160_Zeitmodelle.Show()
        frm20160_Zeitmodelle.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region "tsZUGRIFF_Click"
    ''' <summary>
    ''' Menu twin of BUT53 (number 20190).
    ''' </summary>
    Private Sub tsZUGRIFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsZUGRIFF.Click
        lngPcOBJNR = 20190
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm20190_Benutzerkonten.Show()
        frm20190_Benutzerkonten.WindowState = FormWindowState.Maximized


    End Sub
#End Region

#Region "ToolStripMenuItem1_Click"
    ''' <summary>
    ''' Menu twin of BUT64, opening the weekly planning form under number 30110 maximised.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        lngPcOBJNR = 30110
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm30110_PEP_Woche.Show()
        frm30110_PEP_Woche.WindowState = FormWindowState.Maximized

    End Sub
#End Region

End Class
