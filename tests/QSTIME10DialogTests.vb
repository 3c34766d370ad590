' NUnit tests log in as administrator and then drive the application's dialogs directly: the
' search dialog, the message window, the print preview, the help form and the user-account form.
' Set-up gives each test a working directory, resets the shared answer code and fills the licensee
' globals that the previews later print. Tear-down closes the application and kills any
' remote-support processes. Each test seeds rows through Lesen, clicks controls, and checks the
' forms, the shared globals, the databases and the written report or log files. The globals a form
' reads are always set before that form is created or shown.
Imports System.Net
Imports System.Net.Sockets
Imports QSTIME10

''' <summary>
''' QSTIME10 hinter der Lizenzprüfung: Suchdialog, Meldungsfenster, Druckvorschau, Hilfe und Benutzerkonten.
''' Jeder Test meldet sich über die Anmeldemaske an; die Felder der zweiten Schlüsseldatei setzt der Test.
''' </summary>
<TestFixture>
Public Class QSTIME10DialogTests
    ''' <summary>
    ''' Working directory returned by QSTIME10Neu for the current test; the report and log files
    ''' checked below are read under it.
    ''' </summary>
    Private strDIR As String
    ''' <summary>
    ''' Path of the main Access database in that directory; every login and most seed queries target
    ''' it.
    ''' </summary>
    Private strFIL As String

    <SetUp>
    Public Sub Vorbereiten()
        strDIR = QSTIME10Neu()
        ' intRESP holds the answer of the last message window; resetting it stops an earlier
        ' test's answer from satisfying the message test.
        intRESP = 0
        strFIL = Path.Combine(strDIR, "QTMFIL10.accdb")
        ' was die zweite Schlüsseldatei außerdem liefert: Kunde und Lizenznehmer
        strLCKEY101 = "4711"
        strLCKEY102 = "Krone GmbH"
        strLCKEY103 = "Hauptstr. 1"
        strLCKEY104 = "12345"
        strLCKEY105 = "Berlin"
        strLCKEY106 = "DE"
    End Sub

    <TearDown>
    Public Sub Aufraeumen()
        ' Runs even after a failed assertion, so open forms do not carry over into the next test.
        QSTIME10Schliessen()
        ' The help test starts this program as a separate process; killing every instance by
        ' executable name stops a later test from finding a leftover one.
        For Each p In Programme("QSYSUP70.EXE")
            p.Kill()
        Next
    End Sub

    <Test>
    Public Sub Suchdialog_filtert_und_gibt_die_Wahl_zurueck()
        AdminAnmelden(strFIL)
        ' Department 20 belongs to client 2, and the department search still expects a single row.
        Lesen(strFIL, "INSERT INTO tblAbteilung (ABMANR, ABSTORT, ABNR, ABBEZ) VALUES ('1', '1', '10', 'Lager'), ('2', '1', '20', 'Fremd')")
        Lesen(strFIL, "INSERT INTO tblKostenstelle (KSMANR, KSSTORT, KSNR, KSBEZ) VALUES ('1', '1', '100', 'Verwaltung')")
        Lesen(strFIL, "INSERT INTO tblZeitmodell (ZMMANR, ZMSTORT, ZMNR, ZMBEZ) VALUES ('1', '1', '1', 'Vollzeit')")
        ' Staff 1003 sits in department 30, outside the range set below. 'Berg' matches two
        ' surnames, so the single Personal row depends on that range.
        Lesen(strFIL, "INSERT INTO tblPersonal (PNMANR, PNSTORT, PNNR, PNNACH, PNVOR, PNORT, PNABTL) VALUES " &
              "('1', '1', '1001', 'Bergmann', 'Anna', 'Köln', '10'), ('1', '1', '1002', 'Weber', 'Max', 'Bonn', '10'), ('1', '1', '1003', 'Berger', 'Eva', 'Bonn', '30')")
        strPcVONABTL = "10" ' wie frm40110: Abteilungsbereich aus der Maske
        strPcBISABTL = "10"
        ' Kategorie, Eingabe (mit Enter?), Zeilen danach, gewählte Zeile und was zurückkommt
        Dim faelle = {({"Abteilungen", "", "", "1", "10", "Lager"}), ({"Benutzer", "", "", "1", "admin", ""}),
            ({"Kostenstellen", "", "", "1", "100", "Verwaltung"}), ({"Mandanten", "", "", "2", "2", "Linde AG"}),
            ({"Objekte", "", "", "22", "Kennwörter", ""}), ({"Personal", "Berg", "", "1", "1001", "Bergmann"}),
            ({"Staaten", "ni de", "Enter", "1", "NL", "Niederlande"}), ({"Bundesland", "", "", "16", "BE", "Berlin"}), ' nach Staaten: conMES ist zu
            ({"Standorte", "", "", "1", "1", "Berlin"}), ({"Zeitmodelle", "", "", "1", "1", "Vollzeit"})}
        ' Cases run in array order within one login, and each iteration builds a new search form.
        For Each f In faelle
            strPcSUCHTAB = f(0)
            ' Both return slots are cleared before each form, so a value left by the previous case
            ' cannot pass the assertion.
            strPcSUAUS1 = ""
            strPcSUAUS2 = ""
            Dim frm As New frmSUCHE
            frm.Show()
            frm.txtSUCH.Text = f(1)
            If f(2) = "Enter" Then
                ' With 'ni de' typed, no rows appear until Enter is sent, after which one row is
                ' expected.
                Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(0), f(0) & ": Leerzeichen gilt beim Tippen wörtlich")
                ' OnKeyDown is protected, so it is invoked through reflection on Control to raise
                ' KeyDown on the text box as a real Enter press would, without needing focus.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(frm.txtSUCH, {New KeyEventArgs(Keys.Enter)})
            End If
            ' The failure text appends the collected errors and messages to explain an unexpected
            ' row count.
            Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(CInt(f(3))), f(0) & " " & String.Join(" / ", Fehler.Concat(Meldungen)))
            ' The row is picked by the value expected back in the first return slot, and the form
            ' must fill both slots.
            Klicken(frm.dgv01, f(4))
            Assert.That({strPcSUAUS1, strPcSUAUS2}, [Is].EqualTo({f(4), f(5)}), f(0))
            ' Picking a row must dispose the form, not just hide it.
            Assert.That(frm.IsDisposed, f(0))
        Next
    End Sub

    <Test>
    Public Sub Meldung_zeigt_Text_und_Knoepfe_gibt_die_Antwort_zurueck_und_mailt_den_Fehler()
        ' Port 0 lets the system choose a free port; the listener stops at once so the mail sink
        ' can bind that number.
        Dim lis As New TcpListener(IPAddress.Loopback, 0)
        lis.Start()
        Dim intPORT As Integer = CType(lis.LocalEndpoint, IPEndPoint).Port
        lis.Stop()
        Using smtp As New SmtpSink(intPORT)
            AdminAnmelden(strFIL)
            ' The port is passed as a parameter for the ? placeholder and sends error mail to the
            ' local sink.
            Lesen(strFIL, "UPDATE tblParameter SET PFEMPORT = ?, PFEMAUTH = 1", CStr(intPORT))
            Lesen(strFIL, "INSERT INTO tblKennwort (KWNAME, KWKENN, KWMANR, KWSTORT) VALUES ('meier', 'Sommer24', '1', '1')")
            ' MESYES and MESNO are 1 and MESCAN and MESOK are 0, which gives the two visible
            ' buttons asserted later.
            Lesen(Path.Combine(Application.StartupPath, "QTMMES10.accdb"), "INSERT INTO tblMessage (MESOBJ, MESNR, MESTYP, MESHED, MESTX, " &
                  "MESYES, MESNO, MESCAN, MESOK, MESSFY, MESSFN, MESSFC, MESSFO, MESSEC) VALUES (20107, 5, 'DE', 'Bitte bestätigen!', " &
                  "'Soll der Benutzername wirklich gelöscht werden?', 1, 1, 0, 0, 0, 1, 0, 0, 2)")
            Menue().tsKENNWORT.PerformClick()
            ' Single fails the test if the menu opened no account form or more than one.
            Dim frm As frm20107_Kennwörter = Application.OpenForms.OfType(Of frm20107_Kennwörter).Single()
            Dim lstKNOEPFE As New List(Of String)
            ' erst NEIN mit "E-Mail an Entwickler", dann J A
            For Each strKNOPF In {"BUTH03", "BUTH02"}
                ' The row is selected again before each delete. After the first pass (No) meier
                ' still exists, so the second pass can delete it.
                Klicken(frm.dgv01, "meier", "OnCellClick")
                ' The callback declines the window while Timer1 is still enabled, records the
                ' header, id and visible button texts, then presses the chosen button.
                ImFenster(Of frmMESSAGE)(Function(m)
                                             If m.Timer1.Enabled Then Return False ' Knöpfe nach dem Countdown (MESSEC)
                                             lstKNOEPFE.Add(m.lbl00.Text & "|" & m.txt01.Text & "|" & String.Join(",",
                                                 {m.BUTH01, m.BUTH02, m.BUTH03, m.BUTH04}.Where(Function(b) b.Visible).Select(Function(b) b.Text)))
                                             ' chk04 is ticked only on the No pass, so exactly one
                                             ' error mail is expected across two prompts.
                                             m.chk04.Checked = (strKNOPF = "BUTH03")
                                             CType(m.Controls.Find(strKNOPF, True)(0), Button).PerformClick()
                                             Return True
                                         End Function)
                ' This delete press opens the message window that the callback above handles.
                frm.BUTH03.PerformClick()
                ' 6 and 7 are the DialogResult values Yes and No, so intRESP carries the button
                ' pressed.
                Assert.That(intRESP, [Is].EqualTo(If(strKNOPF = "BUTH03", 7, 6)), String.Join(" / ", Meldungen.Concat(Fehler)))
                Assert.That(Lesen(strFIL, "SELECT * FROM tblKennwort WHERE KWNAME = 'meier'").Rows.Count, [Is].EqualTo(If(strKNOPF = "BUTH03", 1, 0)))
            Next
            Assert.That(lstKNOEPFE, [Is].EqualTo({"Bitte bestätigen!|20107 - 5|J A,NEIN", "Bitte bestätigen!|20107 - 5|J A,NEIN"}))
            Assert.That(Warten(Function() smtp.Mails.Count > 0, 10), "keine Mail")
            ' A condition that never holds acts as a fixed pause, giving a second, unwanted mail
            ' time to arrive before the count is checked.
            Warten(Function() False, 1)
            Assert.That(smtp.Mails.Count, [Is].EqualTo(1))
            Dim strMAIL As String = smtp.Mails(0)
            ' The subject counts the mail as 1/1 and names the logged-in user.
            Assert.That(strMAIL, Does.Contain("Subject: QUISY Time - Fehlermeldung 1/1 (admin)").And.Contain("To: service@helpdesk.example"))
            ' The body follows the first 'base64' marker; decoded as UTF-8 it must hold the
            ' message text.
            Assert.That(Text.Encoding.UTF8.GetString(Convert.FromBase64String(strMAIL.Substring(strMAIL.IndexOf("base64") + 6))),
                        Does.Contain("Soll der Benutzername wirklich gelöscht werden?"))
        End Using
    End Sub

    <Test>
    Public Sub Druckvorschau_zeigt_Zeilen_und_Variablen_des_Berichts()
        AdminAnmelden(strFIL)
        ' FIL: Mandantenliste über DRUCKEN in frm20110
        Menue().tsMANDANT.PerformClick()
        Application.OpenForms.OfType(Of frm20110_Mandanten).Single().BUTH04.PerformClick()
        Dim frm As frmPREVIEW = Application.OpenForms.OfType(Of frmPREVIEW).Single()
        ' The preview's first child control holds the rendered text: the row count, the data rows
        ' and the report variables.
        Dim strTEXT As String = frm.LLPreview.Controls(0).Text
        Assert.That(strTEXT, Does.Contain("Tabelle QSYPRINT: 2 Zeilen").And.Contain("2    | Linde AG").And.Contain("QTMAND = Krone GmbH").And.
                    Contain("QTSTORT = Berlin").And.Contain("QTUSER = Krone GmbH · Hauptstr. 1 · 12345 · Berlin DE"), String.Join(" / ", Fehler.Concat(Meldungen)))
        ' This report file is read under the start-up path, while the attendance report below is
        ' read under the test directory.
        Assert.That(File.ReadAllText(Path.Combine(Application.StartupPath, "REPORTS", "20110A.txt")), Does.Contain("Linde AG"))
        ' TMP: Anwesenheitsliste, wie frm40140 (DRUCKEN) sie übergibt
        Lesen(Path.Combine(Application.StartupPath, "QTMTMP10.accdb"), "INSERT INTO ttmpAnwesendTag (ATPNNR, ATPNNAME, ATTYP, ATSZ1, ATDATTX, ATDATUM) " &
              "VALUES ('1002', 'Weber, Max', 'A', '07:30', '18.12.2026', 20261218), ('1001', 'Bergmann, Anna', 'U', '', '18.12.2026', 20261218)")
        ' The attendance preview takes its report number, design flag, query and three parameter
        ' lines from these globals.
        strPcREPNR = "40140A"
        bolPcREPDESIGN = False
        ' The query sorts by ATPNNR, so 1001 comes before 1002 although 1002 was inserted first;
        ' the IndexOf check relies on this.
        strPcSQLDRU = "SELECT ttmpAnwesendTag.*, ttmpAnwesendTag.ATPNNR FROM(ttmpAnwesendTag) ORDER BY ttmpAnwesendTag.ATPNNR;"
        strPcDRUPARA1 = "Tagesdatum: 18.12.2026"
        strPcDRUPARA2 = "Abteilung: %"
        strPcDRUPARA3 = "Kostenstelle: %"
        Dim frmTMP As New frmPREVIEW_TMP
        frmTMP.Show()
        strTEXT = frmTMP.LLPreview.Controls(0).Text
        Assert.That(strTEXT, Does.Contain("Tabelle QSYPRINT: 2 Zeilen").And.Contain("QTPARA1 = Tagesdatum: 18.12.2026").And.Contain("QTPARA3 = Kostenstelle: %"),
                    String.Join(" / ", Fehler.Concat(Meldungen)))
        ' GreaterThan(0) also proves the first name appears at all.
        Assert.That(strTEXT.IndexOf("Bergmann, Anna"), [Is].GreaterThan(0).And.LessThan(strTEXT.IndexOf("Weber, Max")))
        Assert.That(File.ReadAllText(Path.Combine(strDIR, "REPORTS", "40140A.txt")), Does.Contain("Weber, Max"))
    End Sub

    <Test>
    Public Sub Hilfe_zeigt_Datenbank_startet_Handbuch_Fernwartung_und_Mail_und_merkt_sich_die_Lage()
        AdminAnmelden(strFIL)
        Dim frm As New frm90100_Hilfe
        frm.Show()
        ' The label shows the database the administrator logged into.
        Assert.That(frm.lblBASEPATH.Text, [Is].EqualTo(strFIL))
        ' die zweite Schlüsseldatei bringt keinen Lizenzschlüssel (strLCKEY199): der Hinweis, wie man ihn beantragt
        Assert.That(frm.lbl01.Text, Does.StartWith("Ihre QUISY Time-Lizenz können Sie"))
        Dim strPDF As String = Path.Combine(Application.StartupPath, "QT_HANDBUCH.PDF") ' legt install.sh an
        ' From here on, Angezeigt is asserted for each target that a button opens.
        AnzeigeMitschreiben(strDIR)
        frm.butHANDBUCH.PerformClick()
        Assert.That(Angezeigt(strPDF), "Handbuch nicht geöffnet")
        frm.Button1.PerformClick()
        Assert.That(Angezeigt("mailto:service@helpdesk.example"), "E-Mail nicht geöffnet")
        Menue().BUTH06.PerformClick() ' Webseiten der Hauptauswahl: häufige Fragen, Grundschulung
        Assert.That(Angezeigt("https://zeiterfassung.example/haeufig-gestellte-fragen"), "Häufige Fragen nicht geöffnet")
        Menue().BUTH07.PerformClick()
        Assert.That(Angezeigt("https://zeiterfassung.example/grundschulung"), "Grundschulung nicht geöffnet")
        frm.butFERN.PerformClick()
        ' The remote-support program runs as its own process, so the test polls for it.
        Assert.That(Warten(Function() Programme("QSYSUP70.EXE").Count > 0), "QSYSUP70 nicht gestartet")
        ' A new location and size set before butENDE must reappear on a fresh help form, so
        ' closing the form stores its bounds.
        frm.Location = New Drawing.Point(40, 50)
        frm.Size = New Drawing.Size(700, 560)
        frm.butENDE.PerformClick()
        frm = New frm90100_Hilfe
        frm.Show()
        Assert.That(frm.Location, [Is].EqualTo(New Drawing.Point(40, 50)))
        Assert.That(frm.Size, [Is].EqualTo(New Drawing.Size(700, 560)))
    End Sub

    <Test>
    Public Sub Benutzerkonten_anlegen_aendern_loeschen_admin_bleibt()
        AdminAnmelden(strFIL)
        Menue().tsKENNWORT.PerformClick()
        Dim frm As frm20107_Kennwörter = Application.OpenForms.OfType(Of frm20107_Kennwörter).Single()
        frm.txtKWNAME.Text = "meier"
        frm.txtKWKENN.Text = "Sommer24"
        ' Each handler is registered before the button press that opens the search: value 2
        ' through butMANR picks the client, and value 1 through butSTO picks the location.
        For Each strWAHL In {"2", "1"}
            ImFenster(Of frmSUCHE)(Function(s)
                                       Klicken(s.dgv01, strWAHL)
                                       Return True
                                   End Function)
            If strWAHL = "2" Then frm.butMANR.PerformClick() Else frm.butSTO.PerformClick()
        Next
        Assert.That({frm.txtMANR.Text, frm.txtMATX.Text, frm.txtSTONR.Text, frm.txtSTOTX.Text}, [Is].EqualTo({"2", "Linde AG", "1", "Berlin"}))
        frm.BUTH02.PerformClick()
        Assert.That(Lesen(strFIL, "SELECT KWKENN, KWMANR, KWSTORT FROM tblKennwort WHERE KWNAME = 'meier'").Rows(0).ItemArray, [Is].EqualTo({"Sommer24", "2", "1"}),
                    String.Join(" / ", Fehler.Concat(Meldungen)))
        ' After saving, a parameter row must exist for client 2, location 1.
        Assert.That(Lesen(strFIL, "SELECT * FROM tblParameter WHERE PFMANR = '2' AND PFSTORT = '1'").Rows.Count, [Is].EqualTo(1))
        ' The grid shows the user name in column 0 and the client name in column 3.
        Assert.That(frm.dgv01.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "/" & r.Cells(3).Value), [Is].EqualTo({"admin/Krone GmbH", "meier/Linde AG"}))
        ' The session's client stays 1 although the new user belongs to client 2.
        Assert.That(strPcMANR, [Is].EqualTo("1"))
        ' ändern
        Klicken(frm.dgv01, "meier", "OnCellClick")
        frm.txtKWKENN.Text = "Herbst25"
        frm.BUTH02.PerformClick()
        Assert.That(Lesen(strFIL, "SELECT KWKENN FROM tblKennwort WHERE KWNAME = 'meier'").Rows(0)(0), [Is].EqualTo("Herbst25"))
        ' admin lässt sich nicht löschen, meier nach Rückfrage schon
        Klicken(frm.dgv01, "admin", "OnCellClick")
        ' Deleting admin is refused with a message and no confirmation prompt.
        frm.BUTH03.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Der Benutzername  admin  kann nicht gelöscht werden!"))
        Klicken(frm.dgv01, "meier", "OnCellClick")
        ' The queued Yes answers the confirmation prompt that this delete shows.
        Antworten.Enqueue(DialogResult.Yes)
        frm.BUTH03.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Möchten Sie wirklich löschen?"))
        Assert.That(Lesen(strFIL, "SELECT KWNAME FROM tblKennwort").Rows.Cast(Of DataRow).Select(Function(r) r(0)), [Is].EqualTo({"admin"}))
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(1))
        ' The deletion is logged to QT_PROTOKOLL.TXT in the test directory.
        Assert.That(File.ReadAllText(Path.Combine(strDIR, "QT_PROTOKOLL.TXT")), Does.Contain("Der Benutzername  meier  wurde gelöscht!"))
    End Sub
End Class
