#Region "FTP-Upload"
Imports System.IO
Imports sevSoft
Imports sevSoft.Events
Imports WinSCP
#End Region

''' <summary>
''' Partial class whose handlers read and write shared strPc…, intPc… and bolPc… values declared
''' outside this class; Load fills the labels from them, and the two order buttons build the
''' reseller number and the order record from them.
''' </summary>
Public Class frmRECHNUNG
#Region "Deklarationen"
    Private WithEvents oFTP As FTPClient ' FTP-Object
#End Region

    ''' <summary>
    ''' Closes only this form; the whole program ends only after a confirmed order.
    ''' </summary>
    Private Sub butENDE_Click(sender As System.Object, e As System.EventArgs) Handles butENDE.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        'Lizenzvereinbarung anzeigen
        Dim strEXE As String = System.IO.Path.Combine(strPcINSTPATH, "LIZENZ.PDF")
        ' The shell opens LIZENZ.PDF from strPcINSTPATH with whatever program is registered for
        ' .PDF files.
        subSHELLOPEN(strEXE)
    End Sub

    ''' <summary>
    ''' Reads intPcAUSWAHL, the plan strings, strPcVERBAND, bolPcRECH and the stored reseller parts,
    ''' so these must be set before the form is shown.
    ''' </summary>
    Private Sub frmRECHNUNG_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Formulartexte zuweisen
        lblTX1.Text = "Durch das Klicken auf die Schaltfläche <kostenpflichtig bestellen> beantragen Sie den Lizenzschlüssel, der zum Betrieb des Programmpakets QUISY time erforderlich ist. Die dadurch entstehenden monatlichen Kosten werden auf diesem Formalur angezeigt."
        lblVK.Text = "Tragen Sie hier bitte die Kundennummer desjenigen ein, der QUISY Time empfohlen hat - damit diese Person auch die Verkäuferprovision erhält. Wenn Sie QUISY Time direkt bestellen, geben Sie hier bitte den WV-Code von der Webseite  www.zeitplaner.example/wiederverkaeufer  ein. Auch Sie können von jeder Empfehlung profitieren! Weitere Informationen erhalten Sie auf  zeitplaner.example."
        ' Welches Paket wurde geordert?
        Select Case intPcAUSWAHL
            ' Only values 1 to 4 are handled; any other value leaves lblAUSWAHL showing its
            ' designer text "Label1".
            Case 1
                lblAUSWAHL.Text = strPcPLAN1 + " EUR"
            Case 2
                lblAUSWAHL.Text = strPcPLAN2 + " EUR"
            Case 3
                lblAUSWAHL.Text = strPcPLAN3 + " EUR"
            Case 4
                lblAUSWAHL.Text = strPcPLAN4 + " EUR"
        End Select
        ' Bei Verband oder Rechnung Rechnungsinfo ausblenden
        If strPcVERBAND <> vbNullString Or bolPcRECH = True Then
            lblZUSATZ.Visible = False
        End If
        ' Wiederverkäufer-Nummer übertragen
        txtWVK1.Text = strPcWVK1
        txtWVK2.Text = strPcWVK2

    End Sub

    ''' <summary>
    ''' The preview needs the licence box ticked, and strPcWVKDNR is built from both boxes, with
    ''' "00000" for an empty one. For example, "12345" and an empty second box give "1234500000",
    ''' while a short entry "123" is kept as typed and gives "12300000".
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Prüfen, ob Lizenzbedingungen bestätigt wurden
        If cbxLIZENZ.Checked = False Then
            strPcMELD = "Bitte bestätigen Sie, dass Sie die Lizenzbestimmungen gelesen haben und akzeptieren."
            MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' WVK-Nummer prüfen
            If txtWVK1.TextLength > 0 Then
                strPcWVKDNR = txtWVK1.Text
            Else
                strPcWVKDNR = "00000"
            End If
            If txtWVK2.TextLength > 0 Then
                strPcWVKDNR = strPcWVKDNR & txtWVK2.Text
            Else
                strPcWVKDNR = strPcWVKDNR & "00000"
            End If
            ' Formular zeigen
            frmPREVIEW.Show()
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim intRETWERT As Integer
        ' Vor dem Start Lizenzbedingungen bestätigen lassen
        ' Wiederverkäufer.Nummer prüfen
        If Len(txtWVK1.Text) < 5 Then
            strPcMELD = "Die Wiederverkäufer-Nummer muss unbedingt erfasst werden!"
            intRETWERT = MessageBox.Show(strPcMELD, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If cbxLIZENZ.Checked = False Then
                strPcMELD = "Bitte bestätigen Sie, dass Sie die Lizenzbedingungen gelesen haben und diese akzeptieren."
                intRETWERT = MessageBox.Show(strPcMELD, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                strPcMELD = "Möchten Sie jetzt QUISY Time kostenpflichtig bestellen?"
                ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter cancels
                ' the order.
                intRETWERT = MessageBox.Show(strPcMELD, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If intRETWERT = vbYes Then
                    ' Takes the number from the boxes as the preview (Button2) does; txtWVK1 holds at
                    ' least five characters here, an empty txtWVK2 counts as "00000".
                    strPcWVKDNR = txtWVK1.Text & If(txtWVK2.TextLength > 0, txtWVK2.Text, "00000")
                    ' --> FTP-Upload
                    ' Inhalt zusammenstellen (getrennt mit TAB)
                    strPcINH = strPcNAME1 & vbTab ' Name 1
                    strPcINH = strPcINH & strPcNAME2 & vbTab ' Name 2
                    strPcINH = strPcINH & strPcKONTAKT & vbTab ' Ansprechpartner
                    strPcINH = strPcINH & strPcSTRASSE & vbTab ' Straße
                    strPcINH = strPcINH & strPcPLZ & vbTab ' PLZ
                    strPcINH = strPcINH & strPcORT & vbTab ' Ort
                    strPcINH = strPcINH & strPcFON & vbTab ' Rufnummer
                    strPcINH = strPcINH & strPcMAIL & vbTab ' Mail (Callback)
                    strPcINH = strPcINH & strPcARTAUSWAHL & vbTab
                    strPcINH = strPcINH & strPcWVKDNR & vbTab
                    ' The payment field is the literal RECHNUNG when bolPcRECH is set, otherwise
                    ' SEPA.
                    If bolPcRECH = True Then
                        strPcINH = strPcINH & "RECHNUNG" & vbTab
                    Else
                        strPcINH = strPcINH & "SEPA" & vbTab
                    End If
                    strPcINH = strPcINH & strPcVERBAND & vbTab
                    strPcINH = strPcINH & strPcIBAN & vbTab
                    ' Dateiname erzeugen
                    Dim strPcWRITEFILE As String
                    Dim strPcSERVERFILE As String
                    ' The name is a 14-digit timestamp, "_" and the phone number; funNOSOZEI then
                    ' strips non-word characters. A phone "+49 (0) 221" becomes "+49(0)221" and
                    ' then "490221", while the digits and the underscore survive. The name has no
                    ' extension.
                    Dim strFILENAME As String = Format(Now, "yyyyMMddHHmmss") & "_" & Replace(strPcFON, " ", "")
                    strFILENAME = funNOSOZEI(strFILENAME)
                    strPcWRITEFILE = System.IO.Path.Combine(strPcINSTPATH, strFILENAME)
                    ' Opened in append mode with the system ANSI code page, so a second order with
                    ' the same phone in the same second adds a line to the same file.
                    Dim mySW As New System.IO.StreamWriter(strPcWRITEFILE, True, System.Text.Encoding.Default)
                    ' Inhalt in die Datei übertragen: 
                    mySW.AutoFlush = True
                    mySW.WriteLine(strPcINH)
                    ' Closed before upload so the file is complete and not held open.
                    mySW.Close()
                    ' --> Uploadverzeichnis
                    strPcSERVERFILE = "/REGREQUEST/" + strFILENAME
                    ' FTP.Upload per WINSCP
                    Dim sessionOptions As New SessionOptions ' FTP
                    With sessionOptions
                        ' SFTP with a host key fingerprint; WinSCP refuses to connect when the
                        ' server key does not match strPcFTPFPT.
                        .Protocol = Protocol.Sftp
                        .HostName = strPcFTPADR
                        .UserName = strPcFTPUSR
                        .Password = strPcFTPPWD
                        .SshHostKeyFingerprint = strPcFTPFPT
                    End With
                    ' Upload 
                    Using session As New Session
                        ' Check internet connect
                        If TestInternetConn() = "NO_INTERNET" Then
                            MessageBox.Show(Now & " - ACHTUNG! Keine Verbindung zum FTP-Server! Bitte  S O F O R T  In IT-Abteilung melden!")
                            Exit Sub
                        End If
                        ' Upload-Proz
                        session.ExecutablePath = Path.Combine(strPcINSTPATH, "WinSCP.exe")
                        session.Open(sessionOptions)
                        ' Upload 
                        Dim transferOptions As New TransferOptions
                        transferOptions.TransferMode = TransferMode.Binary
                        Dim transferResult As TransferOperationResult
                        ' remove = False keeps the local file; it is deleted explicitly after the
                        ' check.
                        transferResult = session.PutFiles(strPcWRITEFILE, strPcSERVERFILE, False, transferOptions)
                        ' Fehler prüfen
                        transferResult.Check()
                    End Using
                    ' Upload temp  Datei löschen
                    System.IO.File.Delete(strPcWRITEFILE)

                    '----------------------------------------------------------
                    strPcMELD = "Ihre Bestellung ist nach Brivivel versendet worden. Sie erhalten Ihren Lizenzschlüssel üblicherweise innerhalb eines Werktages per E-Mail."
                    MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Info - Mail mit den Kundendaten aus der installierten Mailserver-Konfiguration versenden
                    ' SMTP Account configuration
                    Dim SMTP As New System.Net.Mail.SmtpClient(strPcMAILSMTP)
                    SMTP.Credentials = New System.Net.NetworkCredential(strPcMAILNAME, strPcMAILPWD)
                    SMTP.EnableSsl = True

                    ' Mail schreiben
                    Dim strMAIL As String
                    ' The mail body holds a subset of the record, one line per value, separated by
                    ' LF.
                    strMAIL = strPcNAME1 & vbLf
                    strMAIL = strMAIL & strPcNAME2 & vbLf
                    strMAIL = strMAIL & strPcSTRASSE & vbLf
                    strMAIL = strMAIL & strPcPLZ & " " & strPcORT & vbLf
                    strMAIL = strMAIL & strPcMAIL & vbLf
                    strMAIL = strMAIL & strPcARTAUSWAHL & vbLf
                    ' Send is synchronous; an exception here leaves the handler after the upload
                    ' has already succeeded, and the program does not exit.
                    SMTP.Send("info@vertrieb.example", "bestellung@zeitplaner.example", "QUISY Time - Bestellung", strMAIL)
                    ' Programm beenden
                    Application.Exit()
                Else
                    strPcMELD = "Vorgang abgebrochen. Es wurde keine Bestellung erstellt."
                    MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes every match of strPATTERN. The default \W matches any non-word character, so letters
    ''' (including umlauts), digits and underscores remain.
    ''' </summary>
    Public Function funNOSOZEI(strSOURCE As String, _
    Optional strPATTERN As String = "\W") As String
        Return System.Text.RegularExpressions.Regex.Replace _
        (strSOURCE, strPATTERN, "")
    End Function

    Private Sub txtWVK1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtWVK1.TextChanged

    End Sub
    ''' <summary>
    ''' Saves only a complete five-character entry; a shorter one leaves strPcWVK1 unchanged.
    ''' </summary>
    Private Sub txtWVK1_LostFocus(sender As Object, e As System.EventArgs) Handles txtWVK1.LostFocus
        If txtWVK1.TextLength = 5 Then
            strPcWVK1 = txtWVK1.Text
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txtWVK1: only exactly five characters update strPcWVK2.
    ''' </summary>
    Private Sub txtWVK2_LostFocus(sender As Object, e As System.EventArgs) Handles txtWVK2.LostFocus
        If txtWVK2.TextLength = 5 Then
            strPcWVK2 = txtWVK2.Text
        End If
    End Sub

End Class
