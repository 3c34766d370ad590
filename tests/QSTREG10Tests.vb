' Drives the licence-request program through its forms inside the test process, with its module
' state reset before each test so every test sees a fresh start. Starten supplies the key values
' and a tab-separated price list on the SFTP root, opens the main form and waits for the download.
' Kundendaten and ZurBestellung then walk the chain from customer data to plan and payment to the
' order page. Checks read module fields, dialog texts from Meldungen, files in the installation
' folder and on the SFTP root, and mail caught by SmtpSink. The last test starts the program as
' its own process without key data.
Imports System.Reflection
Imports QSTREG10

''' <summary>
''' Die Lizenzanforderung QSTREG10 hinter der Lizenzprüfung: Preisliste holen, Kundendaten, Lizenzumfang und
''' Zahlungsweise, Vorschau, Bestellung (SFTP-Upload und Mail), Lizenz-PDF; dazu der Start ohne Schlüsseldaten.
''' </summary>
<TestFixture>
Public Class QSTREG10Tests
    ''' <summary>
    ''' Installation folder from NeueInstallation; it is also the current directory during each
    ''' test.
    ''' </summary>
    Private strDIR As String
    ''' <summary>
    ''' Current directory before the test, restored in TearDown.
    ''' </summary>
    Private strALTDIR As String
    ''' <summary>
    ''' Main form opened by Starten.
    ''' </summary>
    Private frm As frmMAIN

    <SetUp>
    Public Sub Vorbereiten()
        strDIR = NeueInstallation()
        strALTDIR = Environment.CurrentDirectory
        Environment.CurrentDirectory = strDIR ' das Programm nimmt ihn als Installationsordner (strPcINSTPATH)
        ' wie in einem neuen Prozess: jedes Feld der Module auf seinen Anfangswert
        For Each t In {GetType(modREG), GetType(modLockNET)}
            ' Const fields are skipped because they cannot be set; all others, public or private,
            ' are set to Nothing first.
            For Each fi In t.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).Where(Function(f) Not f.IsLiteral)
                fi.SetValue(Nothing, Nothing)
            Next
            ' Running the type initializer afterwards restores every field that has an
            ' initializer, while fields without one stay Nothing, so the two steps must run in
            ' this order.
            t.TypeInitializer.Invoke(Nothing, Nothing)
        Next
        MeldungenBeantworten()
    End Sub

    <TearDown>
    Public Sub Aufraeumen()
        ' Works on a snapshot because disposing a form removes it from OpenForms.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Environment.CurrentDirectory = strALTDIR
        ' Undoes the BROWSER redirect set by the PDF test.
        Environment.SetEnvironmentVariable("BROWSER", Nothing)
    End Sub

    ''' <summary>Schlüsseldaten wie aus der Schlüsseldatei (SFTP-Zugang, SMTP), Preisliste auf dem Server, Start.</summary>
    Private Sub Starten()
        ' Key values as the key file would supply them: SFTP access, a mail password, the mail
        ' host and one more value; the customer-data test finds the host again in strPcMAILSMTP.
        strLCKEY110 = SftpZugang()
        strLCKEY112 = "Mail-Kennwort"
        strLCKEY113 = "127.0.0.1"
        strLCKEY114 = "lizenz"
        Directory.CreateDirectory(Path.Combine(SftpWurzel, "PREISE"))
        ' Each line holds article, description and a price with a decimal comma, separated by
        ' tabs; the four lines fill the four plan options.
        File.WriteAllText(Path.Combine(SftpWurzel, "PREISE", "PREISLISTE.TXT"),
            "QT05" & vbTab & "bis 5 Mitarbeiter" & vbTab & "19,90" & vbCrLf & "QT15" & vbTab & "bis 15 Mitarbeiter" & vbTab & "39,90" & vbCrLf &
            "QT50" & vbTab & "bis 50 Mitarbeiter" & vbTab & "79,90" & vbCrLf & "QTXX" & vbTab & "unbegrenzt" & vbTab & "129,00" & vbCrLf)
        frm = New frmMAIN
        frm.Show()
        ' The form restores the default cursor once the price list is handled; waits up to 30
        ' seconds.
        Assert.That(Warten(Function() frm.Cursor = Cursors.Default, 30), "Preisliste nicht geholt")
    End Sub

    ''' <summary>
    ''' Valid values in every field; each validation case starts from these and breaks one field.
    ''' </summary>
    Private Sub Kundendaten()
        frm.txtNAME1.Text = "Krone GmbH"
        frm.txtNAME2.Text = "Büro"
        frm.txtKONTAKT.Text = "Eva Krone"
        frm.txtSTRASSE.Text = "Hauptstr. 1"
        frm.txtPLZ.Text = "50667"
        frm.txtORT.Text = "Köln"
        frm.txtTELEFON.Text = "0221 123456"
        frm.txtEMAIL.Text = "eva@krone.example"
        frm.txtEMAIL2.Text = "eva@krone.example"
    End Sub

    ''' <summary>Bis zur Bestellseite: Preisliste, Kundendaten, Lizenzumfang 2, Zahlung auf Rechnung.</summary>
    Private Function ZurBestellung() As frmRECHNUNG
        ' With a loaded price list and valid customer data, the first Weiter opens frmFORM2;
        ' Single fails if it is missing or open twice.
        Starten()
        Kundendaten()
        frm.butWEITER.PerformClick()
        Dim frm2 As frmFORM2 = Application.OpenForms.OfType(Of frmFORM2).Single()
        ' Plan 2, article QT15, paid on invoice, so no IBAN is needed.
        frm2.rbnPLAN2.Checked = True
        frm2.rbnRECH.Checked = True
        frm2.butWEITER.PerformClick()
        Return Application.OpenForms.OfType(Of frmRECHNUNG).Single()
    End Function

    <Test>
    Public Sub Preisliste_wird_geholt_und_gelesen()
        Starten()
        ' The download lands in the installation folder, which is the current directory.
        Assert.That(File.Exists(Path.Combine(strDIR, "PREISLISTE.TXT")))
        Assert.That({strPcART1, strPcART2, strPcART3, strPcART4}, [Is].EqualTo({"QT05", "QT15", "QT50", "QTXX"}))
        ' The plan text is the description, two spaces and the price text: 'bis 15 Mitarbeiter'
        ' and '39,90'.
        Assert.That(strPcPLAN2, [Is].EqualTo("bis 15 Mitarbeiter  39,90"))
        ' Prices are parsed with a decimal comma, so '39,90' becomes 39.9.
        Assert.That({dblPcEUR1, dblPcEUR2, dblPcEUR3, dblPcEUR4}, [Is].EqualTo({19.9, 39.9, 79.9, 129.0}))
        Assert.That(Fehler, [Is].Empty)
    End Sub

    <Test>
    Public Sub Kundendaten_werden_geprueft()
        Starten()
        Dim faelle = {
            New With {.Feld = frm.txtNAME1, .Wert = "", .Meldung = "Das Feld  Firma  muss unbedingt eingegeben werden!"},
            New With {.Feld = frm.txtKONTAKT, .Wert = "", .Meldung = "Das Feld  Kontaktperson  muss unbedingt eingegeben werden!"},
            New With {.Feld = frm.txtSTRASSE, .Wert = "", .Meldung = "Das Feld  Strasse  muss unbedingt eingegeben werden! Hier darf kein Postfach angegben werden!"},
            New With {.Feld = frm.txtPLZ, .Wert = "", .Meldung = "Bitte prüfen Sie die Eingabe der Postleitzahl!"},
            New With {.Feld = frm.txtPLZ, .Wert = "5066", .Meldung = "Bitte prüfen Sie die Eingabe der Postleitzahl!"},
            New With {.Feld = frm.txtORT, .Wert = "", .Meldung = "Das Feld  Ort  muss unbedingt eingegeben werden!"},
            New With {.Feld = frm.txtEMAIL, .Wert = "", .Meldung = "Das Feld  E-Mail-Adresse  muss unbedingt eingegeben werden!"},
            New With {.Feld = frm.txtEMAIL, .Wert = "eva.krone.example", .Meldung = "Bitte überprüfen Sie die Eingabe Ihrer E-Mail-Adresse"},
            New With {.Feld = frm.txtEMAIL2, .Wert = "eva@krone.example.de", .Meldung = "Bitte überprüfen Sie die Eingabe der E-Mail-Adresse!"}}
        ' Each case refills all fields, breaks one, and expects exactly one message and no second
        ' form; for example the four-digit postcode '5066' is refused, while '50667' passes.
        For Each fall In faelle
            Kundendaten()
            fall.Feld.Text = fall.Wert
            Meldungen.Clear()
            frm.butWEITER.PerformClick()
            Assert.That(Meldungen, [Is].EqualTo({fall.Meldung}), fall.Feld.Name & " = '" & fall.Wert & "'")
            Assert.That(Application.OpenForms.OfType(Of frmFORM2), [Is].Empty)
        Next
        Kundendaten()
        Meldungen.Clear()
        frm.butWEITER.PerformClick()
        Assert.That(Meldungen, [Is].Empty)
        Assert.That(Application.OpenForms.OfType(Of frmFORM2).Count, [Is].EqualTo(1))
        ' After a passing check the entries are copied into module fields, and the mail host comes
        ' from strLCKEY113.
        Assert.That({strPcNAME1, strPcPLZ, strPcFON, strPcMAILSMTP}, [Is].EqualTo({"Krone GmbH", "50667", "0221 123456", "127.0.0.1"}))
    End Sub

    <Test>
    Public Sub Lizenzumfang_und_Zahlungsweise_fuehren_zur_Bestellseite()
        Starten()
        Kundendaten()
        frm.butWEITER.PerformClick()
        Dim frm2 As frmFORM2 = Application.OpenForms.OfType(Of frmFORM2).Single()
        ' Option texts add ' EUR' to the plan text built from the price list.
        Assert.That(frm2.rbnPLAN4.Text, [Is].EqualTo("unbegrenzt  129,00 EUR"))
        frm2.butWEITER.PerformClick()
        ' Without a plan the check stops before payment is looked at.
        Assert.That(Meldungen.Last(), [Is].EqualTo("Bitte wählen Sie einen Lizenzumfang aus!"))
        frm2.rbnPLAN3.Checked = True
        frm2.butWEITER.PerformClick()
        ' With no invoice option chosen, direct debit applies and needs an IBAN.
        Assert.That(Meldungen.Last(), [Is].EqualTo("Bitte geben Sie für die Zahlung per Lastschrift Ihre IBAN ein!"))
        frm2.txtIBAN.Text = "DE02120300000000202051"
        ' Association index 2 with number '4711' ends up as 'B 4711' in strPcVERBAND.
        frm2.cbxVERBAND.SelectedIndex = 2
        frm2.txtVERBNR.Text = "4711"
        frm2.butWEITER.PerformClick()
        Dim frmR As frmRECHNUNG = Application.OpenForms.OfType(Of frmRECHNUNG).Single()
        Assert.That(frmR.lblAUSWAHL.Text, [Is].EqualTo("bis 50 Mitarbeiter  79,90 EUR"))
        ' rbnPLAN3 gives index 3 and article QT50; without rbnRECH, bolPcRECH stays False.
        Assert.That({intPcAUSWAHL.ToString(), strPcARTAUSWAHL, bolPcRECH.ToString(), strPcIBAN, strPcVERBAND},
                    [Is].EqualTo({"3", "QT50", "False", "DE02120300000000202051", "B 4711"}))
    End Sub

    <Test>
    Public Sub Vorschau_zeigt_die_Bestellung()
        Dim frmR As frmRECHNUNG = ZurBestellung()
        ' Without the licence confirmation the preview is refused with a message.
        frmR.Button2.PerformClick()
        Assert.That(Meldungen.Last(), Does.StartWith("Bitte bestätigen Sie, dass Sie die Lizenzbestimmungen"))
        frmR.cbxLIZENZ.Checked = True
        frmR.txtWVK1.Text = "12345"
        frmR.txtWVK2.Text = "67890"
        frmR.Button2.PerformClick()
        ' The preview text is taken from the first child control of LLPreview.
        Dim strTEXT As String = Application.OpenForms.OfType(Of frmPREVIEW).Single().LLPreview.Controls(0).Text
        For Each strZEILE In {"NAME1 = Krone GmbH", "KONTAKT = Eva Krone", "PLZ = 50667", "TELEFON = 0221 123456", "WVKDNR = 12345 / 67890",
                              "MODUL = bis 15 Mitarbeiter  39,90", "RECH = zuzüglich Monatsgebühr wg. Lieferung auf Rechnung = 5,00 EUR", "IBAN = OHNE"}
            Assert.That(strTEXT, Does.Contain(strZEILE))
        Next
        ' The preview shows the same text that is written to BESTELLUNG.txt in the installation
        ' folder.
        Assert.That(File.ReadAllText(Path.Combine(strDIR, "BESTELLUNG.txt")), [Is].EqualTo(strTEXT))
        ' eine kürzere zweite Hälfte der Wiederverkäufer-Nummer (die Felder nehmen bis zu 5 Zeichen)
        Application.OpenForms.OfType(Of frmPREVIEW).Single().but01.PerformClick()
        frmR.txtWVK2.Text = "678"
        frmR.Button2.PerformClick()
        ' The trailing NewLine shows that '678' ends the line without padding to five characters.
        Assert.That(Application.OpenForms.OfType(Of frmPREVIEW).Single().LLPreview.Controls(0).Text, Does.Contain("WVKDNR = 12345 / 678" & Environment.NewLine))
        Assert.That(Fehler, [Is].Empty)
    End Sub

    <Test>
    Public Sub Bestellung_wird_hochgeladen_und_gemeldet()
        Dim strREQ As String = Path.Combine(SftpWurzel, "REGREQUEST")
        Directory.CreateDirectory(strREQ)
        ' Hands the request folder to the SFTP account so the upload can write into it.
        Process.Start("chown", "qsftp " & strREQ).WaitForExit()
        ' Files present before the order, so the uploaded file can be found by difference.
        Dim arrVORHER() As String = Directory.GetFiles(strREQ)
        Dim frmR As frmRECHNUNG = ZurBestellung()
        frmR.txtWVK1.Text = "123"
        ' Ordering checks the reseller number before the licence box: a three-character first part
        ' is refused first.
        frmR.Button3.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Die Wiederverkäufer-Nummer muss unbedingt erfasst werden!"))
        frmR.txtWVK1.Text = "12345"
        frmR.txtWVK2.Text = "678"
        frmR.Button3.PerformClick()
        Assert.That(Meldungen.Last(), Does.StartWith("Bitte bestätigen Sie, dass Sie die Lizenzbedingungen"))
        frmR.cbxLIZENZ.Checked = True
        ' No at the confirmation aborts without creating an order.
        Antworten.Enqueue(DialogResult.No)
        frmR.Button3.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Vorgang abgebrochen. Es wurde keine Bestellung erstellt."))
        Using smtp As New SmtpSink(25)
            Antworten.Enqueue(DialogResult.Yes)
            frmR.Button3.PerformClick()
            Application.DoEvents() ' nimmt die Ende-Nachricht von Application.Exit, die späteren Tests bleiben unberührt
            Assert.That(Meldungen.Last(), Does.StartWith("Ihre Bestellung ist nach Brivivel versendet worden."))
            Dim strMAIL As String = smtp.Mails.Single()
            Assert.That(strMAIL, Does.Contain("To: bestellung@zeitplaner.example").And.Contain("Subject: QUISY Time - Bestellung"))
            ' The body starts after the blank line that ends the headers; the leading line breaks
            ' do no harm because Convert.FromBase64String skips white space.
            Dim strTEXT As String = strMAIL.Substring(strMAIL.IndexOf(Environment.NewLine & Environment.NewLine)) ' Base64
            Assert.That(Text.Encoding.UTF8.GetString(Convert.FromBase64String(strTEXT)),
                        [Is].EqualTo("Krone GmbH" & vbLf & "Büro" & vbLf & "Hauptstr. 1" & vbLf & "50667 Köln" & vbLf & "eva@krone.example" & vbLf & "QT15" & vbLf))
        End Using
        Dim strDATEI As String = Directory.GetFiles(strREQ).Except(arrVORHER).Single()
        ' Fourteen digits, an underscore and the phone number without spaces: '0221 123456'
        ' becomes '0221123456'.
        Assert.That(Path.GetFileName(strDATEI), Does.Match("^[0-9]{14}_0221123456$"))
        Assert.That(File.ReadAllText(strDATEI), [Is].EqualTo(String.Join(vbTab, "Krone GmbH", "Büro", "Eva Krone", "Hauptstr. 1", "50667", "Köln",
            "0221 123456", "eva@krone.example", "QT15", "12345678", "RECHNUNG", "", "OHNE", "") & Environment.NewLine))
        ' The local copy in the installation folder is removed after the upload.
        Assert.That(File.Exists(Path.Combine(strDIR, Path.GetFileName(strDATEI))), [Is].False, "lokale Datei nicht gelöscht")
        ' Removes the upload so the SFTP folder does not grow with each run.
        File.Delete(strDATEI)
        ' A sent order ends the program, closing all its forms.
        Assert.That(Application.OpenForms.Count, [Is].EqualTo(0), "Programm nicht beendet")
    End Sub

    <Test>
    Public Sub Lizenz_PDF_wird_geoeffnet()
        Environment.CurrentDirectory = Application.StartupPath ' gestartet im Installationsordner, dort legt install.sh LIZENZ.PDF an
        Starten()
        Dim strKOPIE As String = Path.Combine(strDIR, "GEOEFFNET.PDF")
        Environment.SetEnvironmentVariable("BROWSER", "cp %s " & strKOPIE) ' xdg-open gibt die Datei ohne Desktop an $BROWSER
        ' Button1 opens LIZENZ.PDF; the copy made by the BROWSER command shows which file was
        ' handed over.
        frm.Button1.PerformClick()
        Dim bytPDF() As Byte = File.ReadAllBytes(Path.Combine(Application.StartupPath, "LIZENZ.PDF"))
        ' The byte comparison proves the copy is LIZENZ.PDF itself; waits up to 10 seconds.
        Assert.That(Warten(Function() File.Exists(strKOPIE) AndAlso File.ReadAllBytes(strKOPIE).SequenceEqual(bytPDF), 10), "LIZENZ.PDF nicht über xdg-open geöffnet")
    End Sub

    <Test>
    Public Sub Ohne_Schluesseldaten_endet_das_Programm_beim_Holen_der_Preisliste()
        ' An old price list that must be gone after the run.
        File.WriteAllText(Path.Combine(strDIR, "PREISLISTE.TXT"), "alt")
        Dim datSTART As DateTime = Now
        ' The process gets no key data and at most 30 seconds.
        Dim strAUS As String = StarteProzess(30, "QSTREG10")
        ' Ending well under 20 seconds shows the program quit by itself and was not stopped at the
        ' limit.
        Assert.That(Now - datSTART, [Is].LessThan(TimeSpan.FromSeconds(20)), "Programm läuft weiter")
        ' It ends without showing any message.
        Assert.That(strAUS, Does.Not.Contain("MELDUNG"))
        Assert.That(File.Exists(Path.Combine(strDIR, "PREISLISTE.TXT")), [Is].False, "die alte Preisliste wird vor dem Abruf gelöscht")
    End Sub
End Class
