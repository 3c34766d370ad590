''' <summary>
''' Wizard step whose layout lives in the designer half; the only outputs are the shared strPcFTP*
''' values that later steps read.
''' </summary>
Public Class frm1150_FTP
    Private Sub frm1150_FTP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The explanation is built at runtime in the shared strPcMELD and shown in lbl02; vbLf
        ' starts each new sentence on a new line.
        strPcMELD = "Wenn Sie NORDEVIK Time mit externen Stempeluhren (z.B. Handy, oder die NORDEVIK Time-Stempeluhr, die an einem entfernten Standort steht) betreiben möchten, erfolgt die Kommunikation über einen (Ihren) FTP-Server." & vbLf
        strPcMELD += "Bitte geben Sie hier die Zugangsdaten für den FTP-Server ein." & vbLf
        strPcMELD += "Falls die NORDEVIK Time-Stempeluhren im Netzwerk betrieben werden, müssen Sie hier nichts eingeben."

        lbl02.Text = strPcMELD
    End Sub

    Private Sub butENDE_Click(sender As Object, e As EventArgs) Handles butENDE.Click
        Me.Close()
    End Sub

    Private Sub butWEITER_Click(sender As Object, e As EventArgs) Handles butWEITER.Click
        'Keine FTP-Adresse eingegeben? Dann zur Netzwerk-Info
        If txtFTPADR.Text Is DBNull.Value Or txtFTPADR.Text = "" Then
            ' Clearing all four values stops an earlier FTP entry from being kept when the user
            ' chooses network mode.
            strPcFTPADR = ""
            strPcFTPUSR = ""
            strPcFTPPWD = ""
            strPcFTPSTO = ""
            frm1200_NetzwerkOrdner.Show()
        Else
            ' The server is stored before the checks, so a later error leaves it set while the
            ' user name and password keep their previous values.
            strPcFTPADR = txtFTPADR.Text
            'FTP-Benutzername nicht steht fest
            If txtFTPUSR.Text Is DBNull.Value Or txtFTPUSR.Text = "" Then
                ' Checks run in order, so only the first missing field is reported and the form
                ' stays open.
                strPcERRMES = "Bitte geben Sie unbedingt einen Benutzernamen ein!"
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                strPcFTPUSR = txtFTPUSR.Text
                'FTP-Passwort nicht steht fest
                If txtFTPPWD.Text Is DBNull.Value Or txtFTPPWD.Text = "" Then
                    strPcERRMES = "Bitte geben Sie unbedingt ein Kennwort ein!"
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    strPcFTPPWD = txtFTPPWD.Text
                    'FTP-Startordner nicht steht fest
                    If txtFTPSTO.Text Is DBNull.Value Or txtFTPSTO.Text = "" Then
                        ' A blank start folder becomes "/" and is written back into the box, so
                        ' the user sees the default.
                        txtFTPSTO.Text = "/"
                    End If
                    strPcFTPSTO = txtFTPSTO.Text
                    'Alles Ok
                    frm1250_EMAIL.Show()
                End If
            End If
        End If
    End Sub
End Class
