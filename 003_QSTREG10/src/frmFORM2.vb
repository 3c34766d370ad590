''' <summary>
''' Auswahl des Lizenzumfangs aus der Preisliste, der Zahlungsweise und einer Verbandsmitgliedschaft.
''' "weiter" legt die Auswahl in den gemeinsamen Feldern ab, die frmRECHNUNG und frmPREVIEW lesen,
''' und öffnet frmRECHNUNG.
''' </summary>
Public Class frmFORM2

    Private Sub frmFORM2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Formulartexte zuweisen
        lblTX1.Text = "Bitte wählen Sie den gewünschten Lizenzumfang und die Zahlungsweise. Bei Zahlung gegen Rechnung wird eine zusätzliche Monatsgebühr von 5,00 EUR berechnet. Mitglieder eines Verbandes geben bitte den Verband und ihre Mitgliedsnummer an."
        ' Angebote aus der Preisliste (frmMAIN); ein Angebot ohne Preis ist nicht geladen
        rbnPLAN1.Text = strPcPLAN1 & " EUR"
        rbnPLAN2.Text = strPcPLAN2 & " EUR"
        rbnPLAN3.Text = strPcPLAN3 & " EUR"
        rbnPLAN4.Text = strPcPLAN4 & " EUR"
        rbnPLAN1.Enabled = dblPcEUR1 > 0
        rbnPLAN2.Enabled = dblPcEUR2 > 0
        rbnPLAN3.Enabled = dblPcEUR3 > 0
        rbnPLAN4.Enabled = dblPcEUR4 > 0
        cbxVERBAND.SelectedIndex = 0
    End Sub

    Private Sub butENDE_Click(sender As System.Object, e As System.EventArgs) Handles butENDE.Click
        Me.Close()
    End Sub

    Private Sub butWEITER_Click(sender As System.Object, e As System.EventArgs) Handles butWEITER.Click
        ' Welches Paket wurde gewählt?
        If rbnPLAN1.Checked Then
            intPcAUSWAHL = 1
            strPcARTAUSWAHL = strPcART1
        ElseIf rbnPLAN2.Checked Then
            intPcAUSWAHL = 2
            strPcARTAUSWAHL = strPcART2
        ElseIf rbnPLAN3.Checked Then
            intPcAUSWAHL = 3
            strPcARTAUSWAHL = strPcART3
        ElseIf rbnPLAN4.Checked Then
            intPcAUSWAHL = 4
            strPcARTAUSWAHL = strPcART4
        Else
            strPcMELD = "Bitte wählen Sie einen Lizenzumfang aus!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Zahlungsweise: Rechnung oder SEPA-Lastschrift mit IBAN
        bolPcRECH = rbnRECH.Checked
        If bolPcRECH = True Then
            strPcIBAN = "OHNE"
        Else
            If Trim(txtIBAN.Text) = "" Then
                strPcMELD = "Bitte geben Sie für die Zahlung per Lastschrift Ihre IBAN ein!"
                Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            strPcIBAN = Trim(txtIBAN.Text)
        End If
        ' Verband: erster Buchstabe A/B/P, danach die Mitgliedsnummer
        Select Case cbxVERBAND.SelectedIndex
            Case 1
                strPcVERBAND = "A " & Trim(txtVERBNR.Text)
            Case 2
                strPcVERBAND = "B " & Trim(txtVERBNR.Text)
            Case 3
                strPcVERBAND = "P " & Trim(txtVERBNR.Text)
            Case Else
                strPcVERBAND = ""
        End Select
        If strPcVERBAND <> "" And Trim(txtVERBNR.Text) = "" Then
            strPcMELD = "Bitte geben Sie Ihre Mitgliedsnummer ein!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Show is non-modal; "zurück" on frmRECHNUNG returns to this form.
        Call frmRECHNUNG.Show()
    End Sub

End Class
