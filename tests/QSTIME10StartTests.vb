' Drives the main time-recording program both inside the test process and as a separate process.
' Each test gets a fresh data directory. SetUp fills its database with one client, one location, a
' parameter row and the admin login. TearDown disposes the program's forms, kills wizard processes
' and clears the scripted-input variable, so no test leaks into the next. In-process tests log in
' through QSTIME10Anmelden and click through the selection form, queueing dialog answers in
' Antworten and reading dialog texts from Meldungen. Process tests pass their input through
' QST_EINGABEN and check the returned output, and Oeffnet is the shared helper that clicks a menu
' path and closes the form it opens from a timer.
Imports QSTIME10

''' <summary>Das Hauptprogramm QSTIME10: Anmeldung, Hauptauswahl, Beenden, Erinnerung an Urlaubsanträge.</summary>
<TestFixture>
Public Class QSTIME10StartTests
    ''' <summary>
    ''' Data directory created fresh for each test by QSTIME10Neu.
    ''' </summary>
    Private strDIR As String
    ''' <summary>
    ''' Path of the database inside strDIR; SetUp fills it and the tests query and change it through
    ''' Lesen.
    ''' </summary>
    Private strFIL As String

    <SetUp>
    Public Sub Vorbereiten()
        ' A new directory per test means rows inserted by one test never reach another.
        strDIR = QSTIME10Neu()
        strFIL = Path.Combine(strDIR, "QTMFIL10.accdb")
        ' was der Assistent (QSTFST10) anlegt: Mandant, Standort, Parameter und die Anmeldung admin
        Lesen(strFIL, "INSERT INTO tblMandant (MANR, MABEZ) VALUES ('1', 'Krone GmbH')")
        Lesen(strFIL, "INSERT INTO tblStandort (SONR, SOBEZ, SOBULA) VALUES ('1', 'Hamburg', 'HH')")
        ' Parameter row for client '1' and location '1', the same pair the admin login below
        ' refers to; the selection form's header in the first test is built from the client and
        ' location names inserted here.
        Lesen(strFIL, "INSERT INTO tblParameter (PFMANR, PFSTORT, PFPENR, PFSTDKAL, PFBUNR, PFINTVAL, PFFREISA, PFFREISO, PFFREIFT) " &
              "VALUES ('1', '1', 1, 1, 1, 5, -1, -1, -1)")
        ' The password tests rely on this exact spelling, since 'GEHEIM' differs from it only in
        ' case.
        Lesen(strFIL, "INSERT INTO tblKennwort (KWNAME, KWKENN, KWMANR, KWSTORT) VALUES ('admin', 'Geheim', '1', '1')")
    End Sub

    <TearDown>
    Public Sub Aufraeumen()
        ' ToList takes a snapshot because disposing a form removes it from OpenForms during the
        ' loop; forms of other assemblies, such as the test runner's, are left alone.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frm.GetType().Assembly Is GetType(frm10000_Kennwort).Assembly Then Entsorgen(frm)
        Next
        ' Wizard processes started by a test outlive it and would be counted by the next test's
        ' Programme check.
        For Each p In Programme("QSTFST10.EXE")
            p.Kill()
        Next
        ' Clearing the variable keeps the scripted input of one process test from steering a later
        ' start.
        Environment.SetEnvironmentVariable("QST_EINGABEN", Nothing)
        ' Lets pending window messages of the disposed forms be handled before the next test
        ' begins.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns Nothing when no selection form is open, which the wizard test asserts.
    ''' </summary>
    Private Function Auswahl() As frm10200_Auswahl
        Return Application.OpenForms.OfType(Of frm10200_Auswahl).FirstOrDefault()
    End Function

    <Test>
    Public Sub Anmeldung_aktualisiert_die_Datenbank_und_oeffnet_die_Hauptauswahl()
        Lesen(strFIL, "INSERT INTO tblZeitmodell (ZMMANR, ZMSTORT, ZMNR, ZMBEZ) VALUES ('1', '1', 'VZ', 'Vollzeit')")
        ' Five weekday rows of 8 hours each, attached to running number 1, the model inserted
        ' first; model TZ gets no day rows.
        Lesen(strFIL, "INSERT INTO tblZeitmodellTag (ZTZMLFD, ZTTAG, ZTAZ) VALUES (1, 1, 8), (1, 2, 8), (1, 3, 8), (1, 4, 8), (1, 5, 8)")
        Lesen(strFIL, "INSERT INTO tblZeitmodell (ZMMANR, ZMSTORT, ZMNR, ZMBEZ) VALUES ('1', '1', 'TZ', 'ohne Tage')")
        ' The three employees cover a model with day rows, a model without any and no model at
        ' all, which gives the three expected PNWOAZ values below.
        Lesen(strFIL, "INSERT INTO tblPersonal (PNMANR, PNSTORT, PNNR, PNAKTIV, PNNACH, PNZMNR) VALUES ('1', '1', '100', -1, 'Muster', 'VZ'), " &
              "('1', '1', '101', -1, 'Modell ohne Tage', 'TZ'), ('1', '1', '102', -1, 'ohne Modell', NULL)")
        ' If the login does not reach the selection form, the assertion's message lists the
        ' dialogs collected in Meldungen.
        Dim frm As frm10200_Auswahl = QSTIME10Anmelden("admin", "Geheim")
        Assert.That(frm, [Is].Not.Null, String.Join(" | ", Meldungen))
        ' The header is the client name, ' in ', a line break, then the location name.
        Assert.That(frm.lbl02.Text, [Is].EqualTo("Krone GmbH in " & vbCrLf & "Hamburg"))
        Assert.That(Application.OpenForms.OfType(Of frm10000_Kennwort).Any(), [Is].False)
        Assert.That(Meldungen, [Is].Empty)
        ' DB_OPEN: neue Tabellen und Felder, Sollzeit einmalig in Minuten
        Assert.That(Lesen(strFIL, "SELECT name FROM sqlite_master WHERE name = 'tblProtokollDSGVO'").Rows.Count, [Is].EqualTo(1))
        ' Worked example: VZ has five days of 8 hours, so 5 × 8 × 60 = 2400 minutes; the model
        ' without day rows and the employee without a model both give 0, in PNNR order 100, 101,
        ' 102.
        Assert.That(Lesen(strFIL, "SELECT PNWOAZ FROM tblPersonal ORDER BY PNNR").Rows.Cast(Of DataRow).Select(Function(r) r(0)), [Is].EqualTo({2400, 0, 0}))
        ' The query fails unless ATDATUM exists, so getting one result column confirms the
        ' temporary database in the program folder has that column.
        Assert.That(Lesen(Path.Combine(Application.StartupPath, "QTMTMP10.accdb"), "SELECT ATDATUM FROM ttmpAnwesendTag").Columns.Count, [Is].EqualTo(1))
    End Sub

    ''' <summary>Anmeldung im eigenen Prozess (der Weg endet mit End); das Programm muss sich selbst beenden.</summary>
    Private Function AnmeldungImProzess(strPWD As String, Optional strUSR As String = "admin") As String
        ' Semicolon-separated entries: field=value pairs for the user and password boxes, then the
        ' bare name of the button to click.
        Environment.SetEnvironmentVariable("QST_EINGABEN", "txtUSR=" & strUSR & ";txtPWD=" & strPWD & ";butOK")
        Dim uhr As Stopwatch = Stopwatch.StartNew()
        ' The process gets at most 40 seconds; the extra argument sets strLCKEY211 to a
        ' 14-character value.
        Dim strAUS As String = StarteProzess(40, "QSTIME10", "strLCKEY211=" & New String("x"c, 14))
        ' A run cut off at the limit takes the full 40 seconds, so reaching it means the program
        ' kept running after the rejected login.
        Assert.That(uhr.Elapsed.TotalSeconds, [Is].LessThan(40), "Programm nicht beendet")
        Return strAUS
    End Function

    <Test>
    Public Sub Falsches_Kennwort_beendet_das_Programm()
        ' The two rejection texts differ in the case of 'kennwort': here no login matches at all,
        ' while the upper-case text comes from the exact comparison after a match.
        Assert.That(AnmeldungImProzess("falsch"), Does.Contain("MELDUNG: Das kennwort ist falsch!"))
        ' das Kennwort in anderer Schreibweise findet die Suche, die genaue Prüfung weist es ab
        Assert.That(AnmeldungImProzess("GEHEIM"), Does.Contain("MELDUNG: Das Kennwort ist falsch!"))
        ' der Entwicklername braucht das Kennwort von admin, das Tagesdatum genügt nicht
        Assert.That(AnmeldungImProzess(Format(Today, "yyyyMMdd"), "DEV"), Does.Contain("MELDUNG: Das kennwort ist falsch!"))
    End Sub

    <Test>
    Public Sub Start_aus_dem_README_scheitert_an_der_Lizenz()
        Dim uhr As Stopwatch = Stopwatch.StartNew()
        ' Without the key argument the program reports the failed database open and does not exit
        ' by itself, so the call runs into its 15-second limit.
        Dim strAUS As String = StarteProzess(15, "QSTIME10")
        Assert.That(strAUS, Does.Contain("MELDUNG: Error OPEN_DB"))
        ' WaitForExit kehrt unter Mono bis zu einigen Hundertstelsekunden vor der Frist zurück
        Assert.That(uhr.Elapsed.TotalSeconds, [Is].GreaterThanOrEqualTo(14.5), "das Anmeldefenster bleibt offen")
    End Sub

    <Test>
    Public Sub Haken_Assistent_startet_QSTFST10()
        ' Shown inside the test process, so the click runs the real handler and the form can be
        ' inspected afterwards.
        Dim frmKW As New frm10000_Kennwort
        frmKW.Show()
        frmKW.CBXWIZZ.Checked = True
        frmKW.butOK.PerformClick()
        ' Fails if no wizard process appears within Warten's time.
        Assert.That(Warten(Function() Programme("QSTFST10.EXE").Count > 0), "Assistent nicht gestartet")
        ' Starting the wizard disposes the login form and opens no selection form.
        Assert.That(frmKW.IsDisposed)
        Assert.That(Auswahl(), [Is].Null)
        ' ohne den Schlüssel des Setups (erster Start) steht in strPcPROGPATH der Programmordner
        For Each p In Programme("QSTFST10.EXE")
            p.Kill()
            p.WaitForExit(5000)
        Next
        ' Removing the setup key makes the next start behave like a first start; False suppresses
        ' the exception if the key is already missing.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\BRIVIVEL\QSYTIME", False)
        ' Ticks the wizard box and clicks OK in the separately started program.
        Environment.SetEnvironmentVariable("QST_EINGABEN", "CBXWIZZ;butOK")
        ' der Assistent erbt die Ausgabe des Programms, sie endet erst mit ihm (TearDown)
        Dim tskAUS = Task.Run(Function() StarteProzess(40, "QSTIME10", "strLCKEY211=" & New String("x"c, 14)))
        Dim bolOK = Warten(Function() Programme("QSTFST10.EXE").Count > 0)
        ' tskAUS.Result is read only on failure, because reading it blocks until the output
        ' closes, which happens only once TearDown kills the wizard.
        Assert.That(bolOK, If(bolOK, "", tskAUS.Result))
    End Sub

    ''' <summary>
    ''' Von START der Auswahl aus der Reihe nach klicken; die Maske muss sich öffnen und wird gleich wieder geschlossen:
    ''' ohne Dialog nach dem Klick, als Dialog aus dessen Schleife (nicht aus einem DoEvents in ihrem Laden).
    ''' </summary>
    Private Function Oeffnet(frm As frm10200_Auswahl, typ As Type, ParamArray arrKLICK() As Object) As String
        ' Set by the timer once any form of the wanted type appears; decides whether the result
        ' reports 'nicht geöffnet'.
        Dim bolOFFEN As Boolean = False
        ' Becomes True after the last click returns; from then on the timer closes the form from
        ' any call stack.
        Dim bolGEKLICKT As Boolean = False
        ' Each path starts from START, so an earlier path cannot leave another page active.
        frm.BUTH01.PerformClick()
        ' Cleared after the START click so the result holds only messages raised by this path,
        ' such as the permission notice.
        Meldungen.Clear()
        ' A form opened as a dialog blocks PerformClick until it closes, so only a timer polling
        ' every 100 ms can close it while the click is still running.
        Using tim As New Timer With {.Interval = 100}
            AddHandler tim.Tick, Sub()
                                     For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType() Is typ).ToList()
                                         bolOFFEN = True
                                         ' While clicks are running, a form is closed only when no
                                         ' DoEvents frame is on the stack, so a dialog is closed
                                         ' from its own message loop and not from a DoEvents
                                         ' inside its Load.
                                         If bolGEKLICKT OrElse Not New StackTrace().GetFrames().Any(Function(r) r.GetMethod().Name = "DoEvents") Then f.Close()
                                     Next
                                 End Sub
            tim.Start()
            Try
                For Each obj In arrKLICK
                    ' obj is Object, so PerformClick is late-bound and the list can mix Buttons
                    ' and ToolStripMenuItems.
                    obj.PerformClick()
                Next
            Catch ex As Exception
                ' The exception is returned as text, so the calling list keeps collecting the
                ' results of later paths.
                Return typ.Name & ": " & ex.ToString()
            End Try
            bolGEKLICKT = True
            ' Waits up to 10 seconds for the form to have appeared and to be gone again; the
            ' outcome itself is read from bolOFFEN.
            Warten(Function() bolOFFEN AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType() Is typ), 10)
        End Using
        ' A path that opens and closes its form without messages yields an empty string; a refused
        ' path yields the type name, ' nicht geöffnet ' and the messages.
        Return If(bolOFFEN, "", typ.Name & " nicht geöffnet ") & String.Join(" | ", Meldungen)
    End Function

    <Test>
    Public Sub Hauptauswahl_oeffnet_jede_Maske_nach_der_Zugriffspruefung()
        ' The same logged-in selection form is reused for every path.
        Dim f As frm10200_Auswahl = QSTIME10Anmelden("admin", "Geheim")
        ' AUFTRÄGE (BUT45, tsAUFTRAG) und AUFTRAGSZEITEN (BUT76) sind im Designer abgeschaltet
        Dim lstFEHLER As New List(Of String) From {
            Oeffnet(f, GetType(frm20140_Abteilungen), f.BUT11, f.BUT22, f.BUT32),
            Oeffnet(f, GetType(frm20150_Kostenstelle), f.BUT11, f.BUT22, f.BUT33),
            Oeffnet(f, GetType(frm20160_Zeitmodelle), f.BUT11, f.BUT22, f.BUT34),
            Oeffnet(f, GetType(frm20175_PersonalSuch), f.BUT11, f.BUT22, f.BUT35),
            Oeffnet(f, GetType(frm20110_Mandanten), f.BUT11, f.BUT23, f.BUT42),
            Oeffnet(f, GetType(frm20120_Standorte), f.BUT11, f.BUT23, f.BUT43),
            Oeffnet(f, GetType(frm20130_Feiertage), f.BUT11, f.BUT23, f.BUT44),
            Oeffnet(f, GetType(frm20105_Einstellungen), f.BUT11, f.BUT24, f.BUT52),
            Oeffnet(f, GetType(frm20190_Benutzerkonten), f.BUT11, f.BUT24, f.BUT53),
            Oeffnet(f, GetType(frm20107_Kennwörter), f.BUT11, f.BUT24, f.BUT54),
            Oeffnet(f, GetType(frm20210_Stempeluhren), f.BUT11, f.BUT24, f.BUT55),
            Oeffnet(f, GetType(frm30400_Urlaubsverwaltung), f.BUT12, f.BUT63),
            Oeffnet(f, GetType(frm30110_PEP_Woche), f.BUT12, f.BUT64),
            Oeffnet(f, GetType(frm30200_PEP_Stempeluhr), f.BUT12, f.BUT65),
            Oeffnet(f, GetType(frm40110_Personallisten), f.BUT13, f.BUT72),
            Oeffnet(f, GetType(frm40140_AnwesenheitForm), f.BUT13, f.BUT73),
            Oeffnet(f, GetType(frm40200_AnwesenheitMonat), f.BUT13, f.BUT74),
            Oeffnet(f, GetType(frm40400_Monatsabschluss), f.BUT13, f.BUT75),
            Oeffnet(f, GetType(frm90100_Hilfe), f.BUTHELP),
            Oeffnet(f, GetType(frm20110_Mandanten), f.BUTH02, f.tsMANDANT),
            Oeffnet(f, GetType(frm20120_Standorte), f.BUTH02, f.tsSTANDORT),
            Oeffnet(f, GetType(frm20130_Feiertage), f.BUTH02, f.tsFEIERTAGE),
            Oeffnet(f, GetType(frm20140_Abteilungen), f.BUTH02, f.tsABTEILUNG),
            Oeffnet(f, GetType(frm20150_Kostenstelle), f.BUTH02, f.tsKOSTENSTELLE),
            Oeffnet(f, GetType(frm20160_Zeitmodelle), f.BUTH02, f.tsZEITMODELL),
            Oeffnet(f, GetType(frm20175_PersonalSuch), f.BUTH02, f.tsPERSONAL),
            Oeffnet(f, GetType(frm20105_Einstellungen), f.BUTH02, f.tsEINSTELLUNG),
            Oeffnet(f, GetType(frm20190_Benutzerkonten), f.BUTH02, f.tsZUGRIFF),
            Oeffnet(f, GetType(frm20107_Kennwörter), f.BUTH02, f.tsKENNWORT),
            Oeffnet(f, GetType(frm20210_Stempeluhren), f.BUTH02, f.tsSTEMPELUHR),
            Oeffnet(f, GetType(frm30400_Urlaubsverwaltung), f.BUTH03, f.URLAUBSPLANUNGToolStripMenuItem),
            Oeffnet(f, GetType(frm30110_PEP_Woche), f.BUTH03, f.ToolStripMenuItem1),
            Oeffnet(f, GetType(frm30200_PEP_Stempeluhr), f.BUTH03, f.ÜBERNAHMEPLANZEITENToolStripMenuItem),
            Oeffnet(f, GetType(frm40110_Personallisten), f.BUTH04, f.PERSONALLISTE),
            Oeffnet(f, GetType(frm40140_AnwesenheitForm), f.BUTH04, f.ANWESENHEITToolStripMenuItem),
            Oeffnet(f, GetType(frm40200_AnwesenheitMonat), f.BUTH04, f.ANWESENHEITMONATToolStripMenuItem),
            Oeffnet(f, GetType(frm40400_Monatsabschluss), f.BUTH04, f.MONATSABSCHLUSSToolStripMenuItem)}
        ' Every path must return an empty string; all failures appear together in the assertion
        ' output.
        Assert.That(lstFEHLER.Where(Function(x) x <> ""), [Is].Empty)
        ' ein Benutzer, dem tblAccessControl die Maske verweigert
        Lesen(strFIL, "INSERT INTO tblAccessControl (ACTYP, ACNAME, ACOBJEKT, ACOFF) VALUES (2, 'admin', 20110, 0)")
        ' After the row that refuses object 20110 to admin, the path that opened
        ' frm20110_Mandanten above now returns the type name, ' nicht geöffnet ' and the
        ' permission message.
        Assert.That(Oeffnet(f, GetType(frm20110_Mandanten), f.BUT11, f.BUT23, f.BUT42), [Is].EqualTo("frm20110_Mandanten nicht geöffnet Keine Berechtigung zum Öffnen!"))
    End Sub

    <Test>
    Public Sub Beenden_fragt_nach_und_tauscht_den_Starter()
        ' Starter in the program folder, which a confirmed exit replaces with the copy from
        ' UPDATE.
        Dim strSTR As String = Path.Combine(Application.StartupPath, "QSTSTR10.exe")
        Dim strNEU As String = Path.Combine(Application.StartupPath, "UPDATE", "QSTSTR10.exe")
        ' Backup of the real starter, put back in Finally.
        File.Copy(strSTR, strSTR & ".alt", True)
        Directory.CreateDirectory(Path.GetDirectoryName(strNEU))
        ' The content 'neu' makes the replacement visible when the starter is read back.
        File.WriteAllText(strNEU, "neu")
        Try
            Dim frm As frm10200_Auswahl = QSTIME10Anmelden("admin", "Geheim")
            ' Answers are taken from Antworten in order: No for the exit button, then No for
            ' closing the window, so the same question is asked twice and the form survives.
            Antworten.Enqueue(DialogResult.No)
            frm.BUTH05.PerformClick()
            Antworten.Enqueue(DialogResult.No)
            frm.Close()
            Assert.That(Meldungen, [Is].EqualTo({"Möchten Sie QUISY Time beenden?", "Möchten Sie QUISY Time beenden?"}))
            Assert.That(frm.IsDisposed, [Is].False)
            Antworten.Enqueue(DialogResult.Yes)
            frm.BUTH05.PerformClick()
            ' With Yes the form is disposed, and Meldungen holds the third question and nothing
            ' more.
            Assert.That(frm.IsDisposed And Meldungen.Count = 3, String.Join(" | ", Meldungen))
            ' die neue Fassung des Starters aus UPDATE ersetzt ihn
            Assert.That(File.ReadAllText(strSTR), [Is].EqualTo("neu"))
            ' The second login runs after QSTIME10NeuerProzess, since the first session has
            ' already ended.
            QSTIME10NeuerProzess()
            frm = QSTIME10Anmelden("admin", "Geheim")
            Meldungen.Clear()
            Antworten.Enqueue(DialogResult.Yes)
            ' Closing the window with Yes also ends the session, with exactly one question asked.
            frm.Close()
            Assert.That(frm.IsDisposed And Meldungen.Count = 1, String.Join(" | ", Meldungen))
        Finally
            ' Runs even when an assertion fails, so the starter is back in place and the UPDATE
            ' copy is gone for later tests.
            File.Copy(strSTR & ".alt", strSTR, True)
            File.Delete(strSTR & ".alt")
            File.Delete(strNEU)
        End Try
    End Sub

    <Test>
    Public Sub Offene_Urlaubsantraege_melden_sich()
        ' An application with status 0 for employee 100, which the login must point out with the
        ' holiday pop-up.
        Lesen(strFIL, "INSERT INTO tblUrlaubsantrag (UAMANR, UASTORT, UAPNNR, UASTATUS) VALUES ('1', '1', '100', 0)")
        Dim bolPOPUP As Boolean = False
        ' The timer runs before the login because the pop-up may appear while QSTIME10Anmelden is
        ' still running; it closes every pop-up it finds.
        Using tim As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler tim.Tick, Sub()
                                     For Each f In Application.OpenForms.OfType(Of frm80100_POPUP_URLAUB).ToList()
                                         bolPOPUP = True
                                         f.Close()
                                     Next
                                 End Sub
            QSTIME10Anmelden("admin", "Geheim")
            ' Allows up to 10 seconds for the pop-up to have appeared at least once.
            Assert.That(Warten(Function() bolPOPUP, 10), "kein Hinweis auf Urlaubsanträge")
        End Using
    End Sub
End Class
