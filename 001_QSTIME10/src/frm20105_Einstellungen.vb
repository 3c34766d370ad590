''' <summary>
''' Einstellungen (20105) des angemeldeten Mandanten/Standorts in tblParameter (QTMFIL10): arbeitsfreie
''' Wochentage und Feiertage (PFFREIMO…PFFREIFT, gelesen von Urlaubsantrag, Anwesenheit Monat und
''' Monatsabschluss), Arbeitstage je Woche (PFSTDARBTAG), nächste Personalnummer (PFPENR, vergeben
''' vom Personalstamm), nächste Buchungsnummer (PFBUNR, Buchungskorrektur und Übernahme der
''' Stempeluhr), Hintergrundbild des Hauptmenüs (PFBILD), E-Mail-Versand (PFSMTP…PFEMSSL, clsMES),
''' FTP der Stempeluhren (PFSFTP, PFFTPADR…PFFTPFPT) und Exportordner (PFEXPATH). Fehlt die Zeile,
''' legt SPEICHERN sie an.
''' </summary>
Public Class frm20105_Einstellungen

    ''' <summary>
    ''' The object number is set before subLIZENZ and the rights check, and the showMesForm calls in
    ''' this form read it.
    ''' </summary>
    Private Sub frm20105_Einstellungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lngPcOBJNR = 20105
        subLIZENZ()
        Try
            ' The form closes only when the rights record was read and opening is not allowed; if
            ' tAC_READ returns False, the form opens anyway.
            If cDB.tAC_READ = True Then
                If cDB.tACOFF = False Then
                    ' Message 1 of the shared object 100 is tried first; the Yes/No box is only
                    ' the fallback, and its answer in intRESP is not used before closing.
                    If cMES.showMesForm(100, 1, "DE") = False Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    Me.Close()
                    Exit Sub
                End If
            End If
            lblBETRIEB.Text = "Mandant: " & strPcMANR & "  " & strPcBTRBEZ & "     Standort: " & strPcSTORT & "  " & strPcSTOBEZ
            ' And evaluates both calls. drPF being Nothing after the find means no parameter row
            ' exists yet for this tenant and site.
            If cDB.tPF_OPEN() And cDB.tPF_FIND() Then
                If cDB.drPF Is Nothing Then
                    ' Noch keine Einstellungen: Vorgaben wie beim Anlegen des Benutzers (Kennwörter)
                    txtSTDARBTAG.Text = "5"
                    txtPENR.Text = "1"
                    txtBUNR.Text = "1"
                    txtBILD.Text = ""
                Else
                    chkFREIMO.Checked = cDB.tPFFREIMO
                    chkFREIDI.Checked = cDB.tPFFREIDI
                    chkFREIMI.Checked = cDB.tPFFREIMI
                    chkFREIDO.Checked = cDB.tPFFREIDO
                    chkFREIFR.Checked = cDB.tPFFREIFR
                    chkFREISA.Checked = cDB.tPFFREISA
                    chkFREISO.Checked = cDB.tPFFREISO
                    chkFREIFT.Checked = cDB.tPFFREIFT
                    ' The numeric settings are shown through ToString; the save handler checks
                    ' them again before converting them back.
                    txtSTDARBTAG.Text = cDB.tPFSTDARBTAG.ToString
                    txtPENR.Text = cDB.tPFPENR.ToString
                    txtBILD.Text = cDB.tPFBILD
                    txtBUNR.Text = cDB.tPFBUNR.ToString
                    txtSMTP.Text = cDB.tPFSMTP
                    txtEMPORT.Text = cDB.tPFEMPORT
                    txtEMUSR.Text = cDB.tPFEMUSR
                    txtEMPWD.Text = cDB.tPFEMPWD
                    txtEMEIG.Text = cDB.tPFEMEIG
                    chkEMAUTH.Checked = cDB.tPFEMAUTH
                    chkEMSSL.Checked = cDB.tPFEMSSL
                    chkSFTP.Checked = cDB.tPFSFTP
                    txtFTPADR.Text = cDB.tPFFTPADR
                    txtFTPUSR.Text = cDB.tPFFTPUSR
                    txtFTPPWD.Text = cDB.tPFFTPPWD
                    txtFTPSTO.Text = cDB.tPFFTPSTO
                    txtFTPFPT.Text = cDB.tPFFTPFPT
                    txtEXPATH.Text = cDB.tPFEXPATH
                End If
            End If
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Einstellungen: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub frm20105_Einstellungen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on each close, including the early close in Load, so the parameter table is
        ' released on every exit path.
        cDB.tPF_CLOSE()
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    'Speichern
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        ' Working days must be numeric and between 1 and 7: "0" or "8" is rejected, "5" passes.
        ' The checks run in screen order and stop at the first failure, focusing that field and
        ' using messages 2, 3 and 5 of this form.
        If Not IsNumeric(txtSTDARBTAG.Text) OrElse Val(txtSTDARBTAG.Text) < 1 OrElse Val(txtSTDARBTAG.Text) > 7 Then
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie die Arbeitstage je Woche (1 bis 7) ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            txtSTDARBTAG.Focus()
            Exit Sub
        End If
        ' Person and booking numbers only need to be numeric; CLng converts them when they are
        ' written.
        If Not IsNumeric(txtPENR.Text) Then
            If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie die nächste Personalnummer ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            txtPENR.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtBUNR.Text) Then
            If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie die nächste Buchungsnummer ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            txtBUNR.Focus()
            Exit Sub
        End If
        Try
            With cDB
                ' The table is opened and searched again, so drPF reflects the stored row at the
                ' time of saving.
                If .tPF_OPEN() And .tPF_FIND() Then
                    If .drPF Is Nothing Then
                        ' Creating the row needs the create right (tACNEU) and changing an
                        ' existing row needs the change right (tACAEN). Without the right nothing
                        ' is written.
                        If .tACNEU = False Then
                            If cMES.showMesForm(100, 4, "DE") = False Then
                                strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                MessageBox.Show(strPcERRTXT)
                            End If
                            Exit Sub
                        End If
                        ' A new row gets the key of the logged-in tenant and site and an empty
                        ' licence field, and stays detached until all fields are set.
                        .drPF = .dtPF.NewRow
                        .drPF("PFMANR") = strPcMANR
                        .drPF("PFSTORT") = strPcSTORT
                        .drPF("PFLIZENZ") = ""
                    Else
                        If .tACAEN = False Then
                            If cMES.showMesForm(100, 2, "DE") = False Then
                                strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                MessageBox.Show(strPcERRTXT)
                            End If
                            Exit Sub
                        End If
                    End If
                    .drPF("PFFREIMO") = chkFREIMO.Checked
                    .drPF("PFFREIDI") = chkFREIDI.Checked
                    .drPF("PFFREIMI") = chkFREIMI.Checked
                    .drPF("PFFREIDO") = chkFREIDO.Checked
                    .drPF("PFFREIFR") = chkFREIFR.Checked
                    .drPF("PFFREISA") = chkFREISA.Checked
                    .drPF("PFFREISO") = chkFREISO.Checked
                    .drPF("PFFREIFT") = chkFREIFT.Checked
                    ' These conversions are reached only after the numeric checks above, so CInt
                    ' and CLng do not fail on text.
                    .drPF("PFSTDARBTAG") = CInt(txtSTDARBTAG.Text)
                    .drPF("PFPENR") = CLng(txtPENR.Text)
                    .drPF("PFBILD") = txtBILD.Text
                    .drPF("PFBUNR") = CLng(txtBUNR.Text)
                    .drPF("PFSMTP") = txtSMTP.Text
                    .drPF("PFEMPORT") = txtEMPORT.Text
                    .drPF("PFEMUSR") = txtEMUSR.Text
                    .drPF("PFEMPWD") = txtEMPWD.Text
                    .drPF("PFEMEIG") = txtEMEIG.Text
                    .drPF("PFEMAUTH") = chkEMAUTH.Checked
                    .drPF("PFEMSSL") = chkEMSSL.Checked
                    .drPF("PFSFTP") = chkSFTP.Checked
                    .drPF("PFFTPADR") = txtFTPADR.Text
                    .drPF("PFFTPUSR") = txtFTPUSR.Text
                    .drPF("PFFTPPWD") = txtFTPPWD.Text
                    .drPF("PFFTPSTO") = txtFTPSTO.Text
                    .drPF("PFFTPFPT") = txtFTPFPT.Text
                    .drPF("PFEXPATH") = txtEXPATH.Text
                    ' Eine neue Zeile wird erst mit allen Ja/Nein-Feldern aufgenommen (sie erlauben kein NULL).
                    If .drPF.RowState = DataRowState.Detached Then .dtPF.Rows.Add(.drPF)
                    ' The saved label appears only when tPF_UPDATE reports success; Timer1 hides
                    ' it again.
                    If .tPF_UPDATE() Then
                        lbl99.Visible = True
                        Timer1.Enabled = True
                    End If
                End If
            End With
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            ' Save errors use message 4 of this form and load errors message 1, so the two cases
            ' can show different texts.
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Einstellungen: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    'Hintergrundbild auswählen
    Private Sub butBILD_Click(sender As Object, e As EventArgs) Handles butBILD.Click
        ' The current path preselects the file in the dialog; Cancel leaves txtBILD unchanged.
        OpenFileDialog1.FileName = txtBILD.Text
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then txtBILD.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer on its first tick makes the label flash once per save.
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub
End Class
