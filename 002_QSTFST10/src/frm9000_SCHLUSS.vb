''' <summary>
''' Last page of the wizard: says that the setup is finished, and "Beenden" closes the shared
''' connection conFIL and ends the wizard with all its pages.
''' </summary>
Public Class frm9000_SCHLUSS

    Private Sub frm9000_SCHLUSS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        strPcMELD = "Die Einrichtung von QUISY Time ist abgeschlossen." & vbLf
        strPcMELD += "Mandant, Standort, Kennwort, Datenaustausch, E-Mail-Daten und Abteilungen sind gespeichert." & vbLf
        strPcMELD += "Die Einwahl in QUISY Time erfolgt mit dem Benutzernamen  admin  und Ihrem Kennwort. Bitte klicken Sie auf  [Beenden], um den Assistenten zu verlassen."
        lbl02.Text = strPcMELD

    End Sub

    Private Sub butENDE_Click(sender As System.Object, e As System.EventArgs) Handles butENDE.Click

        conFIL.Close()                      ' Datenbank schließen
        Application.Exit()                  ' Assistent beenden

    End Sub

End Class
