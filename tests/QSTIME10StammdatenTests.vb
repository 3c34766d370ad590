' Drives the master-data forms of QSTIME10 through their buttons and grid clicks, then checks each
' outcome three ways: rows read back from the database file, the texts collected in Meldungen
' (with Fehler added through Berichtet), and the text of the print preview. Vorbereiten creates a
' fresh instance and logs in as admin before every test, and Aufraeumen closes it afterwards, so
' each test starts from the same seeded data, such as mandants 1 and 2 and location 1. Small
' helpers turn query results and grid columns into string arrays so that assertions compare plain
' arrays. Dialogs that would stop the click are answered in advance: with a queued DialogResult,
' with a callback handed to ImFenster before the opening click, or with a timer.
Imports QSTIME10

''' <summary>
''' QSTIME10 hinter der Lizenzprüfung, als admin angemeldet: Stammdaten aus dem Hauptmenü (Mandanten, Standorte,
''' Feiertage, Abteilungen, Kostenstellen, Aufträge, Stempeluhren, Zugriffsrechte, Einstellungen), Ergebnis aus der
''' Datenbank und aus der Druckvorschau (ListLabel-Platzhalter) gelesen.
''' </summary>
<TestFixture>
Public Class QSTIME10StammdatenTests
    ''' <summary>
    ''' Directory returned by QSTIME10Neu for this test's instance; the mandant test also uses it as
    ''' the expected export folder.
    ''' </summary>
    Private strDIR As String
    ''' <summary>
    ''' Database file inside strDIR. Every Werte query and every direct Lesen statement targets it,
    ''' so the tests read the same file the forms write.
    ''' </summary>
    Private strFIL As String

    <SetUp>
    Public Sub Vorbereiten()
        ' QSTIME10Neu must run first because strFIL is built from the directory it returns.
        strDIR = QSTIME10Neu()
        intRESP = 0
        strFIL = Path.Combine(strDIR, "QTMFIL10.accdb")
        ' Meldungen is cleared after login so that messages raised during startup do not break the
        ' tests that compare Meldungen with an exact array.
        AdminAnmelden(strFIL)
        Meldungen.Clear()
    End Sub

    <TearDown>
    Public Sub Aufraeumen()
        QSTIME10Schliessen()
    End Sub

    Private Function Offen(Of T As Form)() As T
        ' Single throws when no form of type T is open or when several are, so every call also
        ' checks that exactly one instance is showing.
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    Private Function Werte(strSQL As String, ParamArray parameter() As Object) As String()
        ' Each row becomes its column values joined with "|" in select order; for example, mandant
        ' 3 reads back as "3|Tanne KG|4711|815", and boolean columns appear as "True" or "False".
        ' Parameters are passed on for the "?" placeholders used in the SQL.
        Return Lesen(strFIL, strSQL, parameter).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v)))).ToArray()
    End Function

    Private Function Spalte0(dgv As DataGridView) As String()
        ' Skips the grid's new-row placeholder so that an editable grid adds no empty trailing
        ' entry; the first cell's value is converted with Convert.ToString.
        Return dgv.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value)).ToArray()
    End Function

    Private Function Vorschau() As String
        ' Reads the first child control of LLPreview on the single open preview form; the tests
        ' search this text for "Tabelle QSYPRINT: n Zeilen" to count the printed rows.
        Return Offen(Of frmPREVIEW)().LLPreview.Controls(0).Text
    End Function

    Private Function Berichtet() As String
        ' Used as the assertion message, so a failing check shows Fehler first and then Meldungen,
        ' separated by " / ".
        Return String.Join(" / ", Fehler.Concat(Meldungen))
    End Function

    ''' <summary>Antwortet im nächsten Meldungsfenster (frmMESSAGE) mit J A.</summary>
    Private Sub JaImMeldungsfenster()
        ImFenster(Of frmMESSAGE)(Function(m)
                                     ' While the message form's Timer1 is still enabled, the
                                     ' callback returns False and does not click; it answers with
                                     ' BUTH02 only once the timer has stopped, and True reports
                                     ' the window as handled.
                                     If m.Timer1.Enabled Then Return False
                                     m.BUTH02.PerformClick()
                                     Return True
                                 End Function)
    End Sub

    ''' <summary>Wählt im Suchdialog die Zeile, deren erste Spalte strWERT hat.</summary>
    Private Sub ImSuchdialog(strWERT As String)
        ImFenster(Of frmSUCHE)(Function(f)
                                   ' The tests always register this before clicking the button
                                   ' that opens the search, so the answer is in place by the time
                                   ' the dialog appears.
                                   Klicken(f.dgv01, strWERT)
                                   Return True
                               End Function)
    End Sub

    <Test>
    Public Sub Mandanten_anlegen_aendern_Exportordner_drucken_loeschen()
        ' The seed holds mandants 1 and 2, so the grid starts with those two numbers.
        Menue().tsMANDANT.PerformClick()
        Dim frm = Offen(Of frm20110_Mandanten)()
        Assert.That(Spalte0(frm.dgv01), [Is].EqualTo({"1", "2"}))
        ' Saving with an empty mandant number reports the missing number and writes nothing.
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie zunächst eine Mandantennummer ein!"}))
        frm.txtMNNR.Text = "3"
        frm.txtMNBEZ.Text = "Tanne KG"
        frm.txtMABERATER.Text = "4711"
        frm.txtMAMANDANT.Text = "815"
        frm.BUTH02.PerformClick()
        ' Saving a new mandant also raises a reminder to enter its settings, which is checked
        ' together with the stored row.
        Assert.That(Meldung("Bitte unbedingt die Einstellungen eingeben!"), Berichtet())
        Assert.That(Werte("SELECT MANR, MABEZ, MABERATER, MAMANDANT FROM tblMandant WHERE MANR = '3'"), [Is].EqualTo({"3|Tanne KG|4711|815"}))
        ' ändern, Exportordner über den Ordnerdialog
        Klicken(frm.dgv01, "3", "OnCellClick")
        ' The cell click loads the selected row back into the text boxes.
        Assert.That(frm.txtMNBEZ.Text, [Is].EqualTo("Tanne KG"))
        frm.txtMNBEZ.Text = "Tanne & Söhne KG"
        ' The path is preset so that accepting the dialog unchanged returns strDIR.
        frm.FolderBrowserDialog1.SelectedPath = strDIR
        ' The folder dialog does not return control until it closes, so the timer must already be
        ' running before butPFAD is clicked. Every 200 ms it looks for the first visible open form
        ' whose type lies outside a QSTIME10 namespace.
        Dim tim As New Timer With {.Interval = 200}
        AddHandler tim.Tick, Sub()
                                 Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not f.GetType().Namespace.StartsWith("QSTIME10"))
                                 If dlg Is Nothing Then Return
                                 ' The timer disposes itself before clicking so that it accepts
                                 ' exactly one dialog.
                                 tim.Dispose()
                                 dlg.AcceptButton.PerformClick()
                             End Sub
        tim.Start()
        frm.butPFAD.PerformClick()
        ' The accepted path lands in txtMADAVORD and is saved to MADAVORD by the next BUTH02.
        Assert.That(frm.txtMADAVORD.Text, [Is].EqualTo(strDIR))
        frm.BUTH02.PerformClick()
        Assert.That(Werte("SELECT MABEZ, MADAVORD FROM tblMandant WHERE MANR = '3'"), [Is].EqualTo({"Tanne & Söhne KG|" & strDIR}), Berichtet())
        frm.BUTH04.PerformClick()
        ' Three printed rows means the two seeded mandants plus mandant 3, the last one with its
        ' changed name.
        Assert.That(Vorschau(), Does.Contain("Tabelle QSYPRINT: 3 Zeilen").And.Contain("Tanne & Söhne KG"), Berichtet())
        ' Closing the preview keeps later Offen(Of frmPREVIEW) calls from finding two windows.
        Offen(Of frmPREVIEW)().Close()
        ' löschen nach Rückfrage; eine Nummer, die es nicht gibt, löscht nichts und meldet keinen Fehler
        Meldungen.Clear()
        ' Each delete asks for confirmation, so a Yes is queued before every click. Number 9 gets
        ' the same prompt but deletes nothing and adds no error message.
        For Each strNR In {"3", "9"}
            frm.txtMNNR.Text = strNR
            Antworten.Enqueue(DialogResult.Yes)
            frm.BUTH03.PerformClick()
        Next
        Assert.That(Meldungen, [Is].EqualTo({"ACHTUNG! Alle Personalnummern dieses Mandanten werden ebenfalls gelöscht! Möchten Sie wirklich löschen?",
                                             "ACHTUNG! Alle Personalnummern dieses Mandanten werden ebenfalls gelöscht! Möchten Sie wirklich löschen?"}))
        ' Both the table and the grid are back to the seeded mandants.
        Assert.That(Werte("SELECT MANR FROM tblMandant ORDER BY MANR"), [Is].EqualTo({"1", "2"}))
        Assert.That(Spalte0(frm.dgv01), [Is].EqualTo({"1", "2"}))
    End Sub

    <Test>
    Public Sub Standorte_mit_Bundesland_aus_der_Suche_anlegen_aendern_drucken_loeschen()
        Menue().tsSTANDORT.PerformClick()
        Dim frm = Offen(Of frm20120_Standorte)()
        ' Location 1 is seeded as Berlin with state code BE; clicking its row fills both the code
        ' and the state text.
        Klicken(frm.dgv01, "1", "OnCellClick")
        Assert.That({frm.txtSONR.Text, frm.txtSOBEZ.Text, frm.txtBULA.Text, frm.txtBULATX.Text}, [Is].EqualTo({"1", "Berlin", "BE", "Berlin"}))
        ' Clearing the number makes the next save report the missing location number.
        frm.txtSONR.Text = ""
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie zunächst eine Standortnummer ein!"}))
        frm.txtSONR.Text = "2"
        frm.txtSOBEZ.Text = "München"
        ' Picking "BY" in the search fills both the code and the state name "Bayern".
        ImSuchdialog("BY")
        frm.butBULA.PerformClick()
        Assert.That({frm.txtBULA.Text, frm.txtBULATX.Text}, [Is].EqualTo({"BY", "Bayern"}), Berichtet())
        frm.BUTH02.PerformClick()
        ' Last() is used because the missing-number message from before is still in Meldungen.
        Assert.That(Meldungen.Last(), [Is].EqualTo("Bitte unbedingt die Einstellungen eingeben!"))
        Klicken(frm.dgv01, "2", "OnCellClick")
        frm.txtSOBEZ.Text = "München-Süd"
        frm.BUTH02.PerformClick()
        ' SOBULA stores the state code, not its name.
        Assert.That(Werte("SELECT SONR, SOBEZ, SOBULA FROM tblStandort ORDER BY SONR"), [Is].EqualTo({"1|Berlin|BE", "2|München-Süd|BY"}), Berichtet())
        frm.BUTH04.PerformClick()
        Assert.That(Vorschau(), Does.Contain("Tabelle QSYPRINT: 2 Zeilen").And.Contain("München-Süd"), Berichtet())
        Offen(Of frmPREVIEW)().Close()
        Meldungen.Clear()
        For Each strNR In {"2", "9"}
            frm.txtSONR.Text = strNR
            Antworten.Enqueue(DialogResult.Yes)
            frm.BUTH03.PerformClick()
        Next
        ' Both deletes, including the unknown 9, show the personnel warning prompt, yet only
        ' location 2 is removed.
        Assert.That(Meldungen.Count, [Is].EqualTo(2), Berichtet())
        Assert.That(Meldungen, Has.All.StartsWith("ACHTUNG! Alle Personalnummern dieses Standortes"))
        Assert.That(Werte("SELECT SONR FROM tblStandort"), [Is].EqualTo({"1"}))
    End Sub

    <Test>
    Public Sub Feiertage_des_Jahres_neu_anlegen_blaettern_speichern_loeschen_drucken()
        ' Standort in Bayern: beim Anmelden gelesen
        Lesen(strFIL, "UPDATE tblStandort SET SOBULA = 'BY'")
        ' A holiday for mandant 2 checks that rebuilding mandant 1's year leaves other mandants
        ' untouched.
        Lesen(strFIL, "INSERT INTO tblFeiertage (FTMANR, FTSTORT, FTDATLNG, FTDATUM, FTBEZ) VALUES ('2', '1', 20260615, '2026-06-15 00:00:00', 'Firmenjubiläum Linde')")
        ' ToList copies the collection first, because disposing a form removes it from OpenForms
        ' during the loop.
        For Each frmX In Application.OpenForms.Cast(Of Form).ToList()
            frmX.Dispose()
        Next
        QSTIME10NeuerProzess()
        QSTIME10Anmelden("admin", "Start12")
        Meldungen.Clear()
        Menue().tsFEIERTAGE.PerformClick()
        Dim frm = Offen(Of frm20130_Feiertage)()
        frm.txtJAHR.Text = "2026"
        ' NEU (BUTH05) asks for confirmation in frmMESSAGE, so the answer is registered before the
        ' click.
        JaImMeldungsfenster()
        frm.BUTH05.PerformClick()
        ' These are the 14 Bavarian holidays for 2026, with FTDATLNG as yyyymmdd. Easter Sunday
        ' falls on 0405, Good Friday two days earlier on 0403, Ascension 39 days after Easter on
        ' 0514, Whit Sunday after 49 days on 0524, and Corpus Christi after 60 days on 0604.
        Assert.That(Werte("SELECT FTDATLNG || ' ' || FTBEZ FROM tblFeiertage WHERE FTMANR = '1' AND FTSTORT = '1' ORDER BY FTDATLNG"), [Is].EqualTo({
            "20260101 Neujahr", "20260106 Hl. Drei Könige", "20260403 Karfreitag", "20260405 Ostersonntag", "20260406 Ostermontag",
            "20260501 Maifeiertag", "20260514 Christi Himmelfahrt", "20260524 Pfingstsonntag", "20260525 Pfingstmontag", "20260604 Fronleichnam",
            "20261003 Tag der deutschen Einheit", "20261101 Allerheiligen", "20261225 1. Weihnachtstag", "20261226 2. Weihnachtstag"}), Berichtet())
        ' The failure message adds the row count of cDB.dtFTF to tell a grid problem apart from a
        ' data problem.
        Assert.That(Spalte0(frm.dgvFT).Length, [Is].EqualTo(14), "dtFTF " & cDB.dtFTF.Rows.Count)
        ' butPLUS moves to 2027, which has no holidays yet, so the grid is empty; butMINUS returns
        ' to 2026 with its 14 rows.
        frm.butPLUS.PerformClick()
        Assert.That({frm.txtJAHR.Text, CStr(Spalte0(frm.dgvFT).Length)}, [Is].EqualTo({"2027", "0"}))
        frm.butMINUS.PerformClick()
        Assert.That(Spalte0(frm.dgvFT).Length, [Is].EqualTo(14))
        ' einen Feiertag speichern, ändern, löschen
        For Each strBEZ In {"Heiligabend", "Heiligabend (halber Tag)"}
            ' Saving the same date twice overwrites the name instead of adding a second row.
            frm.txtDATUM.Text = "24.12.2026"
            frm.txtBEZ.Text = strBEZ
            frm.BUTH02.PerformClick()
        Next
        Assert.That(Werte("SELECT FTBEZ, strftime('%d.%m.%Y', FTDATUM) FROM tblFeiertage WHERE FTDATLNG = 20261224"), [Is].EqualTo({"Heiligabend (halber Tag)|24.12.2026"}), Berichtet())
        Assert.That(Spalte0(frm.dgvFT).Length, [Is].EqualTo(15))
        frm.BUTH04.PerformClick()
        ' The preview shows one row per holiday with its year and a weekday abbreviation; Corpus
        ' Christi 2026 falls on a Thursday ("Do").
        Assert.That(Vorschau(), Does.Contain("Tabelle QSYPRINT: 15 Zeilen").And.Contain("Fronleichnam").And.Contain("| 2026   | Do"), Berichtet())
        Offen(Of frmPREVIEW)().Close()
        frm.txtDATUM.Text = "24.12.2026"
        ' Deleting by date needs no confirmation: no answer is queued, and Meldungen is expected
        ' to stay empty.
        frm.BUTH03.PerformClick()
        Assert.That(Werte("SELECT FTBEZ FROM tblFeiertage WHERE FTDATLNG = 20261224"), [Is].Empty)
        ' And (not AndAlso) evaluates both sides: the label must be visible right after the
        ' delete, and then Warten must see it hidden within the limit of 5.
        Assert.That(frm.lbl98.Visible And Warten(Function() Not frm.lbl98.Visible, 5), "gelöscht-Anzeige")
        Assert.That(Spalte0(frm.dgvFT).Length, [Is].EqualTo(14))
        Assert.That(Meldungen, [Is].Empty, Berichtet())
        ' NEU baut das Jahr wieder aus den festen Tagen auf: Silvester fällt weg, der Tag des anderen Mandanten bleibt
        frm.txtDATUM.Text = "31.12.2026"
        frm.txtBEZ.Text = "Silvester"
        frm.BUTH02.PerformClick()
        JaImMeldungsfenster()
        frm.BUTH05.PerformClick()
        ' 15 rows are mandant 1's 14 rebuilt holidays plus the mandant-2 holiday; the Silvester
        ' row saved just before NEU is gone.
        Assert.That(Werte("SELECT count(*), sum(FTBEZ = 'Silvester') FROM tblFeiertage"), [Is].EqualTo({"15|0"}), Berichtet())
        ' ohne Datum: die Meldung des Speicherfehlers
        frm.txtDATUM.Text = ""
        frm.txtBEZ.Text = "Ohne Datum"
        ' With an empty date the save fails, and its single message mentions 'Date'; no row is
        ' written.
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen.Count, [Is].EqualTo(1), Berichtet())
        Assert.That(Meldungen(0), Does.Contain("'Date'"))
        Assert.That(Werte("SELECT FTBEZ FROM tblFeiertage WHERE FTBEZ = 'Ohne Datum'"), [Is].Empty)
        ' Hamburg hat den Reformationstag, Hessen Fronleichnam (2027: 31.10. und 27.05.)
        For Each strLAND In {"HH|20271031 Reformationstag", "HE|20270527 Fronleichnam"}
            Lesen(strFIL, "UPDATE tblStandort SET SOBULA = ?", strLAND.Split("|"c)(0))
            ' Entsorgen is applied to a copied list of the open forms, for the same reason as the
            ' earlier loop, before the program restarts with the new state.
            Application.OpenForms.Cast(Of Form).ToList().ForEach(AddressOf Entsorgen)
            QSTIME10NeuerProzess()
            QSTIME10Anmelden("admin", "Start12")
            Menue().tsFEIERTAGE.PerformClick()
            frm = Offen(Of frm20130_Feiertage)()
            frm.txtJAHR.Text = "2027"
            JaImMeldungsfenster()
            frm.BUTH05.PerformClick()
            ' Exactly one of the two dates may appear: HH gets October 31 but not Corpus Christi,
            ' and HE gets the reverse.
            Assert.That(Werte("SELECT FTDATLNG || ' ' || FTBEZ FROM tblFeiertage WHERE FTDATLNG IN (20271031, 20270527)"), [Is].EqualTo({strLAND.Split("|"c)(1)}), Berichtet())
        Next
    End Sub

    <Test>
    Public Sub Abteilungen_anlegen_aendern_drucken_und_loeschen_nur_ohne_Personal()
        ' One personnel row uses department 10 in mandant 1, the other department 20 in mandant 2,
        ' to test the delete guard per mandant.
        Lesen(strFIL, "INSERT INTO tblPersonal (PNMANR, PNSTORT, PNNR, PNNACH, PNABTL) VALUES ('1', '1', '1001', 'Bergmann', '10'), ('2', '1', '2001', 'Fremd', '20')")
        Menue().tsABTEILUNG.PerformClick()
        Dim frm = Offen(Of frm20140_Abteilungen)()
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie zunächst eine Abteilung ein!"}))
        ' The second "20" renames the existing department rather than adding one; new departments
        ' take mandant 1 and location 1 from the login.
        For Each a In {({"10", "Lager"}), ({"20", "Versand"}), ({"20", "Versand Nord"})}
            frm.txtABNR.Text = a(0)
            frm.txtABBEZ.Text = a(1)
            frm.BUTH02.PerformClick()
        Next
        Assert.That(Werte("SELECT ABMANR, ABSTORT, ABNR, ABBEZ FROM tblAbteilung ORDER BY ABNR"), [Is].EqualTo({"1|1|10|Lager", "1|1|20|Versand Nord"}), Berichtet())
        Assert.That(Spalte0(frm.dgv01), [Is].EqualTo({"10", "20"}))
        frm.BUTH04.PerformClick()
        Assert.That(Vorschau(), Does.Contain("Tabelle QSYPRINT: 2 Zeilen").And.Contain("Versand Nord"), Berichtet())
        Offen(Of frmPREVIEW)().Close()
        ' 10 hat noch Personal; 20 nur bei einem anderen Mandanten; 99 gibt es nicht
        Meldungen.Clear()
        For Each strNR In {"10", "20", "99"}
            ' Row 10 is clicked first each time, and its number is then replaced with the one to
            ' delete.
            Klicken(frm.dgv01, "10", "OnCellClick")
            frm.txtABNR.Text = strNR
            ' No answer is queued for 10 because that delete is refused with a warning and no
            ' question is asked.
            If strNR <> "10" Then Antworten.Enqueue(DialogResult.Yes)
            frm.BUTH03.PerformClick()
        Next
        ' 20 is deleted even though it is used in mandant 2, so the personnel check looks only at
        ' the current mandant; 99 asks, then deletes nothing.
        Assert.That(Meldungen, [Is].EqualTo({"ACHTUNG! Mindestens eine Personalnummer enthält noch die zu löschende Abteilung!",
                                             "Soll die Abteilung wirklich gelöscht werden?", "Soll die Abteilung wirklich gelöscht werden?"}))
        Assert.That(Werte("SELECT ABNR FROM tblAbteilung"), [Is].EqualTo({"10"}))
        Assert.That(Spalte0(frm.dgv01), [Is].EqualTo({"10"}))
    End Sub

    <Test>
    Public Sub Kostenstellen_anlegen_aendern_drucken_und_loeschen_nur_ohne_Personal()
        ' Cost center 100 is in use by a mandant-1 personnel row, so its delete is refused later.
        Lesen(strFIL, "INSERT INTO tblPersonal (PNMANR, PNSTORT, PNNR, PNNACH, PNKST) VALUES ('1', '1', '1001', 'Bergmann', '100')")
        Menue().tsKOSTENSTELLE.PerformClick()
        Dim frm = Offen(Of frm20150_Kostenstelle)()
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie zunächst eine Kostenstelle ein!"}))
        ' The second "200" renames the existing cost center, leaving two rows.
        For Each k In {({"100", "Verwaltung"}), ({"200", "Vertrieb"}), ({"200", "Vertrieb Süd"})}
            frm.txtKSNR.Text = k(0)
            frm.txtKSBEZ.Text = k(1)
            frm.BUTH02.PerformClick()
        Next
        Assert.That(Werte("SELECT KSMANR, KSSTORT, KSNR, KSBEZ FROM tblKostenstelle ORDER BY KSNR"), [Is].EqualTo({"1|1|100|Verwaltung", "1|1|200|Vertrieb Süd"}), Berichtet())
        frm.BUTH04.PerformClick()
        Assert.That(Vorschau(), Does.Contain("Tabelle QSYPRINT: 2 Zeilen").And.Contain("Vertrieb Süd"), Berichtet())
        Offen(Of frmPREVIEW)().Close()
        ' erst die benutzte 100 (abgelehnt), dann 200 und die unbekannte 999
        Meldungen.Clear()
        For Each strNR In {"100", "200", "999"}
            frm.txtKSNR.Text = strNR
            ' The refused 100 gets its warning without a question, so Yes is queued only for 200
            ' and 999.
            If strNR <> "100" Then Antworten.Enqueue(DialogResult.Yes)
            frm.BUTH03.PerformClick()
        Next
        Assert.That(Meldungen, [Is].EqualTo({"ACHTUNG! Mindestens eine Personalnummer enthält noch die zu löschende Kostenstelle!",
                                             "Soll die Kostenstelle wirklich gelöscht werden?", "Soll die Kostenstelle wirklich gelöscht werden?"}))
        Assert.That(Werte("SELECT KSNR FROM tblKostenstelle"), [Is].EqualTo({"100"}))
        Assert.That(Spalte0(frm.dgv01), [Is].EqualTo({"100"}))
    End Sub

    <Test>
    Public Sub Auftraege_neu_anlegen_erledigen_drucken_loeschen()
        Menue().tsAUFTRAG.PerformClick()
        Dim frm = Offen(Of frm20200_Aufträge)()
        ' BUTH05 clears the form, so the save that follows reports the missing order number.
        frm.BUTH05.PerformClick()
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie zunächst eine Auftragsnummer ein!"}))
        For Each a In {({"A-1", "Montage Halle 3", "01.12.2026"}), ({"A-2", "Wartung", "03.12.2026"})}
            ' Each order starts with BUTH05 so that no value from the previous order carries over.
            frm.BUTH05.PerformClick()
            frm.txtAUNR.Text = a(0)
            frm.txtAUBEZ.Text = a(1)
            frm.txtAUERFDAT.Text = a(2)
            frm.BUTH02.PerformClick()
        Next
        ' erledigt setzen
        Klicken(frm.dgv01, "A-1", "OnCellClick")
        ' The checkbox loads as unchecked for a new order.
        Assert.That({frm.txtAUBEZ.Text, frm.txtAUERFDAT.Text, CStr(frm.cbxERLEDIGT.Checked)}, [Is].EqualTo({"Montage Halle 3", "01.12.2026", "False"}))
        frm.cbxERLEDIGT.Checked = True
        frm.BUTH02.PerformClick()
        Assert.That(Werte("SELECT AUMANR, AUSTORT, AUNR, AUBEZ, strftime('%d.%m.%Y', AUERFDAT), AUERLEDIGT FROM tblAuftrag ORDER BY AUNR"),
                    [Is].EqualTo({"1|1|A-1|Montage Halle 3|01.12.2026|True", "1|1|A-2|Wartung|03.12.2026|False"}), Berichtet())
        frm.BUTH04.PerformClick()
        Assert.That(Vorschau(), Does.Contain("Tabelle QSYPRINT: 2 Zeilen").And.Contain("Montage Halle 3"), Berichtet())
        Offen(Of frmPREVIEW)().Close()
        For Each strNR In {"A-2", "A-9"}
            frm.txtAUNR.Text = strNR
            Antworten.Enqueue(DialogResult.Yes)
            frm.BUTH03.PerformClick()
        Next
        ' Skip(1) drops the missing-number message from the start of the test, which is never
        ' cleared.
        Assert.That(Meldungen.Skip(1), [Is].EqualTo({"Möchten Sie wirklich löschen?", "Möchten Sie wirklich löschen?"}), Berichtet())
        Assert.That(Werte("SELECT AUNR FROM tblAuftrag"), [Is].EqualTo({"A-1"}))
        Assert.That(Spalte0(frm.dgv01), [Is].EqualTo({"A-1"}))
    End Sub

    <Test>
    Public Sub Stempeluhren_anlegen_aendern_drucken_loeschen()
        Menue().tsSTEMPELUHR.PerformClick()
        Dim frm = Offen(Of frm20210_Stempeluhren)()
        frm.BUTH02.PerformClick()
        ' An empty clock number is reported and nothing is saved.
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie zunächst die Nummer der Stempeluhr ein!"}))
        ' Each entry gives the number, the name and the transaction type stored in SUTRANSTYP.
        For Each u In {({"U1", "Eingang", "2"}), ({"U2", "Lager", "1"})}
            frm.BUTH05.PerformClick()
            frm.txtSUNR.Text = u(0)
            frm.txtSUBEZ.Text = u(1)
            frm.txtTRANSTYP.Text = u(2)
            frm.BUTH02.PerformClick()
        Next
        Klicken(frm.dgv01, "U2", "OnCellClick")
        frm.txtSUBEZ.Text = "Lager alt"
        frm.cbxDEAKTIV.Checked = True
        frm.BUTH02.PerformClick()
        Assert.That(Werte("SELECT SUMANR, SUSTORT, SUNR, SUBEZ, SUDEAKTIV, SUTRANSTYP FROM tblStempeluhr ORDER BY SUNR"),
                    [Is].EqualTo({"1|1|U1|Eingang|False|2", "1|1|U2|Lager alt|True|1"}), Berichtet())
        Dim strTEXT As String = ""
        ' The preview text is captured inside the callback, which also closes the window, so
        ' strTEXT is filled once the print click has returned.
        ImFenster(Of frmPREVIEW)(Function(p)
                                     strTEXT = p.LLPreview.Controls(0).Text
                                     p.Close()
                                     Return True
                                 End Function)
        frm.BUTH04.PerformClick()
        Assert.That(strTEXT, Does.Contain("Tabelle QSYPRINT: 2 Zeilen").And.Contain("Lager alt"), Berichtet())
        For Each strNR In {"U2", "U9"}
            frm.txtSUNR.Text = strNR
            Antworten.Enqueue(DialogResult.Yes)
            frm.BUTH03.PerformClick()
        Next
        ' As in the order test, Skip(1) leaves out the earlier missing-number message.
        Assert.That(Meldungen.Skip(1), [Is].EqualTo({"Möchten Sie wirklich löschen?", "Möchten Sie wirklich löschen?"}), Berichtet())
        Assert.That(Werte("SELECT SUNR FROM tblStempeluhr"), [Is].EqualTo({"U1"}))
        Assert.That(Spalte0(frm.dgv01), [Is].EqualTo({"U1"}))
    End Sub

    <Test>
    Public Sub Zugriffsrecht_speichern_loeschen_und_im_Hauptmenue_verweigern()
        ' A second login is added whose rights are edited here and checked after logging in with
        ' it.
        Lesen(strFIL, "INSERT INTO tblKennwort (KWNAME, KWKENN, KWMANR, KWSTORT) VALUES ('meier', 'Sommer24', '1', '1')")
        ' Abteilungen ist schon offen, während admin die Rechte von meier bearbeitet
        Menue().tsABTEILUNG.PerformClick()
        ' This form stays open so the test can later show that admin's own rights still allow
        ' saving in it.
        Dim frmAB = Offen(Of frm20140_Abteilungen)()
        Menue().tsZUGRIFF.PerformClick()
        Dim frm = Offen(Of frm20190_Benutzerkonten)()
        ImSuchdialog("meier")
        frm.butUSER.PerformClick()
        Assert.That(frm.txtUSER.Text, [Is].EqualTo("meier"))
        ' A user alone is not enough; saving without a function reports that one must be chosen.
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte wählen Sie zunächst eine Funktion aus!"}))
        ' Abteilungen: gar nichts erlaubt; Kostenstellen: nur öffnen (danach wieder gelöscht)
        For Each strFUNK In {"Abteilungen", "Kostenstellen"}
            ImSuchdialog(strFUNK)
            frm.butFUNK.PerformClick()
            Assert.That(frm.txtFUNK.Text, [Is].EqualTo(strFUNK))
            ' Departments are saved with every flag unchecked, and cost centers with only chkOPEN.
            frm.chkOPEN.Checked = (strFUNK = "Kostenstellen")
            frm.BUTH02.PerformClick()
        Next
        ' ACOBJEKT holds the number in the matching form's class name (20140, 20150), and ACTYP is
        ' 2 for these user entries.
        Assert.That(Werte("SELECT ACTYP, ACNAME, ACOBJEKT, ACOFF, ACAEN, ACLOE, ACNEU, ACDRU FROM tblAccessControl ORDER BY ACOBJEKT"),
                    [Is].EqualTo({"2|meier|20140|False|False|False|False|False", "2|meier|20150|True|False|False|False|False"}), Berichtet())
        ' The grid shows the function name followed by the five flags as 0 or 1.
        Assert.That(frm.dgv01.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))),
                    [Is].EqualTo({"Abteilungen,0,0,0,0,0", "Kostenstellen,1,0,0,0,0"}))
        ' Clicking a row loads its flags back into the checkboxes.
        Klicken(frm.dgv01, "Kostenstellen", "OnCellClick")
        Assert.That({frm.txtFUNK.Text, CStr(frm.chkOPEN.Checked), CStr(frm.chkEDIT.Checked)}, [Is].EqualTo({"Kostenstellen", "True", "False"}))
        Antworten.Enqueue(DialogResult.Yes)
        ' After the confirmed delete only the departments entry remains, so the cost-center form
        ' has no entry for this user.
        frm.BUTH03.PerformClick()
        Assert.That(Werte("SELECT ACOBJEKT FROM tblAccessControl"), [Is].EqualTo({"20140"}))
        ' eine Funktion, die es nicht gibt, speichert nichts; ein Eintrag ohne Funktionsnamen erscheint nicht
        Lesen(strFIL, "INSERT INTO tblAccessControl (ACTYP, ACNAME, ACOBJEKT, ACOFF, ACAEN, ACLOE, ACNEU, ACDRU) VALUES (2, 'meier', 99999, 1, 1, 1, 1, 1)")
        ' "Kostenstelle" (singular) matches no function name, so the save is refused with the same
        ' message as an empty function.
        frm.txtFUNK.Text = "Kostenstelle"
        frm.chkOPEN.Checked = True
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Bitte wählen Sie zunächst eine Funktion aus!"))
        Assert.That(Werte("SELECT ACOBJEKT FROM tblAccessControl"), [Is].EqualTo({"20140", "99999"}))
        ' Reselecting the user reloads the grid, which omits the 99999 entry.
        ImSuchdialog("meier")
        frm.butUSER.PerformClick()
        Assert.That(frm.dgv01.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))),
                    [Is].EqualTo({"Abteilungen,0,0,0,0,0"}), Berichtet())
        ' The entry is removed so that the later name check sees only the second user's row.
        Lesen(strFIL, "DELETE FROM tblAccessControl WHERE ACOBJEKT = 99999")
        ' eigene Rechte nicht
        frm.txtUSER.Text = "admin"
        frm.txtFUNK.Text = "Abteilungen"
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Das Verwalten eigener Zugriffsrechte ist nicht möglich!"))
        Assert.That(Werte("SELECT ACNAME FROM tblAccessControl"), [Is].EqualTo({"meier"}))
        ' admin behält seine Rechte: die offene Abteilungsmaske legt an, das Menü öffnet sie
        Meldungen.Clear()
        frmAB.txtABNR.Text = "10"
        frmAB.txtABBEZ.Text = "Lager"
        frmAB.BUTH02.PerformClick()
        Assert.That(Werte("SELECT ABNR FROM tblAbteilung"), [Is].EqualTo({"10"}), Berichtet())
        ' After closing the old form, the menu must open a new one, which shows admin's access is
        ' unchanged.
        frmAB.Close()
        Menue().tsABTEILUNG.PerformClick()
        Assert.That(Application.OpenForms.OfType(Of frm20140_Abteilungen).Count, [Is].EqualTo(1), Berichtet())
        ' meier: Abteilungen verweigert, Kostenstellen offen
        For Each frmX In Application.OpenForms.Cast(Of Form).ToList()
            frmX.Dispose()
        Next
        QSTIME10NeuerProzess()
        QSTIME10Anmelden("meier", "Sommer24")
        Assert.That(strPcUSER, [Is].EqualTo("meier"))
        Meldungen.Clear()
        Menue().tsABTEILUNG.PerformClick()
        Menue().tsKOSTENSTELLE.PerformClick()
        ' Only one message appears: departments still have an entry with every flag False and are
        ' refused, while cost centers have no entry left and open.
        Assert.That(Meldungen, [Is].EqualTo({"Keine Berechtigung zum Öffnen!"}))
        Assert.That(Application.OpenForms.OfType(Of frm20140_Abteilungen).Count, [Is].EqualTo(0))
        Assert.That(Application.OpenForms.OfType(Of frm20150_Kostenstelle).Count, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Einstellungen_des_Mandanten_und_Standorts_speichern()
        Menue().tsEINSTELLUNG.PerformClick()
        Dim frm = Offen(Of frm20105_Einstellungen)()
        ' gelesen aus tblParameter (AdminAnmelden)
        Assert.That({CStr(frm.chkFREISA.Checked), CStr(frm.chkFREIMO.Checked), frm.txtPENR.Text, frm.txtBUNR.Text, frm.txtSMTP.Text, frm.txtEMUSR.Text, CStr(frm.chkEMSSL.Checked)},
                    [Is].EqualTo({"True", "False", "1", "1", "127.0.0.1", "zeit@krone.example", "True"}), Berichtet())
        ' Nine is outside the allowed 1 to 7 working days, so the save is refused.
        frm.txtSTDARBTAG.Text = "9"
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie die Arbeitstage je Woche (1 bis 7) ein!"}))
        frm.txtSTDARBTAG.Text = "4"
        frm.chkFREIFR.Checked = True
        frm.txtPENR.Text = "2000"
        frm.txtBUNR.Text = "500"
        frm.txtBILD.Text = "/tmp/hintergrund.png"
        frm.txtSMTP.Text = "mail.krone.example"
        frm.txtEMPORT.Text = "587"
        frm.txtEMUSR.Text = "zeit"
        frm.txtEMPWD.Text = "Geheim"
        frm.txtEMEIG.Text = "zeit@krone.example"
        frm.chkEMAUTH.Checked = True
        frm.chkEMSSL.Checked = False
        frm.chkSFTP.Checked = True
        frm.txtFTPADR.Text = "ftp.krone.example"
        frm.txtFTPUSR.Text = "krone"
        frm.txtFTPPWD.Text = "Ftp-Kennwort"
        frm.txtFTPSTO.Text = "/uhren"
        frm.txtFTPFPT.Text = "ssh-ed25519 255 abc"
        frm.txtEXPATH.Text = "/tmp/export"
        frm.BUTH02.PerformClick()
        ' Every field is written to the row of mandant 1 and location 1; the free-day flags come
        ' back as stored booleans.
        Assert.That(Werte("SELECT PFFREIMO, PFFREIFR, PFFREISA, PFFREISO, PFFREIFT, PFSTDARBTAG, PFPENR, PFBUNR, PFBILD, PFSMTP, PFEMPORT, PFEMUSR, PFEMPWD, " &
                          "PFEMEIG, PFEMAUTH, PFEMSSL, PFSFTP, PFFTPADR, PFFTPUSR, PFFTPPWD, PFFTPSTO, PFFTPFPT, PFEXPATH FROM tblParameter WHERE PFMANR = '1' AND PFSTORT = '1'"),
                    [Is].EqualTo({"False|True|True|True|True|4|2000|500|/tmp/hintergrund.png|mail.krone.example|587|zeit|Geheim|zeit@krone.example|True|False|True|ftp.krone.example|krone|" &
                                  "Ftp-Kennwort|/uhren|ssh-ed25519 255 abc|/tmp/export"}), Berichtet())
        ' was clsDB daraus liest
        frm.Close()
        ' And evaluates both calls; opening and finding the parameter row must both succeed before
        ' the t-fields are read.
        Assert.That(cDB.tPF_OPEN() And cDB.tPF_FIND())
        ' The values read through cDB match what the form saved, numbers included.
        Assert.That({cDB.tPFSMTP, cDB.tPFFTPADR, cDB.tPFEXPATH, CStr(cDB.tPFBUNR), CStr(cDB.tPFSTDARBTAG)}, [Is].EqualTo({"mail.krone.example", "ftp.krone.example", "/tmp/export", "500", "4"}))
        ' The parameter access opened above is closed once the values have been read.
        cDB.tPF_CLOSE()
    End Sub
End Class
