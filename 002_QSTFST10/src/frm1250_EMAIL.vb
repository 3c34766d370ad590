' Collects the mail account settings used to send error messages, checks them, and saves them in
' the parameter row for the current strPcMANR/strPcSTORT pair, creating that row with defaults if
' it is missing. The same click then writes the "admin" entry of tblKennwort with strPcQTPWD and
' the current strPcMANR/strPcSTORT, then opens frm1300_Abteilung. Both saves follow one pattern:
' fill the whole table by TableDirect with its key, find or add the row, let an
' OleDbCommandBuilder generate the write commands, and dispose the objects. Any exception is
' reported in a message box, and this form stays open without showing the next one.
Imports System.Data.OleDb

Public Class frm1250_EMAIL

    ''' <summary>
    ''' Command, adapter, table and current row for tblParameter, used only inside butWEITER_Click.
    ''' </summary>
    Dim cmPA As New OleDbCommand
    Dim daPA As New OleDbDataAdapter
    Dim dtPA As New DataTable
    Dim drPA As DataRow

    ''' <summary>
    ''' The same set for tblKennwort.
    ''' </summary>
    Dim cmPW As New OleDbCommand
    Dim daPW As New OleDbDataAdapter
    Dim dtPW As New DataTable
    Dim drPW As DataRow

    Private Sub butENDE_Click(sender As Object, e As EventArgs) Handles butENDE.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the opening hint that entering mail account data is optional and that the next button
    ''' skips it.
    ''' </summary>
    Private Sub frm1250_EMAIL_Load(sender As Object, e As EventArgs) Handles Me.Load
        '-------------------------------------------------------------------------------
        strPcMELD = "Sie können aus NORDEVIK Time heraus Nachrichten (E-Mails) im Fall von aufgetretenen Fehlern versenden." & vbLf
        strPcMELD &= "Wenn Sie dies möchten, geben Sie hier bitte Ihre Zugangsdaten für Ihr E-Mail-Konto ein. Die erforderlichen Angaben finden Sie auch in Ihrem E-Mail-Programm." & vbLf
        strPcMELD &= "Falls Sie keine E-Mails versenden möchten oder die Einstellungen später vornehmen wollen, klicken Sie einfach auf  weiter."
        lbl02.Text = strPcMELD
        '-------------------------------------------------------------------------------
    End Sub

    Private Sub butWEITER_Click(sender As Object, e As EventArgs) Handles butWEITER.Click
        Try
            ' Resets all SMTP globals first, so values from an earlier attempt never reach the
            ' saved row.
            strPcSMTPADR = ""
            strPcSMTPUSR = ""
            strPcSMTPPWD = ""
            strPcSMTPEIG = ""
            intPcSMTPPORT = 0
            bolPcSMTPSSL = False

            ' Only a non-empty server address makes the other fields mandatory. Each missing field
            ' shows a hint and leaves the sub before anything is written. An empty address instead
            ' saves empty strings and port 0.
            If Not txtSMTPADR.Text Is DBNull.Value And txtSMTPADR.Text <> "" Then
                strPcSMTPADR = txtSMTPADR.Text
                If Not txtSMTPUSR.Text Is DBNull.Value And txtSMTPUSR.Text <> "" Then
                    strPcSMTPUSR = txtSMTPUSR.Text
                Else
                    strPcERRMES = "Bitte erfassen Sie unbedingt Ihren Benutzernamen!"
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Hinweis!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If Not txtSMTPPWD.Text Is DBNull.Value And txtSMTPPWD.Text <> "" Then
                    strPcSMTPPWD = txtSMTPPWD.Text
                Else
                    strPcERRMES = "Bitte erfassen Sie unbedingt das Kennwort!"
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Hinweis!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If Not txtSMTPPORT.Text Is DBNull.Value And txtSMTPPORT.Text <> "" Then
                    ' CInt throws on text it cannot convert, such as "99999999999", which ends in
                    ' the Catch. Text such as "587" becomes 587 and is later stored as the string
                    ' "587".
                    intPcSMTPPORT = CInt(txtSMTPPORT.Text)
                Else
                    strPcERRMES = "Bitte erfassen Sie unbedingt die korrekte Port-Nummer!"
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Hinweis!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If chkSMTPSSL.Checked = False Then
                    bolPcSMTPSSL = False
                Else
                    bolPcSMTPSSL = True
                End If

                ' The own address is checked last, so a missing one still stops the sub with
                ' nothing saved, even though SSL was already read.
                If Not txtEMEIG.Text Is DBNull.Value And txtEMEIG.Text <> "" Then
                    strPcSMTPEIG = txtEMEIG.Text
                Else
                    strPcERRMES = "Bitte erfassen Sie unbedingt Ihre eigene E-Mail-Adresse!"
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Hinweis!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                strPcSMTPADR = ""
                strPcSMTPUSR = ""
                strPcSMTPPWD = ""
                intPcSMTPPORT = 0
                bolPcSMTPSSL = False
            End If

            '-------------------------------------------------------------------------------------------------------------------------------
            dtPA.Clear()

            With cmPA
                .Connection = conFIL
                .CommandText = "tblParameter"
                .CommandType = CommandType.TableDirect
            End With

            With daPA
                .SelectCommand = cmPA
            End With

            ' AddWithKey loads the primary key so that Rows.Find below can search by it; Find
            ' throws on a table without a key.
            daPA.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daPA.Fill(dtPA)

            ' The key values are passed as strPcMANR first, then strPcSTORT, matching the order of
            ' the table's key columns.
            drPA = dtPA.Rows.Find(New Object() {strPcMANR, strPcSTORT})

            ' When no row exists for this pair, a new one is built from fixed defaults (for
            ' example PFINTVAL 5) plus the mail and FTP values from the globals.
            If drPA Is Nothing Then
                drPA = dtPA.NewRow
                drPA.Item("PFMANR") = strPcMANR
                drPA.Item("PFSTORT") = strPcSTORT
                drPA.Item("PFPENR") = 1
                drPA.Item("PFSTDKAL") = 1
                drPA.Item("PFBUNR") = 1
                drPA.Item("PFINTVAL") = 5
                drPA.Item("PFFREISA") = TriState.True
                drPA.Item("PFFREISO") = TriState.True
                drPA.Item("PFFREIFT") = TriState.True
                drPA.Item("PFSMTP") = strPcSMTPADR
                drPA.Item("PFEMUSR") = strPcSMTPUSR
                drPA.Item("PFEMPWD") = strPcSMTPPWD
                drPA.Item("PFEMPORT") = CStr(intPcSMTPPORT)
                drPA.Item("PFEMEIG") = strPcSMTPEIG
                If bolPcSMTPSSL = True Then
                    drPA.Item("PFEMSSL") = TriState.True
                End If
                drPA.Item("PFFTPADR") = strPcFTPADR
                drPA.Item("PFFTPUSR") = strPcFTPUSR
                drPA.Item("PFFTPPWD") = strPcFTPPWD
                drPA.Item("PFFTPSTO") = strPcFTPSTO
                drPA.Item("PFEXPATH") = strPcNETZ
                dtPA.Rows.Add(drPA)
            Else
                drPA.Item("PFSMTP") = strPcSMTPADR
                drPA.Item("PFEMUSR") = strPcSMTPUSR
                drPA.Item("PFEMPWD") = strPcSMTPPWD
                drPA.Item("PFEMPORT") = CStr(intPcSMTPPORT)
                drPA.Item("PFEMEIG") = strPcSMTPEIG
                ' An existing row gets PFEMSSL set in both cases, so switching SSL off is saved as
                ' well.
                drPA.Item("PFEMSSL") = IIf(bolPcSMTPSSL = True, TriState.True, TriState.False)
                drPA.Item("PFFTPADR") = strPcFTPADR
                drPA.Item("PFFTPUSR") = strPcFTPUSR
                drPA.Item("PFFTPPWD") = strPcFTPPWD
                drPA.Item("PFFTPSTO") = strPcFTPSTO
                drPA.Item("PFEXPATH") = strPcNETZ
            End If

            ' The builder derives INSERT and UPDATE commands from the select command and the key.
            ' Update then writes only the added or changed row.
            cmb = New OleDbCommandBuilder(daPA)
            daPA.Update(dtPA)
            cmPA.Dispose()
            daPA.Dispose()
            dtPA.Clear()
            dtPA.Dispose()

            '-------------------------------------------------------------------------------------------------------------------------------

            dtPW.Clear()

            With cmPW
                .Connection = conFIL
                .CommandText = "tblKennwort"
                .CommandType = CommandType.TableDirect
            End With

            With daPW
                .SelectCommand = cmPW
            End With

            daPW.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daPW.Fill(dtPW)

            ' tblKennwort is keyed by name alone, so it holds at most one "admin" row.
            drPW = dtPW.Rows.Find(New Object() {"admin"})

            If drPW Is Nothing Then
                drPW = dtPW.NewRow
                drPW.Item("KWNAME") = "admin"
                drPW.Item("KWKENN") = strPcQTPWD
                drPW.Item("KWMANR") = strPcMANR
                drPW.Item("KWSTORT") = strPcSTORT
                dtPW.Rows.Add(drPW)
            Else
                drPW.Item("KWKENN") = strPcQTPWD
                drPW.Item("KWMANR") = strPcMANR
                drPW.Item("KWSTORT") = strPcSTORT
            End If

            cmb = New OleDbCommandBuilder(daPW)
            daPW.Update(dtPW)
            cmPW.Dispose()
            daPW.Dispose()
            dtPW.Clear()
            dtPW.Dispose()

            ' Reached only after both updates succeed.
            My.Forms.frm1300_Abteilung.Show()

        Catch ec As Exception
            ' Keeps only the last 50 characters of the stack trace so the message box stays short.
            strPcERRMES = "Fehler Eingabe E-Mail-Daten: " & ec.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ec.StackTrace, 50) & vbLf & "Source: " & ec.Source
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtSMTPPORT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSMTPPORT.KeyPress
        ' Setting Handled to True discards the key, so only characters that reNUMGANZ accepts are
        ' typed into the port box. Pasted text does not raise KeyPress and is not filtered here.
        e.Handled = Not reNUMGANZ.IsMatch(CStr(e.KeyChar))
    End Sub

End Class
