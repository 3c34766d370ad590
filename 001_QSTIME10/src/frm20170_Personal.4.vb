Partial Public Class frm20170_Personal
    Inherits System.Windows.Forms.Form

    Private Sub txtBEMERKUNG_TextChanged(sender As Object, e As EventArgs) Handles txtBEMERKUNG.TextChanged
        bolAEND = True
    End Sub
    Private Sub cbxNAT_TextChanged(sender As Object, e As EventArgs)
        bolAEND = True
    End Sub
    Private Sub chkHEIRAT_CheckedChanged(sender As Object, e As EventArgs) Handles chkHEIRAT.CheckedChanged
        bolAEND = True
    End Sub
    Private Sub txtARBTAG_TextChanged(sender As Object, e As EventArgs) Handles txtARBTAG.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtURLTAGE_TextChanged(sender As Object, e As EventArgs) Handles txtURLTAGE.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtRESTURL_TextChanged(sender As Object, e As EventArgs) Handles txtRESTURL.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtURLANF_TextChanged(sender As Object, e As EventArgs) Handles txtURLANF.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtEIN1_TextChanged(sender As Object, e As EventArgs) Handles txtEIN1.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtEIN2_TextChanged(sender As Object, e As EventArgs) Handles txtEIN2.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtEIN3_TextChanged(sender As Object, e As EventArgs) Handles txtEIN3.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtAUS3_TextChanged(sender As Object, e As EventArgs) Handles txtAUS3.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtAUS2_TextChanged(sender As Object, e As EventArgs) Handles txtAUS2.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtAUS1_TextChanged(sender As Object, e As EventArgs) Handles txtAUS1.TextChanged
        bolAEND = True
    End Sub
    Private Sub txtZKSALDO_TextChanged(sender As Object, e As EventArgs)
        bolAEND = True
    End Sub
    Private Sub txtZKANF_TextChanged(sender As Object, e As EventArgs)
        bolAEND = True
    End Sub
    Private Sub txtZKABDAT_TextChanged(sender As Object, e As EventArgs) Handles txtZKABDAT.TextChanged
        bolAEND = True
    End Sub

    Private Sub chkZKKTO_CheckedChanged(sender As Object, e As EventArgs) Handles chkZKKTO.CheckedChanged
        If bolANZEIGEN = False Then
            bolAEND = True
            ' Turning the account back on refills the end date and start value from the values cDB
            ' holds. The start value is kept in minutes and shown through funMinutesToTime with
            ' format 4.
            If chkZKKTO.Checked = True Then
                txtZKABDAT.Text = cDB.tPNZKABDAT
                txtZKANF.Text = funMinutesToTime(cDB.tPNZKANF, 4)
            Else
                ' Turning the account off asks first, using message 11 for this screen's object
                ' number, in German. The answer is then read from intRESP.
                cMES.showMesForm(lngPcOBJNR, 11, "DE")

                ' 6 is the Yes value of the standard message-box results, so only a Yes clears the
                ' account.
                If intRESP = vbYes Then
                    txtZKABDAT.Text = ""
                    txtZKANF.Text = ""
                    txtZKSALDO.Text = ""
                    ' Each change is logged for data protection with its old and new value before
                    ' the cDB fields are zeroed below. Zeroing first would log 0 as the old value.
                    cDB.funPROT_DSGVO(0, "Zeitkonto führen?", "Ja", "Nein", "Änderung Stammdaten")
                    cDB.funPROT_DSGVO(0, "Saldo Zeitkonto", cDB.tPNZKSALDO.ToString, "0", "Änderung Stammdaten")
                    cDB.funPROT_DSGVO(0, "Zeitkonto saldieren ab TT.MM.JJJJ", cDB.tPNZKABDAT.ToString, "0", "Änderung Stammdaten")
                    cDB.funPROT_DSGVO(0, "Anfangswert Zeitkonto", cDB.tPNZKANF.ToString, "0", "Änderung Stammdaten")
                    cDB.tPNZKABDAT = 0
                    cDB.tPNZKSALDO = 0
                    intZKAUSZ = 0
                    cDB.tPNZKANF = 0

                Else
                    ' Answering no ticks the box again. That raises CheckedChanged once more, and
                    ' because the box is now checked, the handler reloads the stored end date and
                    ' start value and marks the form changed.
                    chkZKKTO.Checked = True
                End If
            End If
        End If
    End Sub

    Private Sub txtWOAZ_LostFocus(sender As Object, e As EventArgs) Handles txtWOAZ.LostFocus
        Dim intZEIT As Integer
        Dim dblERG As Double

        ' The weekly hours are converted through minutes. For example, 40:00 gives 2400 minutes;
        ' times 4.333 weeks per month gives 10399.2, which is rounded with 0 places to 10399
        ' minutes (173 hours 19 minutes) and written to the monthly maximum with format 3.
        intZEIT = funTimeToMinutes(txtWOAZ.Text)
        dblERG = funRUNDEN(intZEIT * 4.333, 0)
        ' The rounded Double is already a whole number, so this assignment only changes its type
        ' to Integer.
        intZEIT = dblERG
        txtMAXAZMO.Text = funMinutesToTime(intZEIT, 3)

    End Sub


    Private Sub butUEBAUS_Click(sender As Object, e As EventArgs) Handles butUEBAUS.Click
        ' The dialog is modal, so this form waits until it is closed. It writes the payouts to
        ' the database; the record and the balance shown are then read again from there.
        frm20173_PersonalUebAuszahlung.ShowDialog()
        subPOSANZ()

    End Sub


    Private Sub cbxABTL_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' The salutation buttons write fixed text straight into the field, and the last one empties
    ''' it.
    ''' </summary>
    Private Sub butFRAU_Click(sender As Object, e As EventArgs) Handles butFRAU.Click
        txtANREDE.Text = "Frau"
    End Sub

    Private Sub butHERR_Click(sender As Object, e As EventArgs) Handles butHERR.Click
        txtANREDE.Text = "Herr"
    End Sub

    Private Sub butKEINE_Click(sender As Object, e As EventArgs) Handles butKEINE.Click
        txtANREDE.Text = ""
    End Sub

    Private Sub butKST_Click(sender As Object, e As EventArgs) Handles butKST.Click
        ' The search dialog exchanges data through shared globals. The results are cleared,
        ' strPcSUCHTAB names the table, and after frmSUCHE closes, strPcSUAUS1 holds the chosen
        ' number and strPcSUAUS2 its text.
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Kostenstellen"
        frmSUCHE.ShowDialog()
        ' An empty first result means nothing was picked, so the current cost centre stays.
        ' Without the clearing above, a result left over from an earlier search would be taken.
        If strPcSUAUS1 <> "" Then
            txtKSNR.Text = strPcSUAUS1
            txtKST.Text = strPcSUAUS2
        End If

    End Sub

    Private Sub butABTL_Click(sender As Object, e As EventArgs) Handles butABTL.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        ' This uses the same search exchange as the cost centre, for departments.
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtABNR.Text = strPcSUAUS1
            txtABTL.Text = strPcSUAUS2
        End If

    End Sub

    ''' <summary>
    ''' The gender buttons write a single letter, W, M or D, into the field.
    ''' </summary>
    Private Sub butW_Click(sender As Object, e As EventArgs) Handles butW.Click
        txtGESCHLECHT.Text = "W"
    End Sub

    Private Sub butM_Click(sender As Object, e As EventArgs) Handles butM.Click
        txtGESCHLECHT.Text = "M"
    End Sub

    Private Sub butD_Click(sender As Object, e As EventArgs) Handles butD.Click
        txtGESCHLECHT.Text = "D"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        ' Nationality is picked the same way, filling the short code and the country name.
        strPcSUCHTAB = "Staaten"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtNATKURZ.Text = strPcSUAUS1
            txtNAT.Text = strPcSUAUS2
        End If


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles butZMNR.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        ' The work model is picked the same way, filling its number and text.
        strPcSUCHTAB = "Zeitmodelle"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtZMNR.Text = strPcSUAUS1
            txtZMTEXT.Text = strPcSUAUS2
        End If
    End Sub

End Class
