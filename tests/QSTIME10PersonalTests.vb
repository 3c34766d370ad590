' Drives the personnel part of QSTIME10 through its real forms, opened as from the main menu after
' an admin login, and checks the results both in the controls and directly in the Access file. A
' fresh program directory is created before each test and the program is closed after it. Helpers
' insert master data and staff rows with SQL, read single values back, and build failure texts
' from the collected errors and messages. Dialog answers are queued in Antworten, and window
' handlers are registered with ImFenster before the click that opens the window, so registration
' must come first. Values are compared as stored: clock times as HHMM integers, durations as
' hours.minutes decimals or as whole minutes.
Imports QSTIME10

''' <summary>
''' QSTIME10 hinter der Lizenzprüfung: Zeitmodelle, Wochentage eines Modells, Personalstamm mit Suche,
''' Personalkalender, Farbübersicht und Überstundenauszahlung – geöffnet wie aus dem Hauptmenü.
''' </summary>
<TestFixture>
Public Class QSTIME10PersonalTests
    ''' <summary>
    ''' Program directory of the current test, created anew by QSTIME10Neu in each setup; the
    ''' picture file of the image test is also written here.
    ''' </summary>
    Private strDIR As String
    ''' <summary>
    ''' Full path of QTMFIL10.accdb inside strDIR; every direct SQL read or write in these tests
    ''' goes to this file.
    ''' </summary>
    Private strFIL As String

    ''' <summary>
    ''' Runs before every test: a fresh directory, intRESP reset to 0, an admin login against the
    ''' new file, and an empty cDB.tPNNR so the personnel menu item starts without a selected person
    ''' unless a test sets one.
    ''' </summary>
    <SetUp>
    Public Sub Vorbereiten()
        strDIR = QSTIME10Neu()
        intRESP = 0
        strFIL = Path.Combine(strDIR, "QTMFIL10.accdb")
        AdminAnmelden(strFIL)
        cDB.tPNNR = ""
    End Sub

    ''' <summary>
    ''' Runs after every test, including a failed one, so the next setup never finds the program of
    ''' the previous test still open.
    ''' </summary>
    <TearDown>
    Public Sub Aufraeumen()
        QSTIME10Schliessen()
    End Sub

    ''' <summary>
    ''' Joins all collected errors, followed by all messages, with " / ". Assertions pass it as
    ''' their failure text, so a failed check shows what the program reported.
    ''' </summary>
    Private Function Alles() As String
        Return String.Join(" / ", Fehler.Concat(Meldungen))
    End Function

    ''' <summary>
    ''' Runs a query with positional ? parameters through Lesen and returns the first column of the
    ''' first row, or Nothing when no row comes back. Callers convert with CLng, CInt or CDbl, which
    ''' turn Nothing into 0.
    ''' </summary>
    Private Function Wert(strSQL As String, ParamArray werte() As Object) As Object
        Dim dt As DataTable = Lesen(strFIL, strSQL, werte)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>Die Standardinstanz (My.Forms) der Maske, wie sie das Programm selbst aufruft.</summary>
    Private Function Standardinstanz(Of T As Form)() As T
        ' Reads the non-public shared Forms property of the generated My.MyProject class in the
        ' program assembly, then the property named after the form type. This yields the same
        ' default instance that program code reaches through My.Forms.
        Dim objFORMS As Object = GetType(T).Assembly.GetType("QSTIME10.My.MyProject").
            GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Return CType(objFORMS.GetType().GetProperty(GetType(T).Name).GetValue(objFORMS), T)
    End Function

    ''' <summary>
    ''' Master data for mandant 1, location 1: department 10 "Lager", cost centre 100 "Verwaltung"
    ''' and time model 1 "Vollzeit". The selection dialogs and the expected texts in the personnel
    ''' tests depend on these numbers.
    ''' </summary>
    Private Sub Stammdaten()
        Lesen(strFIL, "INSERT INTO tblAbteilung (ABMANR, ABSTORT, ABNR, ABBEZ) VALUES ('1', '1', '10', 'Lager')")
        Lesen(strFIL, "INSERT INTO tblKostenstelle (KSMANR, KSSTORT, KSNR, KSBEZ) VALUES ('1', '1', '100', 'Verwaltung')")
        Lesen(strFIL, "INSERT INTO tblZeitmodell (ZMMANR, ZMSTORT, ZMNR, ZMBEZ) VALUES ('1', '1', '1', 'Vollzeit')")
    End Sub

    ''' <summary>
    ''' Inserts a complete, active staff row for mandant 1, location 1 using the Stammdaten numbers.
    ''' PNAKTIV -1 is Access's True, PNWOAZ 2400 is 40 hours in minutes (40 × 60), and the entry
    ''' date 2020-01-01 is what the form later shows as 01.01.2020.
    ''' </summary>
    Private Sub Mitarbeiter(strNR As String, strNACH As String, strVOR As String, Optional strZUSATZ As String = "")
        Lesen(strFIL, "INSERT INTO tblPersonal (PNMANR, PNSTORT, PNNR, PNAKTIV, PNANREDE, PNNACH, PNVOR, PNSTRASSE, PNPLZ, PNORT, PNABTL, PNKST, " &
              "PNGESCHLECHT, PNZMNR, PNURLTAGE, PNGEBURT, PNEIN1, PNWOAZ, PNFARBE, PNFONT) VALUES ('1', '1', ?, -1, 'Frau', ?, ?, 'Hauptstr. 1', " &
              "'50667', 'Köln', '10', '100', 'W', '1', 30, '1980-02-01 00:00:00', '2020-01-01 00:00:00', 2400, -65536, -1)", strNR, strNACH, strVOR)
    End Sub

    <Test>
    Public Sub Zeitmodelle_anlegen_aendern_drucken_und_loeschen()
        Menue().tsZEITMODELL.PerformClick()
        Dim frm As frm20160_Zeitmodelle = Application.OpenForms.OfType(Of frm20160_Zeitmodelle).Single()
        ' Saving right after opening, with no number entered, must only produce the prompt to
        ' enter a model.
        frm.BUTH02.PerformClick()
        Assert.That(Meldung("Bitte geben Sie zunächst eine Zeitmodell ein!"), Alles())
        ' Each model is started as a new entry with BUTH06 and saved with BUTH02; number,
        ' description and short name come from the array triple.
        For Each m In {({"10", "Vollzeit", "VZ"}), ({"20", "Teilzeit", "TZ"})}
            frm.BUTH06.PerformClick()
            frm.txtZMNR.Text = m(0)
            frm.txtZMBEZ.Text = m(1)
            frm.txtZMKURZ.Text = m(2)
            frm.BUTH02.PerformClick()
        Next
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(2), Alles())
        ' Selects the grid row holding "10" through the grid's OnCellClick, which loads that model
        ' into the fields. Saving then updates the existing row instead of adding one, so the grid
        ' keeps 2 rows.
        Klicken(frm.dgv01, "10", "OnCellClick")
        Assert.That(frm.txtZMBEZ.Text, [Is].EqualTo("Vollzeit"))
        frm.txtZMBEZ.Text = "Vollzeit 40 Std."
        frm.BUTH02.PerformClick()
        Assert.That(Wert("SELECT ZMBEZ FROM tblZeitmodell WHERE ZMNR = '10'"), [Is].EqualTo("Vollzeit 40 Std."))
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(2))

        ' Modell 10 hat einen Tag, Modell 20 nutzt ein Mitarbeiter
        Dim lngZM10 As Long = CLng(Wert("SELECT ZMLFDNR FROM tblZeitmodell WHERE ZMNR = '10'"))
        ' Adds one day row for model 10, keyed by its ZMLFDNR: day 1, ZTAZ 8.3 (08:30), work from
        ' 730 to 1630, and a type 2 break from 1200 to 1230 lasting 30. The print check looks for
        ' "MON", "08:30" and "12:30".
        Lesen(strFIL, "INSERT INTO tblZeitmodellTag (ZTZMLFD, ZTTAG, ZTAZ, ZTAANF, ZTAEND, ZTP1TYP, ZTP1ANF, ZTP1END, ZTP1GES) VALUES (?, 1, 8.3, 730, 1630, 2, 1200, 1230, 30)", lngZM10)
        ' A minimal staff row that uses model 20, so a later attempt to delete model 20 must be
        ' refused.
        Lesen(strFIL, "INSERT INTO tblPersonal (PNMANR, PNSTORT, PNNR, PNNACH, PNZMNR) VALUES ('1', '1', '1001', 'Bergmann', '20')")
        Klicken(frm.dgv01, "10", "OnCellClick")
        ' Reselecting model 10 reloads its hint, which now counts the single day row.
        Assert.That(frm.txtHINWEIS.Text, [Is].EqualTo("bisher 1 Tag in Details erfasst."))
        frm.BUTH04.PerformClick()
        Dim frmPR As frmPREVIEW = Application.OpenForms.OfType(Of frmPREVIEW).Single()
        ' The preview control's text lists the printed data: one QSYPRINT row for the one day,
        ' with the weekday and the formatted times.
        Dim strTEXT As String = frmPR.LLPreview.Controls(0).Text
        Assert.That(strTEXT, Does.Contain("Tabelle QSYPRINT: 1 Zeilen").And.Contain("MON").And.Contain("08:30").And.Contain("12:30"), Alles())
        frmPR.Close()
        ' Printing must not disturb the model list behind the preview.
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(2), "Liste nach dem Druck")

        ' Modell 20 ist belegt, Modell 10 (mit Tagen, ohne Mitarbeiter) lässt sich löschen
        Klicken(frm.dgv01, "20", "OnCellClick")
        frm.BUTH03.PerformClick()
        Assert.That(Meldung("Mindestens eine Personalnummer enthält noch das zu löschende Zeitmodell"), Alles())
        ' Clears the messages so the following negative check sees only what the second delete
        ' produces.
        Meldungen.Clear()
        Klicken(frm.dgv01, "10", "OnCellClick")
        ' The Yes is queued before the click because deleting asks for confirmation; model 10 has
        ' day rows but no staff, so it is removed.
        Antworten.Enqueue(DialogResult.Yes)
        frm.BUTH03.PerformClick()
        Assert.That(Meldung("Mindestens eine Personalnummer"), [Is].False, Alles())
        ' Only model 20 remains in the table, and the grid drops to one row.
        Assert.That(Lesen(strFIL, "SELECT ZMNR FROM tblZeitmodell").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))), [Is].EqualTo({"20"}))
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(1))
        ' eine eingetippte Nummer ohne Modell: nichts gelöscht, keine Fehlermeldung
        Meldungen.Clear()
        ' A number typed directly, without selecting a grid row, still leads to the confirmation
        ' question.
        frm.txtZMNR.Text = "99"
        Antworten.Enqueue(DialogResult.Yes)
        frm.BUTH03.PerformClick()
        ' The confirmation question must be the only message or error, so there is no failure
        ' report for the unknown number 99.
        Assert.That(Meldungen.Concat(Fehler), [Is].EqualTo({"Soll das Zeitmodell wirklich gelöscht werden?"}), Alles())
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(1))

        ' die höchste laufende Nummer eines gelöschten Modells (30, mit Tag) bekommt das nächste Modell (40) nicht
        For Each strNR In {"30", "40"}
            frm.BUTH06.PerformClick()
            frm.txtZMNR.Text = strNR
            frm.txtZMBEZ.Text = "Schicht " & strNR
            frm.BUTH02.PerformClick()
            ' For 40 the loop stops right after saving, so 40 gets no day row and stays.
            If strNR = "40" Then Exit For
            Lesen(strFIL, "INSERT INTO tblZeitmodellTag (ZTZMLFD, ZTTAG, ZTAZ) SELECT ZMLFDNR, 1, 8 FROM tblZeitmodell WHERE ZMNR = '30'")
            Klicken(frm.dgv01, "30", "OnCellClick")
            Antworten.Enqueue(DialogResult.Yes)
            frm.BUTH03.PerformClick()
        Next
        Klicken(frm.dgv01, "40", "OnCellClick")
        Assert.That(frm.txtHINWEIS.Text, [Is].EqualTo("bisher keine Details zum Zeitmodell erfasst!"), Alles())
    End Sub

    <Test>
    Public Sub Wochentage_pruefen_kopieren_speichern_und_beim_Verlassen_fragen()
        Lesen(strFIL, "INSERT INTO tblZeitmodell (ZMMANR, ZMSTORT, ZMNR, ZMBEZ) VALUES ('1', '1', '10', 'Vollzeit')")
        Dim lngZM As Long = CLng(Wert("SELECT ZMLFDNR FROM tblZeitmodell WHERE ZMNR = '10'"))
        ' Only day 7 is stored in advance: ZTAZ 4.15, 800 to 1215, and 5/10 in the ZTKAR columns.
        ' All other days start empty.
        Lesen(strFIL, "INSERT INTO tblZeitmodellTag (ZTZMLFD, ZTTAG, ZTAZ, ZTAANF, ZTAEND, ZTKARANF, ZTKAREND) VALUES (?, 7, 4.15, 800, 1215, 5, 10)", lngZM)
        Menue().tsZEITMODELL.PerformClick()
        Dim frm As frm20160_Zeitmodelle = Application.OpenForms.OfType(Of frm20160_Zeitmodelle).Single()
        ' Model 10 is selected before BUTH05 so that the week window opens for this model's days.
        Klicken(frm.dgv01, "10", "OnCellClick")
        Dim lstGELADEN As New List(Of String)
        ' Registered first, this handler runs once the week window opens from BUTH05 below. It
        ' records what was loaded and then edits Monday.
        ImFenster(Of frm20162_ZeitmodellWochen)(
            Function(w)
                ' Records day 7's loaded fields and Monday's target time with blanks and colons
                ' trimmed. The expected "04:15 08:00-12:15 5/10|" shows 4.15 as 04:15, 800 as
                ' 08:00, and an empty Monday field trimming to nothing.
                lstGELADEN.Add(w.txt7TAZ.Text & " " & w.txt7ANF.Text & "-" & w.txt7END.Text & " " & w.txt7KZA.Text & "/" & w.txt7KZE.Text & "|" & w.txt1TAZ.Text.Trim(" "c, ":"c))
                ' Montag 07:55-16:00 mit 00:30 Pause: 485 - 30 = 455 Minuten = 07:35 (über die volle Stunde gerechnet)
                w.txt1TAZ.Text = "07:35"
                w.txt1ANF.Text = "07:55"
                w.txt1END.Text = "16:00"
                w.cbx1P1TYP.Text = "2"
                w.txt1P1ANF.Text = "12:00"
                w.txt1P1END.Text = "12:30"
                w.txt1P1GES.Text = "30"
                ' Zeile 1 lässt sich nicht kopieren, Zeile 2 übernimmt Zeile 1
                w.txt1TAZ.Focus()
                ' Raises MouseEnter on the copy button through the non-public
                ' Control.OnMouseEnter, as a pointer would before the click, while focus stays in
                ' a row-1 field. Copying into row 1 has no source row and must be refused with a
                ' message.
                GetType(Control).GetMethod("OnMouseEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.BUTH03, {EventArgs.Empty})
                w.BUTH03.PerformClick()
                ' The same sequence with focus in row 2 copies Monday into Tuesday; the stored
                ' rows below prove both days hold 7.35, 755, 1600, type 2 and 30.
                w.txt2TAZ.Focus()
                GetType(Control).GetMethod("OnMouseEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.BUTH03, {EventArgs.Empty})
                w.BUTH03.PerformClick()
                ' BUTH02 saves all seven days before BUTH01 leaves the window.
                w.BUTH02.PerformClick()
                w.BUTH01.PerformClick()
                Return True
            End Function)
        frm.BUTH05.PerformClick()
        Assert.That(lstGELADEN, [Is].EqualTo({"04:15 08:00-12:15 5/10|"}), Alles())
        Assert.That(Meldung("Das Kopieren einer Zeile ist erst ab Zeile 2 möglich!"), Alles())
        Assert.That(Meldung("Bitte prüfen Sie Ihre Eingabe"), [Is].False, Alles())
        Dim dt As DataTable = Lesen(strFIL, "SELECT ZTTAG, ZTAZ, ZTAANF, ZTAEND, ZTP1TYP, ZTP1GES, ZTKARANF FROM tblZeitmodellTag WHERE ZTZMLFD = ? ORDER BY ZTTAG", lngZM)
        ' Saving writes a row for every day from 1 to 7, the empty ones included.
        Assert.That(dt.Rows.Count, [Is].EqualTo(7))
        For Each intTAG In {0, 1}
            ' Skip(1).Take(5) drops ZTTAG and ZTKARANF, leaving ZTAZ, ZTAANF, ZTAEND, ZTP1TYP and
            ' ZTP1GES. 07:35 is stored as 7.35 and 07:55 as 755.
            Assert.That(dt.Rows(intTAG).ItemArray.Skip(1).Take(5).Select(Function(o) CDbl(o)), [Is].EqualTo({7.35, 755, 1600, 2, 30}), "Tag " & (intTAG + 1))
        Next
        ' Day 7 keeps its prepared 4.15 and ZTKARANF 5, so saving leaves untouched days as they
        ' were.
        Assert.That(CDbl(dt.Rows(6)("ZTAZ")), [Is].EqualTo(4.15))
        Assert.That(CInt(dt.Rows(6)("ZTKARANF")), [Is].EqualTo(5))

        ' Falsche Eingabe: Soll 09:00 bei 07:55-16:00 ohne Pause
        Meldungen.Clear()
        ' Wednesday is row 3. From 07:55 to 16:00 with no break gives 485 minutes, or 08:05, so a
        ' target of 09:00 must be rejected on save.
        ImFenster(Of frm20162_ZeitmodellWochen)(
            Function(w)
                w.txt3TAZ.Text = "09:00"
                w.txt3ANF.Text = "07:55"
                w.txt3END.Text = "16:00"
                w.BUTH02.PerformClick()
                ' ungespeicherte Änderung: beim Verlassen fragen (J A)
                w.txt3TAZ.Focus()
                ' Sends a key-down for the digit 8 to the window through the non-public OnKeyDown
                ' while focus is in Wednesday's target field. The text then becomes 08:05, which
                ' matches the span.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, {New KeyEventArgs(Keys.D8)})
                w.txt3TAZ.Text = "08:05"
                ' Registered before BUTH01 so it answers the leave question. It returns False
                ' while the message's Timer1 is still running and clicks BUTH02 only after the
                ' timer has stopped.
                ImFenster(Of frmMESSAGE)(Function(m)
                                             If m.Timer1.Enabled Then Return False
                                             m.BUTH02.PerformClick()
                                             Return True
                                         End Function)
                w.BUTH01.PerformClick()
                Return True
            End Function)
        frm.BUTH05.PerformClick()
        Assert.That(Meldung("Bitte prüfen Sie Ihre Eingabe für Mittwoch!"), Alles())
        Assert.That(lngPcOBJNR, [Is].EqualTo(20160), "Meldungen der Zeitmodelle wieder unter ihrer Nummer")
        ' Wednesday holds 8.05 from the answered question, not the rejected 09:00.
        Assert.That(CDbl(Wert("SELECT ZTAZ FROM tblZeitmodellTag WHERE ZTZMLFD = ? AND ZTTAG = 3", lngZM)), [Is].EqualTo(8.05), Alles())
    End Sub

    <Test>
    Public Sub Personal_neu_ueber_Suche_mit_Auswahlen_speichern_protokollieren_und_loeschen()
        Stammdaten()
        Mitarbeiter("0815", "Weber", "Eva")
        ' Hauptmenü ohne gewählte Person: Suche, dort NEU
        Menue().tsPERSONAL.PerformClick()
        Dim frmSU As frm20175_PersonalSuch = Application.OpenForms.OfType(Of frm20175_PersonalSuch).Single()
        ' The search lists the one prepared person.
        Assert.That(frmSU.dgv01.Rows.Count, [Is].EqualTo(1), Alles())
        Antworten.Enqueue(DialogResult.Yes) ' neue Personalnummer anlegen?
        frmSU.BUTH02.PerformClick()
        Dim frm As frm20170_Personal = Application.OpenForms.OfType(Of frm20170_Personal).Single()
        ' Answering yes allocates number 1; afterwards PFPENR in tblParameter stands at 2.
        Assert.That(frm.txtNR.Text, [Is].EqualTo("1"), Alles())
        Assert.That(CInt(Wert("SELECT PFPENR FROM tblParameter")), [Is].EqualTo(2))
        ' Saving the new person without the required fields must be refused.
        frm.BUTH02.PerformClick()
        Assert.That(Meldung("Feldinhalt fehlt oder ist falsch!"), Alles())
        frm.BUTH06.PerformClick() ' Kalender ohne gewählte Person
        Dim frmKA As frm30100_Urlaubskalender = Application.OpenForms.OfType(Of frm30100_Urlaubskalender).Single()
        ' The calendar opened without a selected person shows only the prompt.
        Assert.That(frmKA.lblPERS.Text, [Is].EqualTo("Bitte wählen Sie zunächst im Personalstamm eine/n Mitarbeiter/in aus!"))
        frmKA.Close()
        ' butHERR sets the salutation stored as "Herr", and butM sets the gender stored as "M".
        frm.butHERR.PerformClick()
        frm.txtNACH.Text = "Bergmann"
        frm.txtVOR.Text = "Anna"
        frm.txtSTRASSE.Text = "Ringstr."
        frm.txtPLZ.Text = "50667"
        frm.txtORT.Text = "Köln"
        frm.butM.PerformClick()
        ' Each pair names the button that opens a frmSUCHE list and the row value to pick. The
        ' handler is registered before the click and selects that row, and the form then shows the
        ' looked-up text: 10 gives Lager, 100 Verwaltung, NL Niederlande and 1 Vollzeit.
        For Each f In {({"butABTL", "10"}), ({"butKST", "100"}), ({"Button1", "NL"}), ({"butZMNR", "1"})}
            Dim strWAHL As String = f(1)
            ImFenster(Of frmSUCHE)(Function(s)
                                       Klicken(s.dgv01, strWAHL)
                                       Return True
                                   End Function)
            CType(frm.Controls.Find(f(0), True)(0), Button).PerformClick()
        Next
        Assert.That({frm.txtABTL.Text, frm.txtKST.Text, frm.txtNAT.Text, frm.txtZMTEXT.Text}, [Is].EqualTo({"Lager", "Verwaltung", "Niederlande", "Vollzeit"}), Alles())
        frm.txtURLTAGE.Text = "30"
        ' 38:30 is stored in PNWOAZ as 38 × 60 + 30 = 2310 minutes. The entry date 01.04.2021
        ' reappears as PNURLANF 20210401, and PNAENDUSR holds the logged-in admin.
        frm.txtWOAZ.Text = "38:30"
        frm.txtGEBURT.Text = "01.02.1980"
        frm.txtEIN1.Text = "01.04.2021"
        frm.BUTH02.PerformClick()
        Dim dt As DataTable = Lesen(strFIL, "SELECT PNANREDE, PNNACH, PNABTL, PNKST, PNNAT, PNZMNR, PNGESCHLECHT, PNWOAZ, PNURLANF, PNAENDUSR FROM tblPersonal WHERE PNNR = '1'")
        Assert.That(dt.Rows.Count, [Is].EqualTo(1), Alles())
        Assert.That(dt.Rows(0).ItemArray.Select(Function(o) o.ToString), [Is].EqualTo({"Herr", "Bergmann", "10", "100", "NL", "1", "M", "2310", "20210401", "admin"}))

        ' Änderungen von Urlaubstagen und Zeitwert eines Urlaubstags werden protokolliert
        frm.txtURLTAGE.Text = "28"
        frm.txtZWURL.Text = "07:42"
        frm.BUTH02.PerformClick()
        Dim dtPD As DataTable = Lesen(strFIL, "SELECT PDPNNR, PDFELD, PDALT, PDNEU, PDUSER FROM tblProtokollDSGVO WHERE PDFELD IN ('Anzahl Urlaubstage', 'Zeitwert Urlaubstag Minuten') ORDER BY PDFELD")
        Assert.That(dtPD.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)), [Is].EqualTo({"1|Anzahl Urlaubstage|30|28|admin", "1|Zeitwert Urlaubstag Minuten|0|462|admin"}), Alles())

        ' Suchen (Filter) und Anzeigen der anderen Person, dann Löschen
        ImFenster(Of frm20175_PersonalSuch)(Function(s)
                                                s.txtSUCH.Text = "Web"
                                                If s.dgv01.Rows.Count <> 1 Then Return False
                                                Klicken(s.dgv01, "0815")
                                                Return True
                                            End Function)
        frm.BUTH05.PerformClick()
        Assert.That({frm.txtNR.Text, frm.txtNACH.Text, frm.txtZMNR.Text, frm.txtABTL.Text, frm.txtEIN1.Text}, [Is].EqualTo({"0815", "Weber", "1", "Lager", "01.01.2020"}), Alles())
        Assert.That(Meldung("Fehler"), [Is].False, Alles())
        ' Two yes answers are queued in order: the first confirms the delete, the second answers
        ' the follow-up notice.
        Antworten.Enqueue(DialogResult.Yes) ' wirklich löschen?
        Antworten.Enqueue(DialogResult.Yes) ' wurde gelöscht
        ' Closes the person search if it opens during the delete.
        ImFenster(Of frm20175_PersonalSuch)(Function(s)
                                                s.BUTH01.PerformClick()
                                                Return True
                                            End Function)
        frm.BUTH03.PerformClick()
        ' Only the new person 1 remains.
        Assert.That(Lesen(strFIL, "SELECT PNNR FROM tblPersonal").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))), [Is].EqualTo({"1"}), Alles())
    End Sub

    <Test>
    Public Sub Personal_mit_und_ohne_Zeitkonto_zweimal_speichern_laesst_den_Saldo()
        Stammdaten()
        Mitarbeiter("1001", "Bergmann", "Anna")
        Mitarbeiter("1002", "Weber", "Max")
        ' PNZKABDAT is the current year × 100 + 1, month 1 in yyyyMM form. 1001 has a balance of
        ' 600 minutes and a payout of 1.5 hours in PNUEAUS01.
        Lesen(strFIL, "UPDATE tblPersonal SET PNZKTO = -1, PNZKABDAT = ?, PNZKSALDO = 600, PNZKANF = 0, PNUEAUS01 = 1.5 WHERE PNNR = '1001'", Today.Year * 100 + 1)
        Lesen(strFIL, "UPDATE tblPersonal SET PNZKTO = 0, PNZKABDAT = 0, PNZKSALDO = 0 WHERE PNNR = '1002'")
        Mitarbeiter("1003", "Krause", "Eva")
        Lesen(strFIL, "UPDATE tblPersonal SET PNZKTO = -1, PNZKABDAT = ?, PNZKSALDO = -600, PNZKANF = 0 WHERE PNNR = '1003'", Today.Year * 100 + 1)
        ' 1001 is opened and saved twice to prove the displayed payout is not taken from the
        ' stored balance on saving. 1002 has no time account, and 1003 has a negative balance.
        For Each strNR In {"1001", "1001", "1002", "1003"}
            cDB.tPNNR = strNR
            Menue().tsPERSONAL.PerformClick()
            Dim frm As frm20170_Personal = Application.OpenForms.OfType(Of frm20170_Personal).Single()
            Assert.That({frm.txtNACH.Text, frm.txtZMNR.Text, frm.txtEIN1.Text}, [Is].EqualTo({If(strNR = "1001", "Bergmann", If(strNR = "1002", "Weber", "Krause")), "1", "01.01.2020"}), Alles())
            ' The display subtracts the month-1 payout: 600 − 1.5 × 60 = 510 minutes = 8:30, shown
            ' as " 008:30" with a blank in the sign position and three-digit hours.
            If strNR = "1001" Then Assert.That(frm.txtZKSALDO.Text, [Is].EqualTo(" 008:30"), "600 - 90 Minuten Auszahlung Januar")
            ' -600 minutes is 10 hours, shown with the minus in the sign position.
            If strNR = "1003" Then Assert.That(frm.txtZKSALDO.Text, [Is].EqualTo("-010:00"), "negativer Saldo")
            frm.BUTH02.PerformClick()
            frm.Close()
        Next
        Assert.That(Meldung("Fehler"), [Is].False, Alles())
        ' Stored balances stay at 600 and -600 after all the saves; 1002 records admin as its last
        ' changer, and no balance change is protocolled.
        Assert.That(CInt(Wert("SELECT PNZKSALDO FROM tblPersonal WHERE PNNR = '1001'")), [Is].EqualTo(600))
        Assert.That(CInt(Wert("SELECT PNZKSALDO FROM tblPersonal WHERE PNNR = '1003'")), [Is].EqualTo(-600))
        Assert.That(Lesen(strFIL, "SELECT PNAENDUSR FROM tblPersonal WHERE PNNR = '1002' AND PNAENDUSR = 'admin'").Rows.Count, [Is].EqualTo(1))
        Assert.That(Lesen(strFIL, "SELECT * FROM tblProtokollDSGVO WHERE PDFELD = 'Saldo Zeitkonto'").Rows.Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Personalkalender_Farben_und_Ueberstundenauszahlung_aus_dem_Personalstamm()
        Stammdaten()
        Mitarbeiter("1001", "Bergmann", "Anna")
        Mitarbeiter("1002", "Weber", "Max")
        ' PKDATUM is the year × 10000 + 305, month 3 day 5 in yyyyMMdd form: a sick day with a
        ' remark.
        Lesen(strFIL, "INSERT INTO tblPersonalKalender (PKMANR, PKSTORT, PKPNNR, PKDATUM, PKTYP, PKBEMERK) VALUES ('1', '1', '1001', ?, 'K', 'Grippe')", Today.Year * 10000 + 305)
        ' An application with status 1 for days 10 and 11 of month 8, which the calendar marks
        ' with "A".
        Lesen(strFIL, "INSERT INTO tblUrlaubsantrag (UAMANR, UASTORT, UAPNNR, UAVONDAT, UABISDAT, UASTATUS) VALUES ('1', '1', '1001', ?, ?, 1)",
              $"{Today.Year}-08-10 00:00:00", $"{Today.Year}-08-11 00:00:00")
        Lesen(strFIL, "UPDATE tblPersonal SET PNZKTO = -1, PNZKABDAT = ?, PNZKSALDO = 600, PNZKANF = 0 WHERE PNNR = '1001'", Today.Year * 100 + 1)
        cDB.tPNNR = "1001"
        Menue().tsPERSONAL.PerformClick()
        Dim frm As frm20170_Personal = Application.OpenForms.OfType(Of frm20170_Personal).Single()

        ' Personalkalender: Krankheitstag sehen, zwei Urlaubstage eintragen
        frm.BUTH06.PerformClick()
        Dim frmKA As frm30100_Urlaubskalender = Application.OpenForms.OfType(Of frm30100_Urlaubskalender).Single()
        Assert.That(frmKA.lblPERS.Text, Does.Contain("Bergmann, Anna"), Alles())
        ' Grid rows are months counted from 0, and cell indexes are days, so row 2 cell 5 is month
        ' 3 day 5, the K entry.
        Assert.That(frmKA.dgv01.Rows(2).Cells(5).Value, [Is].EqualTo("K"))
        frmKA.dgv01.ClearSelection()
        ' Row 6 cells 1 and 2 are month 7 days 1 and 2. BUTH04 writes a U with the remark for each
        ' selected cell, stored as yyyy0701 and yyyy0702.
        frmKA.dgv01.Rows(6).Cells(1).Selected = True
        frmKA.dgv01.Rows(6).Cells(2).Selected = True
        frmKA.txtBEMERK.Text = "Sommer"
        frmKA.BUTH04.PerformClick()
        Assert.That(Lesen(strFIL, "SELECT PKDATUM, PKTYP, PKBEMERK FROM tblPersonalKalender WHERE PKPNNR = '1001' AND PKTYP = 'U' ORDER BY PKDATUM").Rows.Cast(Of DataRow).
                    Select(Function(r) String.Join("|", r.ItemArray)), [Is].EqualTo({$"{Today.Year}0701|U|Sommer", $"{Today.Year}0702|U|Sommer"}), Alles())
        Assert.That(frmKA.dgv01.Rows(6).Cells(2).Value, [Is].EqualTo("U"))
        ' The open application shows in row 7 cells 10 and 11; day 12 lies outside it and stays
        ' empty.
        Assert.That({frmKA.dgv01.Rows(7).Cells(10).Value, frmKA.dgv01.Rows(7).Cells(11).Value, frmKA.dgv01.Rows(7).Cells(12).Value}, [Is].EqualTo({"A", "A", ""}), "offener Antrag")
        frmKA.dgv01.ClearSelection()
        ' Selects the K cell and deletes it after the queued yes. The deletion is protocolled with
        ' the day as PDBUCHDAT, K as the old value and an empty new value.
        frmKA.dgv01.Rows(2).Cells(5).Selected = True
        Antworten.Enqueue(DialogResult.Yes)
        frmKA.BUTH05.PerformClick()
        Assert.That(Lesen(strFIL, "SELECT * FROM tblPersonalKalender WHERE PKTYP = 'K'").Rows.Count, [Is].EqualTo(0), Alles())
        Assert.That(Lesen(strFIL, "SELECT PDFELD, PDALT, PDNEU FROM tblProtokollDSGVO WHERE PDBUCHDAT = ?", Today.Year * 10000 + 305).Rows.Cast(Of DataRow).
                    Select(Function(r) String.Join("|", r.ItemArray)), [Is].EqualTo({"Personalkalender|K|"}))
        frmKA.Close()

        ' Farben aller Mitarbeiter
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lblFARBE_ANZ, {EventArgs.Empty})
        Dim frmFA As frm20172_PersonalFarbe = Application.OpenForms.OfType(Of frm20172_PersonalFarbe).Single()
        Assert.That(frmFA.dgv01.Rows.Count, [Is].EqualTo(2), Alles())
        ' The first row's colour cell must be painted red from the stored PNFARBE.
        Assert.That(frmFA.dgv01.Rows(0).Cells(3).Style.BackColor.ToArgb, [Is].EqualTo(Drawing.Color.Red.ToArgb))
        frmFA.Close()

        ' Überstundenauszahlung März 2,5 Std.
        ' ein Feld ohne Zahl hält das Fenster offen, bis es berichtigt ist
        ImFenster(Of frm20173_PersonalUebAuszahlung)(Function(u)
                                                         u.txt03.Text = "2,5"
                                                         u.txt04.Text = ""
                                                         u.txt05.Text = ","
                                                         u.BUTH01.PerformClick()
                                                         If Not u.Visible Then Return True
                                                         u.txt05.Text = ""
                                                         u.BUTH01.PerformClick()
                                                         Return True
                                                     End Function)
        frm.butUEBAUS.PerformClick()
        Assert.That(Meldung("Bitte nur Zahlen eingeben."), Alles())
        ' Only month 3 is stored for 1001; the empty month 4 is saved as 0.
        Assert.That(Lesen(strFIL, "SELECT PNNR, PNUEAUS03, PNUEAUS04 FROM tblPersonal WHERE PNUEAUS03 > 0").Rows.Cast(Of DataRow).
                    Select(Function(r) String.Join("|", r.ItemArray)), [Is].EqualTo({"1001|2,5|0"}), Alles())
        ' die Maske hält danach, was gespeichert ist: der Saldo ohne die Auszahlung, beim zweiten Öffnen steht sie noch da
        Assert.That(frm.txtZKSALDO.Text, [Is].EqualTo(" 007:30"), "600 - 150 Minuten Auszahlung März")
        Dim strMAERZ As String = Nothing
        ' Reopening reads month 3 back as "2,5", and OK leaves it stored at 2.5.
        ImFenster(Of frm20173_PersonalUebAuszahlung)(Function(u)
                                                         strMAERZ = u.txt03.Text
                                                         u.BUTH01.PerformClick()
                                                         Return True
                                                     End Function)
        frm.butUEBAUS.PerformClick()
        Assert.That(strMAERZ, [Is].EqualTo("2,5"))
        Assert.That(Wert("SELECT PNUEAUS03 FROM tblPersonal WHERE PNNR = '1001'"), [Is].EqualTo(2.5), Alles())
    End Sub

    <Test>
    Public Sub Wochenarbeitszeit_aus_den_Modelltagen_mit_Minuten()
        ' beim Start, der die Auszahlungsfelder anlegt, rechnet DB_OPEN die Wochenarbeitszeit aus den Modelltagen neu
        Lesen(strFIL, "ALTER TABLE tblPersonal DROP COLUMN PNUEAUS12")
        Lesen(strFIL, "INSERT INTO tblZeitmodell (ZMMANR, ZMSTORT, ZMNR, ZMBEZ) VALUES ('1', '1', '7', 'Teilzeit')")
        Dim lngZM As Long = CLng(Wert("SELECT ZMLFDNR FROM tblZeitmodell WHERE ZMNR = '7'"))
        ' Days 1 to 5 at 7.45, that is 7 h 45 min each: 5 × 465 = 2325 minutes.
        For intTAG As Integer = 1 To 5
            Lesen(strFIL, "INSERT INTO tblZeitmodellTag (ZTZMLFD, ZTTAG, ZTAZ) VALUES (?, ?, 7.45)", lngZM, intTAG)
        Next
        ' Mandant 2 hat ein Modell derselben Nummer mit einem Tag zu 8 Stunden
        Lesen(strFIL, "INSERT INTO tblZeitmodell (ZMMANR, ZMSTORT, ZMNR, ZMBEZ) VALUES ('2', '1', '7', 'Aushilfe')")
        ' Uses the ZMLFDNR of the mandant-2 model for one day of 8 hours.
        Lesen(strFIL, "INSERT INTO tblZeitmodellTag (ZTZMLFD, ZTTAG, ZTAZ) SELECT ZMLFDNR, 1, 8 FROM tblZeitmodell WHERE ZMMANR = '2'")
        ' 1001 and 2001 both name model 7 but belong to different mandants; 1002 has no model at
        ' all.
        Lesen(strFIL, "INSERT INTO tblPersonal (PNMANR, PNSTORT, PNNR, PNAKTIV, PNNACH, PNZMNR) VALUES ('1', '1', '1001', -1, 'Bergmann', '7'), ('1', '1', '1002', -1, 'Weber', ''), ('2', '1', '2001', -1, 'Linde', '7')")
        ' Closing and reopening runs the upgrade. The expected values are 1001 = 2325, 1002 = 0
        ' and 2001 = 8 × 60 = 480, so mandant 1's days are not applied to mandant 2.
        cDB.DB_CLOSE()
        Assert.That(cDB.DB_OPEN(), Alles())
        Assert.That(Lesen(strFIL, "SELECT PNNR, PNWOAZ FROM tblPersonal ORDER BY PNNR").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)),
                    [Is].EqualTo({"1001|2325", "1002|0", "2001|480"}), Alles())
    End Sub

    <Test>
    Public Sub Personalsuche_aus_dem_Menue_und_fuer_Urlaubsantrag_und_Wochenplan()
        Stammdaten()
        Mitarbeiter("1001", "Bergmann", "Anna")
        Mitarbeiter("1002", "Weber", "Max")
        Menue().tsPERSONAL.PerformClick()
        Dim frmSU As frm20175_PersonalSuch = Application.OpenForms.OfType(Of frm20175_PersonalSuch).Single()
        Assert.That(frmSU.dgv01.Rows.Count, [Is].EqualTo(2), Alles())
        ' Typing filters the grid at once, and clicking a row opens the personnel form for that
        ' number.
        frmSU.txtSUCH.Text = "Web"
        Assert.That(frmSU.dgv01.Rows.Count, [Is].EqualTo(1))
        Klicken(frmSU.dgv01, "1002")
        Dim frm As frm20170_Personal = Application.OpenForms.OfType(Of frm20170_Personal).Single()
        Assert.That({frm.txtNR.Text, frm.txtNACH.Text}, [Is].EqualTo({"1002", "Weber"}), Alles())
        frm.Close()
        ' Aufrufer wie frm30300 und frm30115: modal, die Nummer kommt in cDB.tPNNR zurück, kein Personalstamm
        Dim lstNR As New List(Of String)
        ' For each caller value, "berg" must return 1001 through cDB.tPNNR and "xyz" an empty
        ' number; no personnel form may open.
        For Each strWOHER In {"URLAUBSANTRAG", "PEP_WOCHE"}
            For Each strSUCH In {"berg", "xyz"}
                Dim strS As String = strSUCH
                ' The handler types the filter and presses Enter through the non-public OnKeyDown.
                ' It clicks BUTH01 only if the window is still visible, that is, when Enter did
                ' not close it.
                ImFenster(Of frm20175_PersonalSuch)(Function(s)
                                                        s.txtSUCH.Text = strS
                                                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                                            Invoke(s.txtSUCH, {New KeyEventArgs(Keys.Enter)})
                                                        If s.Visible Then s.BUTH01.PerformClick()
                                                        Return True
                                                    End Function)
                ' Set before ShowDialog; the assertions below show that with these values the
                ' search returns the number instead of opening the personnel form.
                strPcWOHER = strWOHER
                Standardinstanz(Of frm20175_PersonalSuch)().ShowDialog()
                lstNR.Add(strWOHER & ":" & cDB.tPNNR)
            Next
        Next
        Assert.That(lstNR, [Is].EqualTo({"URLAUBSANTRAG:1001", "URLAUBSANTRAG:", "PEP_WOCHE:1001", "PEP_WOCHE:"}), Alles())
        ' The searches without a hit produce the prompt to pick a person.
        Assert.That(Meldung("Bitte wählen Sie zunächst eine/n Mitarbeiter/in aus!"), Alles())
        Assert.That(Application.OpenForms.OfType(Of frm20170_Personal).Any(), [Is].False)
    End Sub

    <Test>
    Public Sub Personal_Bild_Farbe_und_Zeitkonto_abschalten()
        Stammdaten()
        Mitarbeiter("1001", "Bergmann", "Anna")
        ' PNZKANF 120 is the start value whose change to 0 is checked in the protocol at the end.
        Lesen(strFIL, "UPDATE tblPersonal SET PNZKTO = -1, PNZKABDAT = ?, PNZKSALDO = 600, PNZKANF = 120 WHERE PNNR = '1001'", Today.Year * 100 + 1)
        Dim strBILD As String = Path.Combine(strDIR, "bergmann.png")
        ' A 20 × 30 picture; a height of 30 in pbxBILD shows that the file was loaded.
        Using bmp As New Drawing.Bitmap(20, 30)
            bmp.Save(strBILD, Drawing.Imaging.ImageFormat.Png)
        End Using
        cDB.tPNNR = "1001"
        Menue().tsPERSONAL.PerformClick()
        Dim frm As frm20170_Personal = Application.OpenForms.OfType(Of frm20170_Personal).Single()
        ' Lets Angezeigt check afterwards what the help button opened.
        AnzeigeMitschreiben(strDIR)
        frm.butHINW2.PerformClick() ' Hilfeseite zu den Urlaubstagen: die Webadresse geht an xdg-open
        Assert.That(Angezeigt("https://timeapp.example/haeufig-gestellte-fragen/"), "Hilfeseite nicht geöffnet")
        ' Bild und Planfarbe über ihre Dialoge (OK)
        frm.OpenFileDialog1.FileName = strBILD
        DialogBestaetigen()
        frm.butBILD.PerformClick()
        Assert.That(frm.txtPICPATH.Text, [Is].EqualTo(strBILD), Alles())
        Assert.That(frm.pbxBILD.Image.Height, [Is].EqualTo(30))
        ' The colour dialog is confirmed with OK after the label is set to blue, and the stored
        ' PNFARBE equals blue's ARGB value.
        frm.lblFARBE_ANZ.BackColor = Drawing.Color.Blue
        DialogBestaetigen()
        frm.butFARBE.PerformClick()
        ' Cancelling the font colour dialog leaves PNFONT at the -1 set by Mitarbeiter.
        DialogBestaetigen("Cancel") ' Schriftfarbe abgebrochen: bleibt
        frm.butFONT.PerformClick()
        ' Zeitkonto abschalten (J A)
        ImFenster(Of frmMESSAGE)(Function(m)
                                     If m.Timer1.Enabled Then Return False
                                     m.BUTH02.PerformClick()
                                     Return True
                                 End Function)
        ' Unchecking the time account and saving asks a question, answered by the handler above.
        ' Afterwards PNZKTO is False, and both the balance and the start value are 0.
        frm.chkZKKTO.Checked = False
        frm.BUTH02.PerformClick()
        Assert.That(Lesen(strFIL, "SELECT PNPICPATH, PNFARBE, PNFONT, PNZKTO, PNZKSALDO, PNZKANF FROM tblPersonal WHERE PNNR = '1001'").Rows(0).ItemArray.Select(Function(o) o.ToString),
                    [Is].EqualTo({strBILD, Drawing.Color.Blue.ToArgb.ToString, "-1", "False", "0", "0"}), Alles())
        ' The protocol must contain the switch from Ja to Nein and the start value change from 120
        ' to 0.
        Assert.That(Lesen(strFIL, "SELECT PDFELD, PDALT, PDNEU FROM tblProtokollDSGVO WHERE PDFELD LIKE 'Zeitkonto%' OR PDFELD = 'Anfangswert Zeitkonto'").Rows.Cast(Of DataRow).
                    Select(Function(r) String.Join("|", r.ItemArray)), Has.Member("Zeitkonto führen?|Ja|Nein").And.Member("Anfangswert Zeitkonto|120|0"), Alles())
    End Sub

    ''' <summary>Bestätigt den nächsten Standarddialog (Datei, Farbe) mit seinem OK- bzw. Öffnen-Knopf (oder strKNOPF), bis er zu ist.</summary>
    Private Sub DialogBestaetigen(Optional strKNOPF As String = "OK")
        ' A Forms timer ticks on the UI thread, so it keeps firing while the modal dialog runs its
        ' own message loop, and it can click inside that dialog.
        Dim tim As New Timer With {.Interval = 200}
        Dim frmDLG As Form = Nothing
        Dim intTICKS As Integer = 0
        AddHandler tim.Tick, Sub()
                                 ' Once a found dialog is no longer visible, the timer disposes
                                 ' itself and stops ticking.
                                 If frmDLG IsNot Nothing AndAlso Not frmDLG.Visible Then
                                     tim.Dispose()
                                     Return
                                 End If
                                 ' Looks for a visible form whose type name is DialogForm; until
                                 ' one appears, each tick returns early.
                                 frmDLG = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "DialogForm")
                                 If frmDLG Is Nothing Then Return
                                 ' erst nach 2 s klicken: Monos Dateidialog verklemmt sich, wenn er beim Schließen noch Vorschaubilder erzeugt
                                 intTICKS += 1
                                 ' 10 ticks × 200 ms = 2 s after the dialog is first seen.
                                 If intTICKS < 10 Then Return
                                 Dim lstKNOPF As New List(Of Button)
                                 ' Collects buttons recursively through all nested controls, since
                                 ' the dialog's buttons may sit inside containers.
                                 Dim subSAMMELN As Action(Of Control) = Sub(c)
                                                                            If TypeOf c Is Button Then lstKNOPF.Add(CType(c, Button))
                                                                            For Each k As Control In c.Controls
                                                                                subSAMMELN(k)
                                                                            Next
                                                                        End Sub
                                 subSAMMELN(frmDLG)
                                 ' Button texts are compared without the "&" mnemonic marker, and
                                 ' the first match for strKNOPF, "Öffnen" or "Open" is clicked. If
                                 ' none matches, nothing happens on this tick and the next tick
                                 ' tries again.
                                 lstKNOPF.FirstOrDefault(Function(b) {strKNOPF, "Öffnen", "Open"}.Contains(b.Text.Replace("&", "")))?.PerformClick()
                             End Sub
        tim.Start()
    End Sub
End Class
