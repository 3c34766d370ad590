''' <summary>
''' Form that asks for the password later needed at program start: Load puts the explanation in
''' lbl02, Weiter stores any non-empty entry in strPcQTPWD and opens frm1050_Mandant, and Ende
''' closes and disposes conFIL before closing the form.
''' </summary>
Public Class frm1035_Kennwort

    Private Sub butENDE_Click(sender As System.Object, e As System.EventArgs) Handles butENDE.Click

        conFIL.Close()                      ' Komponenten ...
        conFIL.Dispose()                    ' ... freigeben
        Me.Close()          ' Formular verlassen

    End Sub

    Private Sub frm1035_Kennwort_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The three sentences are joined with vbLf so each starts a new line in the label.
        strPcMELD = "Schützen Sie QUISY Time vor unerwünschtem Zugriff, indem Sie ein Kennwort vergeben, welches beim Programmstart eingegeben werden muss." & vbLf
        strPcMELD += "Schreiben Sie sich dieses Kennwort auf und bewahren Sie es sicher auf!" & vbLf
        strPcMELD += "Die Einwahl in QUISY Time erfolgt zunächst mit dem Benutzernamen  admin  und dem Kennwort, welches Sie hier erfassen."
        lbl02.Text = strPcMELD

    End Sub

    Private Sub butWEITER_Click(sender As System.Object, e As System.EventArgs) Handles butWEITER.Click

        ' An empty box only shows the hint and keeps the form open; text of spaces alone is
        ' accepted.
        If txtKENNWORT.Text Is DBNull.Value Or txtKENNWORT.Text = "" Then
            strPcERRMES = "Bitte geben Sie unbedingt ein Kennwort ein!"
            MessageBox.Show(strPcERRMES, "QUISY Time Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            strPcQTPWD = txtKENNWORT.Text
            ' Show is non-modal, so this form stays open behind the next one.
            frm1050_Mandant.Show()
        End If

    End Sub

End Class
