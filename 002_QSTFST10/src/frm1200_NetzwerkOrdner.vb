''' <summary>
''' Collects the network folder where the time clocks gather their data, as one step of the setup
''' wizard. Load fills the intro label, the "..." button copies a path from the folder browser into
''' the text box, and "weiter" stores that path in the shared strPcNETZ before opening
''' frm1250_EMAIL. "zurück" only closes this form.
''' </summary>
Public Class frm1200_NetzwerkOrdner

    '++ Formular zur Erfassung des Netzwerkordners im Startup-Wizard

    Private Sub frm1200_NetzwerkOrdner_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        strPcMELD = "Wenn Sie NORDEVIK Time innerhalb eines Netzwerkes betreiben, müssen Sie hier bitte den Ordner auswählen, in dem die Daten von den Stempeluhren gesammelt werden sollen." & vbLf
        strPcMELD = strPcMELD & "Beim Einrichten der Stempeluhr(en) wird dann ebenfalls dieser Ordner ausgewählt." & vbLf
        strPcMELD = strPcMELD & "Sie müssen entweder hier einen Ordner auswählen oder einen FTP-Server angeben (vorheriges Formular)."

        Me.lbl02.Text = strPcMELD

    End Sub

    Private Sub butENDE_Click(sender As System.Object, e As System.EventArgs) Handles butENDE.Click

        Me.Close()

    End Sub

    Private Sub butFOLDER_Click(sender As System.Object, e As System.EventArgs) Handles butFOLDER.Click

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then

            ' Cancelling the dialog leaves any earlier text unchanged.
            Me.txtFOLDER.Text = FolderBrowserDialog1.SelectedPath

        End If

    End Sub

    Private Sub butWEITER_Click(sender As System.Object, e As System.EventArgs) Handles butWEITER.Click

        ' Clearing first means a rejected attempt never leaves an older folder stored.
        strPcNETZ = "" '++ Reset

        ' An empty box counts as no folder, but text of only spaces passes and is stored as the
        ' path.
        If Me.txtFOLDER.Text Is DBNull.Value Or Me.txtFOLDER.Text = "" Then

            strPcERRMES = "Bitte geben Sie unbedingt einen Netzwerkordner an oder erfassen Sie die FTP-Zugangsdaten (hierzu bitte auf  zurück  klicken)."

            MessageBox.Show(strPcERRMES, "NORDEVIK Time Hinweis!", MessageBoxButtons.OK, MessageBoxIcon.Error)


        Else

            strPcNETZ = Me.txtFOLDER.Text

            ' Show is modeless and this form is not closed, so it stays open behind the e-mail
            ' step.
            frm1250_EMAIL.Show()

        End If

    End Sub

End Class
