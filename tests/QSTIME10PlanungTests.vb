' Exercises the planning and leave screens end to end against a fresh QSTIME10 database. Each test
' seeds rows into the company file through Lesen, opens a form the way a user does via the main
' menu buttons, drives its buttons and fields, then checks either visible controls or the
' resulting table rows. Vorbereiten runs before every test and fills strFIL with two departments,
' a Mon–Fri working-time model and three staff members, which every test relies on. The datMO
' field anchors most dates to the Monday of the current week. The helpers at the top of the class
' are called by the tests further down.
Imports QSTIME10

''' <summary>
''' QSTIME10 hinter der Lizenzprüfung, Planung und Urlaub: Wochenplan (30110) mit Schichten (30115) und Liste (30120),
''' Übernahme in die Stempeluhr (30200), Urlaubsanträge (30300), Urlaubsplanung (30400), Hinweis auf Anträge (80100).
''' </summary>
<TestFixture>
Public Class QSTIME10PlanungTests
    ''' <summary>
    ''' Directory of the freshly created QSTIME10 installation; the company database file is built
    ''' from it.
    ''' </summary>
    Private strDIR As String
    ''' <summary>
    ''' Full path of the company database QTMFIL10.accdb; every seed insert and result query in this
    ''' class runs against it.
    ''' </summary>
    Private strFIL As String
    ''' <summary>
    ''' Monday of the current week, computed in Vorbereiten; shifts and holidays in the week-plan
    ''' tests are placed relative to it.
    ''' </summary>
    Private datMO As Date

    ''' <summary>
    ''' Builds the same starting data for every test: department 10 holds staff members 1001 and
    ''' 1002, department 20 holds 1003, and all three use time model VZ.
    ''' </summary>
    <SetUp>
    Public Sub Vorbereiten()
        strDIR = QSTIME10Neu()
        intRESP = 0
        ' Resets the department setting to its start value, so a department chosen in an earlier
        ' test does not carry over.
        strPcABTL = CStr(StartwertQSTIME10("strPcABTL")) ' wie in einem neuen Prozess
        strFIL = Path.Combine(strDIR, "QTMFIL10.accdb")
        ' DayOfWeek counts Sunday as 0, so (DayOfWeek + 6) Mod 7 gives the days since Monday; for
        ' example, Wednesday (3) gives 9 Mod 7 = 2 and Sunday gives 6, both landing on that week's
        ' Monday.
        datMO = Today.AddDays(-((Today.DayOfWeek + 6) Mod 7))
        ' Abteilungen, Zeitmodell (Mo-Fr 8:00-16:30, Pause 12:00 30 Min.) und Personal, wie sie 20140/20160/20170 schreiben
        Lesen(strFIL, "INSERT INTO tblAbteilung (ABMANR, ABSTORT, ABNR, ABBEZ) VALUES ('1', '1', '10', 'Lager'), ('1', '1', '20', 'Versand')")
        ' The model gets the key VZ that the staff rows below reference through PNZMNR; its model
        ' days are inserted with ZTZMLFD 1.
        Lesen(strFIL, "INSERT INTO tblZeitmodell (ZMMANR, ZMSTORT, ZMNR, ZMBEZ) VALUES ('1', '1', 'VZ', 'Vollzeit')")
        ' Only days 1 to 5 get a model day, so weekends have none; the time-clock test relies on
        ' this for a Saturday shift.
        For intTAG As Integer = 1 To 5
            Lesen(strFIL, "INSERT INTO tblZeitmodellTag (ZTZMLFD, ZTTAG, ZTAZ, ZTAANF, ZTAEND, ZTANF, ZTEND, ZTKARANF, ZTKAREND, " &
                  "ZTP1TYP, ZTP1ANF, ZTP1END, ZTP1GES, ZTP2TYP, ZTP2GES, ZTP3TYP, ZTP3GES) VALUES (1, ?, 8, 800, 1630, 800, 1630, 0, 0, 1, 1200, 1230, 30, 0, 0, 0, 0)", intTAG)
        Next
        ' PNFARBE holds the colour that the week plan and leave planning are expected to use as
        ' label background for each person.
        Lesen(strFIL, "INSERT INTO tblPersonal (PNMANR, PNSTORT, PNNR, PNAKTIV, PNNACH, PNVOR, PNABTL, PNKST, PNZMNR, PNFARBE, PNFONT) VALUES " &
              "('1', '1', '1001', -1, 'Bergmann', 'Anna', '10', 'K1', 'VZ', -16776961, -1), ('1', '1', '1002', -1, 'Weber', 'Max', '10', 'K1', 'VZ', -65536, -1), " &
              "('1', '1', '1003', -1, 'Berger', 'Eva', '20', 'K2', 'VZ', -16744448, -1)")
    End Sub

    ''' <summary>
    ''' Closes the application after every test, so each test starts with a new installation from
    ''' Vorbereiten.
    ''' </summary>
    <TearDown>
    Public Sub Aufraeumen()
        QSTIME10Schliessen()
    End Sub

    ''' <summary>
    ''' Turns a date into the yyyyMMdd number used by EPDATUM, FTDATLNG and PKDATUM; for example,
    ''' 17.03.2027 becomes 20270317.
    ''' </summary>
    Private Function L(dat As Date) As Long
        Return CLng(Format(dat, "yyyyMMdd"))
    End Function

    ''' <summary>Eine Schicht, wie sie 30115 schreibt.</summary>
    Private Sub Schicht(strPNNR As String, dat As Date, intVON As Integer, intBIS As Integer)
        ' Writes the date twice, as a yyyyMMdd number into EPDATUM and as a date into EPDATANZ;
        ' EPVON and EPBIS take times as hhmm integers such as 800 or 1630.
        Lesen(strFIL, "INSERT INTO tblEinsatzplan (EPMANR, EPSTORT, EPPNNR, EPDATUM, EPDATANZ, EPVON, EPBIS, EPBEMERK) VALUES ('1', '1', ?, ?, ?, ?, ?, '')",
              strPNNR, L(dat), dat, intVON, intBIS)
    End Sub

    ''' <summary>
    ''' Opens the week plan through the menu and waits until its start timer has stopped, so the
    ''' form has finished loading before a test touches it.
    ''' </summary>
    Private Function Wochenplan() As frm30110_PEP_Woche
        Menue().BUT12.PerformClick()
        Menue().BUT64.PerformClick()
        ' Single fails if the menu opened no week plan or more than one.
        Dim frm As frm30110_PEP_Woche = Application.OpenForms.OfType(Of frm30110_PEP_Woche).Single()
        ' If loading never finishes, the failure text lists the messages shown so far.
        Assert.That(Warten(Function() Not frm.TimerStart.Enabled), String.Join(" / ", Meldungen))
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Wählt im Suchdialog hinter dem Knopf die Abteilung 10.</summary>
    Private Sub AbteilungWaehlen(btn As Button)
        ' Registers the handling for the search dialog before the click that opens it; the handler
        ' picks the row with department 10.
        ImFenster(Of frmSUCHE)(Function(f)
                                   Klicken(f.dgv01, "10")
                                   Return True
                               End Function)
        btn.PerformClick()
    End Sub

    ''' <summary>
    ''' Collects the shift labels (names starting with lblT) as text@Left/Top/Height and sorts them,
    ''' so the comparison does not depend on the order of the controls.
    ''' </summary>
    Private Function Schichten(frm As Form) As List(Of String)
        Return frm.Controls.OfType(Of Label).Where(Function(x) x.Name.StartsWith("lblT")).
            Select(Function(x) x.Text & "@" & x.Left & "/" & x.Top & "/" & x.Height).OrderBy(Function(x) x).ToList()
    End Function

    <Test>
    Public Sub Wochenplan_zeigt_die_Abteilung_blaettert_und_merkt_sie_sich()
        ' The department is not chosen yet, so the next-week button must first ask for one.
        AdminAnmelden(strFIL)
        ' Four shifts are seeded: two in the current week for department 10, one for 1003 in
        ' department 20 (which must not appear), and one in the following week.
        Schicht("1001", datMO, 800, 1600)
        Schicht("1002", datMO.AddDays(1), 1000, 1400)
        Schicht("1003", datMO.AddDays(1), 1000, 1400)
        Schicht("1001", datMO.AddDays(7), 900, 1000)
        ' The holiday on Wednesday must show its name in the Wednesday header label.
        Lesen(strFIL, "INSERT INTO tblFeiertage (FTMANR, FTSTORT, FTDATLNG, FTBEZ) VALUES ('1', '1', ?, 'Betriebsfest')", L(datMO.AddDays(2)))
        Dim frm As frm30110_PEP_Woche = Wochenplan()
        Assert.That(frm.lblMO1.Text, [Is].EqualTo(Format(datMO, "dddd, dd.MM.yyyy")))
        Assert.That(frm.lblMI2.Text, [Is].EqualTo("Betriebsfest"))
        frm.BUTH03.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte wählen Sie zunächst eine Abteilung aus!"}))
        ' die Wahl im Suchdialog gilt sofort
        AbteilungWaehlen(frm.butABTL)
        Assert.That(frm.txtABTL.Text, [Is].EqualTo("Lager"))
        ' The expected values imply 60 pixels per hour: 08:00–16:00 gives height 480, 10:00–14:00
        ' gives 240, and 10:00 starts 120 pixels below 08:00; Tuesday's column begins 226 pixels
        ' right of Monday's.
        Assert.That(Schichten(frm), [Is].EqualTo({"Bergmann,  Anna@65/193/480", "Weber,  Max@291/313/240"}))
        Dim lbl As Label = frm.Controls.OfType(Of Label).First(Function(x) x.Text = "Bergmann,  Anna")
        Assert.That(lbl.BackColor.ToArgb(), [Is].EqualTo(-16776961))
        ' BUTH03 moves one week forward.
        frm.BUTH03.PerformClick()
        Assert.That(frm.lblMO1.Text, [Is].EqualTo(Format(datMO.AddDays(7), "dddd, dd.MM.yyyy")))
        ' The next week holds only the 09:00–10:00 shift, which is one hour high (60) and starts
        ' 60 below the 08:00 line.
        Assert.That(Schichten(frm), [Is].EqualTo({"Bergmann,  Anna@65/253/60"}))
        ' BUTH04 moves one week back; two clicks from the next week reach the week before the
        ' current one, which has no shifts.
        frm.BUTH04.PerformClick()
        frm.BUTH04.PerformClick()
        Assert.That(frm.lblMO1.Text, [Is].EqualTo(Format(datMO.AddDays(-7), "dddd, dd.MM.yyyy")))
        Assert.That(Schichten(frm), [Is].Empty)
        ' von einem Sonntag aus gilt dessen Woche
        SetzeFeld(frm, "datAKT", datMO.AddDays(6))
        frm.BUTH03.PerformClick()
        Assert.That(frm.lblMO1.Text, [Is].EqualTo(Format(datMO.AddDays(7), "dddd, dd.MM.yyyy")))
        ' die zuletzt gezeigte Abteilung gilt beim nächsten Öffnen
        frm.BUTH01.PerformClick()
        Assert.That(Lesen(Path.Combine(Application.StartupPath, "QTMLOC10.accdb"), "SELECT LEF01 FROM tblEinstellungen WHERE LEOBJNR = 30110").Rows(0)(0), [Is].EqualTo("10"))
        ' Reopening must restore department 10 and load its two shifts of the current week without
        ' a new search.
        frm = Wochenplan()
        Assert.That({frm.txtABNR.Text, frm.txtABTL.Text}, [Is].EqualTo({"10", "Lager"}))
        Assert.That(Schichten(frm).Count, [Is].EqualTo(2))
        Assert.That(Fehler, [Is].Empty)
    End Sub
    ''' <summary>
    ''' Returns the plan rows in a date range as PNNR, EPDATUM minus L(datMO), and VON-BIS, sorted
    ''' by date and then staff number.
    ''' </summary>
    Private Function Plan(datVON As Date, datBIS As Date) As List(Of String)
        Return Lesen(strFIL, "SELECT EPPNNR, EPDATUM, EPVON, EPBIS FROM tblEinsatzplan WHERE EPDATUM BETWEEN ? AND ? ORDER BY EPDATUM, EPPNNR", L(datVON), L(datBIS)).
            Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)) & " " & (CLng(r(1)) - L(datMO)) & " " & CStr(r(2)) & "-" & CStr(r(3))).ToList()
    End Function

    ''' <summary>Woche duplizieren: das Menü unter dem Knopf, dann ein Klick auf den Eintrag (Monos PerformClick meldet ihn dem Menü nicht).</summary>
    Private Sub Kopieren(frm As frm30110_PEP_Woche, mnu As ToolStripMenuItem)
        ' BUTH05 opens the copy menu; the reflection call then raises the item click as if the
        ' entry had been chosen.
        frm.BUTH05.PerformClick()
        GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(frm.ContextMenuStrip1, {New ToolStripItemClickedEventArgs(mnu)})
        ' The strip is closed after each copy, before the next call opens it again.
        frm.ContextMenuStrip1.Close()
    End Sub

    <Test>
    Public Sub Wochenplan_kopiert_die_Woche_ohne_Feiertage_und_Kalendertage()
        ' The source week has 1001 Mon and Thu and 1002 Tue in department 10, plus 1003 Mon in
        ' department 20; 1001 also has shifts at datMO+9 and datMO+16.
        AdminAnmelden(strFIL)
        Schicht("1001", datMO, 800, 1600)
        Schicht("1002", datMO.AddDays(1), 1000, 1400)
        Schicht("1001", datMO.AddDays(3), 800, 1200)
        Schicht("1003", datMO, 800, 1600)
        Schicht("1001", datMO.AddDays(9), 700, 900)
        Schicht("1001", datMO.AddDays(16), 700, 900)
        ' A holiday at datMO+15 (Tuesday of the target week) must block the copy of 1002's Tuesday
        ' shift.
        Lesen(strFIL, "INSERT INTO tblFeiertage (FTMANR, FTSTORT, FTDATLNG, FTBEZ) VALUES ('1', '1', ?, 'Betriebsfest')", L(datMO.AddDays(15)))
        ' Leave for 1001 at datMO+17 (Thursday of the target week) must block the copy of 1001's
        ' Thursday shift.
        Lesen(strFIL, "INSERT INTO tblPersonalKalender (PKMANR, PKSTORT, PKPNNR, PKDATUM, PKTYP) VALUES ('1', '1', '1001', ?, 'U')", L(datMO.AddDays(17)))
        Dim frm As frm30110_PEP_Woche = Wochenplan()
        ' Without a department, the copy must only warn.
        Kopieren(frm, frm.XÜbernächsteWocheToolStripMenuItem)
        Assert.That(Meldungen, [Is].EqualTo({"Bitte wählen Sie zunächst eine Abteilung aus!"}))
        AbteilungWaehlen(frm.butABTL)
        ' übernächste Woche: die Woche dazwischen bleibt, in der Zielwoche weicht die alte Schicht
        Antworten.Enqueue(DialogResult.Yes)
        ' Copying two weeks ahead places the Monday shift at datMO+14 and deletes the old datMO+16
        ' shift. The Tuesday and Thursday shifts are skipped because of the holiday and the leave,
        ' and the 1003 shift is skipped because it is in the other department.
        Kopieren(frm, frm.XÜbernächsteWocheToolStripMenuItem)
        Assert.That(Meldung("Soll die angezeigte Woche in die Folgewoche(n) kopiert werden?"))
        ' The datMO+9 shift in the week between stays untouched.
        Assert.That(Plan(datMO.AddDays(7), datMO.AddDays(27)), [Is].EqualTo({"1001 9 700-900", "1001 14 800-1600"}))
        ' eine Woche: ersetzt die Schicht der Folgewoche; ohne Ja geschieht nichts
        Antworten.Enqueue(DialogResult.No)
        ' Answering No to the confirmation must leave the next week unchanged.
        Kopieren(frm, frm.ToolStripMenuItem2)
        Assert.That(Plan(datMO.AddDays(7), datMO.AddDays(13)), [Is].EqualTo({"1001 9 700-900"}))
        Antworten.Enqueue(DialogResult.Yes)
        ' With Yes, the next week gets exactly the three department-10 shifts of the source week,
        ' and its former datMO+9 shift is gone.
        Kopieren(frm, frm.ToolStripMenuItem2)
        Assert.That(Plan(datMO.AddDays(7), datMO.AddDays(13)), [Is].EqualTo({"1001 7 800-1600", "1002 8 1000-1400", "1001 10 800-1200"}))
        ' The source week keeps all four of its rows, including the 1003 shift of the other
        ' department.
        Assert.That(Plan(datMO, datMO.AddDays(6)).Count, [Is].EqualTo(4))
        Assert.That(frm.lbl99.Visible)
        Assert.That(Fehler, [Is].Empty)
    End Sub
    ''' <summary>Die Personalsuche gibt die Nummer zurück wie nach einer Wahl (cDB.tPNNR).</summary>
    Private Sub PersonWaehlen(strPNNR As String)
        ' The handler sets the chosen number and closes the staff search, which the planning form
        ' then reads as the selection.
        ImFenster(Of frm20175_PersonalSuch)(Function(f)
                                                cDB.tPNNR = strPNNR
                                                f.Close()
                                                Return True
                                            End Function)
    End Sub

    Private Sub Verlassen(ctl As Control)
        ' Calls the protected OnLostFocus, so the field's leave-time check runs as if the user had
        ' tabbed away; this produces the time-format messages asserted below.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    <Test>
    Public Sub Schichten_speichern_loeschen_und_aus_dem_Zeitmodell_fuellen()
        AdminAnmelden(strFIL)
        Dim frm As frm30110_PEP_Woche = Wochenplan()
        Dim lstERG As New List(Of String)
        ' The staff search opens while the shift dialog loads, so its handler must be registered
        ' first.
        PersonWaehlen("1001")
        ImFenster(Of frm30115_PEP_Woche_Verwalten)(
            Function(f)
                ' Returning False leaves the dialog for a later attempt until its time combo boxes
                ' are filled.
                If f.cbxBISUHR.Items.Count = 0 Then Return False ' Laden (mit der Personalsuche) noch nicht fertig
                lstERG.Add(f.txtNAME.Text)
                lstERG.Add(f.txtMAXAZ.Text)
                ' 17.03.2027 is a Wednesday, and every later step of this handler works in March
                ' 2027.
                f.MonthCalendar1.SetDate(New Date(2027, 3, 17))
                ' 25:00 and then 17:75 must each be rejected on leaving the field, giving the
                ' first two messages.
                f.cbxVONUHR.Text = "25:00"
                Verlassen(f.cbxVONUHR)
                f.cbxVONUHR.Text = "09:00"
                f.cbxBISUHR.Text = "17:75"
                Verlassen(f.cbxBISUHR)
                ' eine Schicht anlegen, dann ändern
                f.cbxVONUHR.Text = "09:00"
                f.cbxBISUHR.Text = "13:00"
                f.txtBEMERK.Text = "Inventur"
                ' The second BUTH02 after changing the end time must update the same shift, so
                ' only one 09:00–14:00 row with the remark exists.
                f.BUTH02.PerformClick()
                f.cbxBISUHR.Text = "14:00"
                f.BUTH02.PerformClick()
                ' die Woche aus dem Zeitmodell (Mo-Fr), dann der Monat
                f.cbxVONUHR.Text = "08:00"
                f.cbxBISUHR.Text = "16:30"
                f.txtBEMERK.Text = ""
                Antworten.Enqueue(DialogResult.Yes)
                ' BUTH05 fills the week from the time model after confirmation; BUTH06 then does
                ' the same for the whole month.
                f.BUTH05.PerformClick()
                lstERG.Add(f.TXTPLAN.Text)
                Antworten.Enqueue(DialogResult.Yes)
                f.BUTH06.PerformClick()
                lstERG.Add(f.TXTPLAN.Text)
                ' 23 weekdays of March from the model plus the Inventur shift give 24 rows.
                lstERG.Add(f.dgvEP.Rows.Count.ToString)
                ' die erste Schicht eines Mittwochs löschen
                Klicken(f.dgvEP, "Mi", "OnCellContentClick")
                Antworten.Enqueue(DialogResult.Yes)
                f.BUTH03.PerformClick()
                ' BUTH01 closes the shift dialog, so the rest of the test runs on the week plan
                ' again.
                f.BUTH01.PerformClick()
                Return True
            End Function)
        ' Pressing BUTH02 on the week plan opens the shift dialog whose handling is registered
        ' above.
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen.Take(2), [Is].EqualTo({"Falsches Zeitformat <Beginn Arbeitszeit>: 25:00", "Falsches Zeitformat <Ende Arbeitszeit>: 17:75"}))
        Assert.That(Meldung("Sollen folgende Daten eingetragen werden: Pers.-Nr. 1001, vom 01.03.2027 bis 31.03.2027, jeweils 08:00 bis 16:30"))
        Assert.That(Meldung("Soll das Einsatzdatum wirklich gelöscht werden?"))
        Assert.That(lstERG(0), Does.StartWith("1001     Anna Bergmann"))
        ' 40 hours a week (5 model days of 8 hours) times 4.333 is 173.32 hours, which is 173
        ' hours and 19 minutes.
        Assert.That(lstERG(1), [Is].EqualTo("173:19")) ' 40 Std. die Woche mal 4,333
        Dim dt As DataTable = Lesen(strFIL, "SELECT EPDATUM, EPVON, EPBIS, EPBEMERK FROM tblEinsatzplan WHERE EPPNNR = '1001' AND EPDATUM = 20270317 ORDER BY EPVON")
        ' The same day holds the model shift and the edited shift, ordered by start time.
        Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) r(1) & "-" & r(2) & " " & r(3)), [Is].EqualTo({"800-1630 ", "900-1400 Inventur"}))
        ' Woche: 5 x 8:30 + 5:00, je Schicht 30 Min. Pause weniger; Monat: 23 Werktage
        Assert.That(lstERG(2), [Is].EqualTo("44:30"))
        Assert.That(lstERG(3), [Is].EqualTo("188:30"))
        Assert.That(lstERG(4), [Is].EqualTo("24"))
        ' 23 model shifts in March, minus the deleted one on 03.03., leave 22.
        Assert.That(Lesen(strFIL, "SELECT COUNT(*) FROM tblEinsatzplan WHERE EPPNNR = '1001' AND EPVON = 800 AND EPDATUM BETWEEN 20270301 AND 20270331").Rows(0)(0), [Is].EqualTo(22))
        Assert.That(Lesen(strFIL, "SELECT COUNT(*) FROM tblEinsatzplan WHERE EPDATUM = 20270303").Rows(0)(0), [Is].EqualTo(0))
        ' The condition is never true, so this waits out the helper's limit; any message that
        ' arrives late is then counted below.
        Warten(Function() False, 2)
        ' Five messages are expected: two format errors and the confirmations for week, month and
        ' delete.
        Assert.That(Meldungen.Count, [Is].EqualTo(5), String.Join(" / ", Meldungen))
        Assert.That(Fehler, [Is].Empty)
    End Sub

    <Test>
    Public Sub Liste_Einsatzplan_zeigt_die_Schichten_der_Bereiche()
        AdminAnmelden(strFIL)
        Schicht("1001", datMO, 800, 1630)
        Schicht("1002", datMO.AddDays(4), 1000, 1400)
        Schicht("1003", datMO.AddDays(1), 700, 1500)
        Schicht("1001", datMO.AddDays(7), 800, 1630)
        Dim strLST As String = Path.Combine(Application.StartupPath, "REPORTS", "30120B.txt")
        ' Deleting the report first means the file check below can only pass on a newly written
        ' list.
        File.Delete(strLST)
        Dim frm As frm30110_PEP_Woche = Wochenplan()
        Dim ptPOS As New Drawing.Point(40, 50)
        ' In the print mask, staff 1001–1003 are limited to department 10, so 1003 (department 20)
        ' is excluded. Only this week's shifts of 1001 and 1002 make the two rows.
        ImFenster(Of frm30120_PEP_Woche_Druck)(Function(f)
                                                   f.txtVONABTL.Text = "10"
                                                   f.txtBISABTL.Text = "10"
                                                   f.txtVONPN.Text = "1001"
                                                   f.txtBISPN.Text = "1003"
                                                   ' BUTH02 produces the list; the mask is then moved
                                                   ' and closed with BUTH01, so the stored position can
                                                   ' be checked on the next opening.
                                                   f.BUTH02.PerformClick()
                                                   f.Location = ptPOS
                                                   f.BUTH01.PerformClick()
                                                   Return True
                                               End Function)
        ' BUTH07 opens the print mask whose handling is registered above.
        frm.BUTH07.PerformClick()
        Assert.That(Warten(Function() File.Exists(strLST)), String.Join(" / ", Meldungen))
        Dim strTEXT As String = File.ReadAllText(strLST)
        Assert.That(strTEXT, Does.Contain("Tabelle QSYPRINT: 2 Zeilen"))
        ' The calendar week is computed with Monday as first day and the first week holding four
        ' days, and padded to two digits.
        Dim strKW As String = Format(DatePart(DateInterval.WeekOfYear, datMO, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays), "00")
        ' One row must carry department, staff, the date, 08:00 and 16:30 as hh:mm, the weekday
        ' abbreviation and the week number, separated by column bars.
        Assert.That(strTEXT, Does.Match("10 +\| Lager +\| 1001 +\| Bergmann +\| Anna +\| " & Format(datMO, "dd.MM.yyyy") & "[^|]*\| 08:00 +\| 16:30 +\| +\| Mo +\| " & strKW))
        Assert.That(strTEXT, Does.Contain("| 1002 | Weber"))
        ' die Maske steht wieder, wo sie geschlossen wurde
        ImFenster(Of frm30120_PEP_Woche_Druck)(Function(f)
                                                   ptPOS = f.Location
                                                   f.Close()
                                                   Return True
                                               End Function)
        frm.BUTH07.PerformClick()
        Assert.That(ptPOS, [Is].EqualTo(New Drawing.Point(40, 50)))
        Assert.That(Fehler, [Is].Empty)
    End Sub

    <Test>
    Public Sub Einsatzplan_wird_in_die_Stempeluhr_uebernommen()
        AdminAnmelden(strFIL)
        Lesen(strFIL, "UPDATE tblParameter SET PFFREISA = -1, PFFREISO = -1, PFFREIFT = -1, PFEMSSL = -1") ' Ja wie Access (-1), sonst passt die Zeile beim Zurückschreiben nicht
        ' All dates in this test are fixed in March and April 2027 instead of relative to the
        ' current week.
        Dim datANF As New Date(2027, 3, 1) ' ein Montag
        Schicht("1001", datANF, 800, 1630)
        Schicht("1001", datANF.AddDays(1), 800, 1630) ' Feiertag
        Schicht("1002", datANF.AddDays(2), 800, 1200) ' Urlaub
        Schicht("1003", datANF.AddDays(3), 700, 1500)
        ' 02.03. is a holiday and 03.03. is leave for 1002, so those two shifts must not become
        ' bookings.
        Lesen(strFIL, "INSERT INTO tblFeiertage (FTMANR, FTSTORT, FTDATLNG, FTDATUM, FTBEZ) VALUES ('1', '1', 20270302, '2027-03-02', 'Betriebsfest')")
        Lesen(strFIL, "INSERT INTO tblPersonalKalender (PKMANR, PKSTORT, PKPNNR, PKDATUM, PKTYP) VALUES ('1', '1', '1002', 20270303, 'U')")
        ' Buchungen im Zeitraum (weichen samt Positionen) und danach (bleiben)
        Lesen(strFIL, "INSERT INTO tblBuchungenKopfdaten (BKMANR, BKSTORT, BKDATUM, BKPNNR, BKLFDNR, BKABTL) VALUES ('1', '1', 20270305, '1001', 77, '10'), ('1', '1', 20270406, '1001', 78, '10')")
        Lesen(strFIL, "INSERT INTO tblBuchungenPositionen (BPBULFD, BPZEIT, BPBSKEY) VALUES (77, 900, 1000), (78, 900, 1000)")
        Menue().BUT12.PerformClick()
        Menue().BUT65.PerformClick()
        Dim frm As frm30200_PEP_Stempeluhr = Application.OpenForms.OfType(Of frm30200_PEP_Stempeluhr).Single()
        ' The range fields start at the bounds !* and zzz*, so by default every department and
        ' staff number is covered.
        Assert.That({frm.txtVONABTL.Text, frm.txtBISABTL.Text, frm.txtVONPN.Text, frm.txtBISPN.Text}, [Is].EqualTo({"!*", "zzz*", "!*", "zzz*"}))
        frm.txtVONDAT.Text = "01.03.2027"
        frm.txtBISDAT.Text = "31.03.2027"
        ' A wrong function password must be refused before anything is written.
        frm.txtPWD.Text = "12345678"
        frm.BUTH02.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte erfassen Sie das gültige Funktionskennwort!"}))
        ' The password the test expects to be accepted is today's date as yyyyMMdd.
        frm.txtPWD.Text = Format(Now, "yyyyMMdd")
        Antworten.Enqueue(DialogResult.Yes)
        frm.BUTH02.PerformClick()
        ' Of the four shifts, only 01.03. (1001) and 04.03. (1003) remain after holiday and leave,
        ' so two bookings are created.
        Assert.That(Meldungen.Last(), [Is].EqualTo("Es wurden 2 Buchungssätze erstellt."), String.Join(" / ", Meldungen))
        ' The new bookings take cost centre and department from the staff row, and the core and
        ' end times and the pause from the model day. For 1003 this means 800/1630, although the
        ' shift runs 07:00–15:00.
        Dim dt As DataTable = Lesen(strFIL, "SELECT BKDATUM, BKPNNR, BKLFDNR, BKKST, BKABTL, BKZTAG, BKTAZ, BKKERNANF, BKSEND, BKP1ANF, BKP1GES FROM tblBuchungenKopfdaten ORDER BY BKDATUM")
        Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)),
                    [Is].EqualTo({"20270301 1001 1 K1 10 1 8 800 1630 1200 30", "20270304 1003 2 K2 20 4 8 800 1630 1200 30", "20270406 1001 78  10      "}))
        ' The booking counter moves past the two new numbers 1 and 2, so 3 is next.
        Assert.That(Lesen(strFIL, "SELECT PFBUNR FROM tblParameter").Rows(0)(0), [Is].EqualTo(3))
        dt = Lesen(strFIL, "SELECT BPBULFD, BPZEIT, BPBSKEY FROM tblBuchungenPositionen ORDER BY BPBULFD, BPLFDNR")
        ' Each new booking gets four positions: shift start, the model pause 12:00 and 12:30, and
        ' shift end; booking 77's position is gone and 78's remains.
        Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)),
                    [Is].EqualTo({"1 800 1000", "1 1200 2050", "1 1230 1050", "1 1630 2000", "2 700 1000", "2 1200 2050", "2 1230 1050", "2 1500 2000", "78 900 1000"}))
        ' ein Samstag, für den das Zeitmodell keinen Tag hat: keine Pausen aus dem zuletzt gelesenen Modelltag
        Schicht("1003", datANF.AddDays(5), 700, 1100)
        frm.txtVONDAT.Text = "06.03.2027"
        frm.txtBISDAT.Text = "06.03.2027"
        Antworten.Enqueue(DialogResult.Yes)
        frm.BUTH02.PerformClick()
        dt = Lesen(strFIL, "SELECT BPZEIT, BPBSKEY FROM tblBuchungenPositionen WHERE BPBULFD = 3 ORDER BY BPLFDNR")
        Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)), [Is].EqualTo({"700 1000", "1100 2000"}), String.Join(" / ", Meldungen))
        ' die Maske steht wieder, wo sie geschlossen wurde
        frm.Location = New Drawing.Point(40, 50)
        frm.BUTH01.PerformClick()
        Menue().BUT65.PerformClick()
        frm = Application.OpenForms.OfType(Of frm30200_PEP_Stempeluhr).Single()
        Application.DoEvents()
        Assert.That(frm.Location, [Is].EqualTo(New Drawing.Point(40, 50)))
        Assert.That(Fehler, [Is].Empty)
    End Sub
    Private Function Kalender() As List(Of String)
        ' Returns 1001's calendar entries as date, type and remark, sorted by date.
        Return Lesen(strFIL, "SELECT PKDATUM, PKTYP, PKBEMERK FROM tblPersonalKalender WHERE PKPNNR = '1001' ORDER BY PKDATUM").
            Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)).ToList()
    End Function

    <Test>
    Public Sub Urlaubsantrag_anlegen_genehmigen_ablehnen_loeschen()
        AdminAnmelden(strFIL)
        Lesen(strFIL, "UPDATE tblParameter SET PFFREISA = -1, PFFREISO = -1, PFFREIFT = -1, PFEMSSL = -1")
        Lesen(strFIL, "INSERT INTO tblFeiertage (FTMANR, FTSTORT, FTDATLNG, FTDATUM, FTBEZ) VALUES ('1', '1', 20270308, '2027-03-08', 'Betriebsfest')")
        Lesen(strFIL, "INSERT INTO tblPersonalKalender (PKMANR, PKSTORT, PKPNNR, PKDATUM, PKTYP) VALUES ('1', '1', '1001', 20270305, 'K')")
        Menue().BUT12.PerformClick()
        Menue().BUT63.PerformClick()
        ' BUTH03 in the leave planning opens the leave request form.
        Application.OpenForms.OfType(Of frm30400_Urlaubsverwaltung).Single().BUTH03.PerformClick()
        Dim frm As frm30300_Urlaubsantrag = Application.OpenForms.OfType(Of frm30300_Urlaubsantrag).Single()
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(0))
        ' neuer Antrag Do 04.03. bis Di 09.03.2027, letzter Tag halb; zuerst ohne Datum
        PersonWaehlen("1001")
        ' BUTH04 starts a new request for the chosen person, with status, from-type and leave type
        ' preset to 1.
        frm.BUTH04.PerformClick()
        Assert.That({frm.txtPERSNR.Text, frm.cbxSTATUS.Text, frm.txtVONTYP.Text, frm.cbxURLTYP.Text}, [Is].EqualTo({"1001", "1", "1", "1"}))
        frm.BUTH02.PerformClick()
        ' Saving with an empty date must fail on the date conversion, and its message is shown.
        Assert.That(Meldungen.Last(), Does.StartWith("Conversion from string """" to type 'Date' is not valid."))
        PersonWaehlen("1001")
        frm.BUTH04.PerformClick()
        frm.txtVONDAT.Text = "04.03.2027"
        frm.txtBISDAT.Text = "09.03.2027"
        frm.txtBISTYP.Text = "2"
        frm.txtBEMERK.Text = "Ostsee|Reise"
        frm.BUTH02.PerformClick()
        ' Both saves together must leave exactly one request row.
        frm.BUTH02.PerformClick() ' ein zweites Speichern legt ihn nicht noch einmal an
        Dim dt As DataTable = Lesen(strFIL, "SELECT UALFDNR, UAPNNR, UAVONDAT, UABISDAT, UAVONTYP, UABISTYP, UAURLTYP, UASTATUS, UAERFDAT, UABEMERK FROM tblUrlaubsantrag")
        Assert.That(dt.Rows.Count, [Is].EqualTo(1))
        ' The pipe in the remark is stored as a space, and the creation date is today.
        Assert.That(String.Join(" ", dt.Rows(0).ItemArray), [Is].EqualTo("1 1001 04.03.2027 00:00:00 09.03.2027 00:00:00 1 2 1 1 " & Today.ToString() & " Ostsee Reise"))
        ' butNEUE lists only new requests, which shows the one just saved.
        frm.butNEUE.PerformClick()
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(1))
        ' genehmigen als Sonderurlaub: je Arbeitstag eine Zeile, nicht am Wochenende, am Feiertag und am Krankentag
        Klicken(frm.dgv01, "1", "OnCellClick")
        Assert.That(frm.txtNAME.Text, [Is].EqualTo("Bergmann, Anna"))
        frm.cbxSTATUS.Text = "3"
        frm.cbxURLTYP.Text = "2"
        Antworten.Enqueue(DialogResult.Yes)
        frm.BUTH02.PerformClick()
        Assert.That(Meldung("Möchten Sie den Urlaubsantrag  genehmigen?"))
        ' The sick-day row keeps its type and has an empty remark.
        Assert.That(Kalender(), [Is].EqualTo({"20270304 S Url.-Antrag 1", "20270305 K ", "20270309 H Url.-Antrag 1"}))
        Assert.That(String.Join(" ", Lesen(strFIL, "SELECT UASTATUS, UAURLTYP, UAGENDAT FROM tblUrlaubsantrag").Rows(0).ItemArray), [Is].EqualTo("3 2 " & Today.ToString()))
        ' Urlaubsliste ab dem Antrag und zurück: 80 Tage, 1002 nur am letzten (22.05.)
        Lesen(strFIL, "INSERT INTO tblPersonalKalender (PKMANR, PKSTORT, PKPNNR, PKDATUM, PKTYP) VALUES ('1', '1', '1002', 20270522, 'U')")
        frm.BUTH03.PerformClick()
        ' Column 5 is the first day of the request, 04.03.; the list then runs one column per day.
        Assert.That(frm.dgv01.Columns(5).HeaderText, [Is].EqualTo("04.03"))
        ' Columns 5, 6 and 10 are 04.03., 05.03. and 09.03.
        Assert.That(String.Join(" ", frm.dgv01(2, 0).Value, frm.dgv01(5, 0).Value, frm.dgv01(6, 0).Value, frm.dgv01(10, 0).Value), [Is].EqualTo("1001 S K H"))
        ' Column 84 is 79 days after 04.03., which is 22.05., where only 1002 has leave.
        Assert.That(frm.dgv01.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(2).Value & " " & r.Cells(84).Value), [Is].EqualTo({"1001 ", "1002 U"}))
        ' The second BUTH03 switches back to the request list, whose column 13 is Bemerkung.
        frm.BUTH03.PerformClick()
        Assert.That(frm.dgv01.Columns(13).HeaderText, [Is].EqualTo("Bemerkung"))
        ' ablehnen: die Tage des Antrags verlassen den Kalender, der Krankentag bleibt; dann löschen
        Klicken(frm.dgv01, "3", "OnCellClick")
        frm.cbxSTATUS.Text = "4"
        Antworten.Enqueue(DialogResult.Yes)
        frm.BUTH02.PerformClick()
        Assert.That(Meldung("Der Personalkalender wurde gelöscht!"))
        Assert.That(Kalender(), [Is].EqualTo({"20270305 K "}))
        ' Status 9 marks the request deleted; both the rejection date and the deletion date then
        ' read today.
        Klicken(frm.dgv01, "4", "OnCellClick")
        frm.cbxSTATUS.Text = "9"
        Antworten.Enqueue(DialogResult.Yes)
        frm.BUTH02.PerformClick()
        Assert.That(String.Join(" ", Lesen(strFIL, "SELECT UASTATUS, UAABGELDAT, UALOESCH FROM tblUrlaubsantrag").Rows(0).ItemArray), [Is].EqualTo("9 " & Today.ToString() & " " & Today.ToString()))
        ' butALLE lists every request, including deleted ones.
        frm.butALLE.PerformClick()
        Assert.That(frm.dgv01.Rows.Count, [Is].EqualTo(1))
        ' jede Speicherung steht im DSGVO-Protokoll
        Assert.That(Lesen(strFIL, "SELECT PDPNNR, PDFELD, PDALT, PDNEU FROM tblProtokollDSGVO ORDER BY rowid").Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)),
                    [Is].EqualTo({"1001 Status/Url.Typ 0/0 1/1", "1001 Status/Url.Typ 1/1 3/2", "1001 Status/Url.Typ 3/2 4/2", "1001 Status/Url.Typ 4/2 9/2"}))
        Assert.That(Fehler, [Is].Empty)
    End Sub

    <Test>
    Public Sub Urlaubsplanung_zeigt_sechs_Monate_der_Abteilung()
        AdminAnmelden(strFIL)
        ' Each array holds staff number, first date and last date; every day in between gets a
        ' leave entry. 1003 is in department 20 and must not appear.
        For Each v In {({"1001", "20270503", "20270505"}), ({"1002", "20270528", "20270531"}), ({"1001", "20270830", "20270831"}), ({"1003", "20270503", "20270503"})}
            For lngTAG As Long = CLng(v(1)) To CLng(v(2))
                Lesen(strFIL, "INSERT INTO tblPersonalKalender (PKMANR, PKSTORT, PKPNNR, PKDATUM, PKTYP) VALUES ('1', '1', ?, ?, 'U')", v(0), lngTAG)
            Next
        Next
        Menue().BUT12.PerformClick()
        Menue().BUT63.PerformClick()
        Dim frm As frm30400_Urlaubsverwaltung = Application.OpenForms.OfType(Of frm30400_Urlaubsverwaltung).Single()
        ' Waits until the start timer has stopped before setting the shown period.
        Assert.That(Warten(Function() Not frm.TimerStart.Enabled))
        ' sechs Monate ab Mai 2027: Mai beginnt an einem Samstag, August an einem Sonntag (Zelle 37 für den 31.)
        SetzeFeld(frm, "intANFMO", 5)
        SetzeFeld(frm, "intANFJA", 2027)
        AbteilungWaehlen(frm.butABTL)
        Assert.That({frm.txtABNR.Text, frm.txtABTL.Text}, [Is].EqualTo({"10", "Lager"}))
        ' Department 10 has only two people, so the third name label is hidden.
        Assert.That({frm.lblPERS1.Text, frm.lblPERS2.Text, frm.lblPERS3.Visible.ToString}, [Is].EqualTo({"1001   Bergmann, Anna", "1002   Weber, Max", "False"}))
        ' Collects the leave bars as Left/Top/Height/colour, sorted so control order does not
        ' matter.
        Dim lstBALKEN = frm.Controls.OfType(Of Label).Where(Function(x) x.Name.StartsWith("lblT")).
            Select(Function(x) x.Left & "/" & x.Top & "/" & x.Height & "/" & x.BackColor.ToArgb()).OrderBy(Function(x) x).ToList()
        ' The heights imply 20 pixels per day: three days give 60, four give 80 and two give 40.
        ' 28.05. sits 500 pixels (25 days) below 03.05. in the same month column, and each bar
        ' takes its person's colour.
        Assert.That(lstBALKEN, [Is].EqualTo({"152/332/60/-16776961", "170/832/80/-65536", "859/892/40/-16776961"}), String.Join(" ", lstBALKEN))
        ' eine Seite im Querformat
        Assert.That(Drucken(frm.BUTH02, frm.PrintDocument1).Take(1), [Is].EqualTo({"False quer"}))
        Assert.That(Fehler.Concat(Meldungen), [Is].Empty)
    End Sub

    <Test>
    Public Sub Hinweis_auf_offene_Urlaubsantraege()
        ' genehmigt, abgelehnt und gelöscht, wie 30300 sie schreibt: kein Hinweis
        Lesen(strFIL, "INSERT INTO tblUrlaubsantrag (UAMANR, UASTORT, UAPNNR, UAVONDAT, UABISDAT, UAVONTYP, UABISTYP, UAURLTYP, UASTATUS, UAERFDAT, UAGENDAT, UAABGELDAT, UALOESCH) VALUES " &
              "('1', '1', '1001', '2027-03-01', '2027-03-02', 1, 1, 1, 3, '2027-01-04', '2027-01-05', NULL, NULL), " &
              "('1', '1', '1002', '2027-03-01', '2027-03-02', 1, 1, 1, 4, '2027-01-04', NULL, '2027-01-05', NULL), " &
              "('1', '1', '1003', '2027-03-01', '2027-03-02', 1, 1, 1, 9, '2027-01-04', NULL, NULL, '2027-01-05')")
        ' Counts the leave pop-ups; the timer below clicks away each one it finds.
        Dim intPOPUP As Integer = 0
        Using tim As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler tim.Tick, Sub()
                                     For Each f In Application.OpenForms.OfType(Of frm80100_POPUP_URLAUB).ToList()
                                         intPOPUP += 1
                                         f.Button1.PerformClick()
                                     Next
                                 End Sub
            AdminAnmelden(strFIL)
            ' Waits until the first leave check has run, shown by the menu's timer being stopped
            ' or set to a long interval.
            Assert.That(Warten(Function() Not Menue().timURLAUB.Enabled Or Menue().timURLAUB.Interval > 1000, 5))
            Application.DoEvents()
            ' Requests with status 3, 4 and 9 must not raise a pop-up.
            Assert.That(intPOPUP, [Is].EqualTo(0))
            ' ein neuer Antrag aus 30300: die nächste Prüfung meldet ihn
            Menue().BUT12.PerformClick()
            Menue().BUT63.PerformClick()
            Application.OpenForms.OfType(Of frm30400_Urlaubsverwaltung).Single().BUTH03.PerformClick()
            Dim frm As frm30300_Urlaubsantrag = Application.OpenForms.OfType(Of frm30300_Urlaubsantrag).Single()
            PersonWaehlen("1002")
            frm.BUTH04.PerformClick()
            frm.txtVONDAT.Text = "10.05.2027"
            frm.txtBISDAT.Text = "12.05.2027"
            frm.BUTH02.PerformClick()
            frm.BUTH01.PerformClick()
            Assert.That(Lesen(strFIL, "SELECT COUNT(*) FROM tblUrlaubsantrag WHERE UASTATUS = 1").Rows(0)(0), [Is].EqualTo(1))
            ' Forces the next check soon; exactly one pop-up must follow for the new status-1
            ' request.
            Menue().timURLAUB.Interval = 100 ' statt der fünf Minuten bis zur nächsten Prüfung
            Menue().timURLAUB.Enabled = True
            Assert.That(Warten(Function() intPOPUP = 1, 10), "kein Hinweis auf den neuen Antrag")
        End Using
        Assert.That(Fehler.Concat(Meldungen), [Is].Empty)
    End Sub
    ''' <summary>
    ''' Druckt wie der Benutzer: im Druckdialog den Drucker bestätigen (der Testlauf richtet den CUPS-Drucker QST ein), die
    ''' Vorschau schließen, sobald sie ihre Seiten erzeugt hat. Gibt je erzeugter Seite HasMorePages und die Lage zurück.
    ''' </summary>
    Private Function Drucken(btn As Button, doc As Drawing.Printing.PrintDocument) As List(Of String)
        ' One entry per printed page: HasMorePages followed by quer for landscape or hoch for
        ' portrait bounds.
        Dim lstSEITEN As New List(Of String)
        AddHandler doc.PrintPage, Sub(sender As Object, e As Drawing.Printing.PrintPageEventArgs) lstSEITEN.Add(e.HasMorePages & If(e.PageBounds.Width > e.PageBounds.Height, " quer", " hoch"))
        Using tim As New Timer With {.Interval = 200, .Enabled = True}
            AddHandler tim.Tick, Sub()
                                     For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
                                         ' Confirms the print dialog by its accept button.
                                         If f.Text = "Print" AndAlso f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick()
                                         ' The preview closes only once a page reporting no
                                         ' further pages has been recorded, so every page gets
                                         ' rendered first.
                                         If TypeOf f Is PrintPreviewDialog AndAlso lstSEITEN.Count > 0 AndAlso lstSEITEN.Last().StartsWith("False") Then f.Close()
                                     Next
                                 End Sub
            ' The timer runs during the click, which returns only once the print dialog and
            ' preview are closed.
            btn.PerformClick()
        End Using
        Return lstSEITEN
    End Function

    <Test>
    Public Sub Wochenplan_druckt_zwei_Seiten()
        AdminAnmelden(strFIL)
        Schicht("1001", datMO, 800, 1600)
        Schicht("1002", datMO.AddDays(5), 800, 1200)
        Dim frm As frm30110_PEP_Woche = Wochenplan()
        AbteilungWaehlen(frm.butABTL)
        ' Mo-Fr auf der ersten, Sa/So auf der zweiten Seite, beide im Querformat
        Assert.That(Drucken(frm.BUTH06, frm.PrintDocument1).Take(2), [Is].EqualTo({"True quer", "False quer"}))
        Assert.That(Fehler.Concat(Meldungen), [Is].Empty)
    End Sub
End Class
