''' <summary>Der Starter QSTSTR10: Updates einspielen, Weiterleitung, Lizenztage, Abgleich mit dem Server.</summary>
<TestFixture>
Public Class QSTSTR10Tests
    ''' <summary>
    ''' Installation folder; the first-start test replaces it with one made by
    ''' NeueInstallation("0").
    ''' </summary>
    Private strDIR As String
    ''' <summary>
    ''' Starter form opened by Starten, disposed in TearDown if still open.
    ''' </summary>
    Private frm As QSTSTR10.frmMAIN

    <SetUp>
    Public Sub Vorbereiten()
        strDIR = NeueInstallation("1")
    End Sub

    <TearDown>
    Public Sub Aufraeumen()
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Dispose()
        ' Both programs outlive the test and would satisfy the next test's process check.
        For Each p In Programme("QSTFST10.EXE").Concat(Programme("QSTIME10.EXE"))
            p.Kill()
        Next
        ' Files an update copies into the program folder, plus the update log, so the next test
        ' reads no old results.
        For Each strDAT In {"QST_TEST_NEU.TXT", "REPORTS/QST_TEST.lst", "PROTOKOLL_UPDATE.TXT"}
            File.Delete(Path.Combine(Application.StartupPath, strDAT))
        Next
    End Sub

    Private Sub Starten()
        QSTSTR10.modLockNET.oLCK1 = Nothing ' wie in einem neuen Prozess: die Lizenzprüfung läuft erneut
        ' Marks the licence as valid before the form is created.
        QSTSTR10.modLockNET.bolPcLIZENZ = True
        MeldungenBeantworten()
        frm = New QSTSTR10.frmMAIN
        frm.Show()
    End Sub

    Private Function Protokoll() As String
        Dim strDAT As String = Path.Combine(Application.StartupPath, "PROTOKOLL_UPDATE.TXT")
        ' An empty string when no log exists keeps the Contains checks from throwing.
        Return If(File.Exists(strDAT), File.ReadAllText(strDAT), "")
    End Function

    <Test>
    Public Sub Erststart_spielt_Updates_ein_und_startet_den_Assistenten()
        ' Files in UPDATE go to the program folder, and .lst files into REPORTS, as the checks
        ' below show.
        strDIR = NeueInstallation("0")
        Directory.CreateDirectory(Path.Combine(strDIR, "UPDATE"))
        File.WriteAllText(Path.Combine(strDIR, "UPDATE", "QST_TEST_NEU.TXT"), "neu")
        File.WriteAllText(Path.Combine(strDIR, "UPDATE", "QST_TEST.lst"), "layout")
        Starten()
        Assert.That(Warten(Function() Protokoll().Contains("starte")), "Protokoll: " & Protokoll())
        Assert.That(File.ReadAllText(Path.Combine(Application.StartupPath, "QST_TEST_NEU.TXT")), [Is].EqualTo("neu"))
        Assert.That(File.Exists(Path.Combine(Application.StartupPath, "REPORTS", "QST_TEST.lst")))
        Assert.That(Protokoll(), Does.Contain("kopiere").And.Contain("QSTFST10.EXE"))
        ' The start leaves 'wizzard' set to '1' in the registry.
        Assert.That(RegWert("wizzard"), [Is].EqualTo("1"))
        Assert.That(Warten(Function() Programme("QSTFST10.EXE").Count > 0), "Assistent nicht gestartet")
    End Sub

    <Test>
    Public Sub Folgestart_startet_das_Hauptprogramm()
        Starten()
        Assert.That(Warten(Function() Protokoll().Contains("starte")), Protokoll() & String.Join(" | ", Meldungen))
        Assert.That(Protokoll(), Does.Contain("QSTIME10.EXE"))
        Assert.That(RegWert("wizzard"), [Is].EqualTo("1"))
        Assert.That(Warten(Function() Programme("QSTIME10.EXE").Count > 0), "Hauptprogramm nicht gestartet")
    End Sub

    <Test>
    Public Sub Hinter_der_Lizenzpruefung_holt_er_Updates_und_stempelt_die_Lizenz()
        QSTSTR10.modLockNET.sevLockInit() ' bildet die Namen der Prüf- und Update-Dateien
        Dim strKDNR As String = SftpKundenordner()
        ' strPcFTPUPD is a server path; trimming its slashes makes it relative to the SFTP root.
        Dim strUPD As String = Path.Combine(SftpWurzel, QSTSTR10.modLockNET.strPcFTPUPD.Trim("/"c))
        Directory.CreateDirectory(strUPD)
        ' The same OK.TXT content goes into the update folder and the customer folder.
        File.WriteAllText(Path.Combine(strUPD, "OK.TXT"), "v2")
        File.WriteAllText(Path.Combine(strUPD, "QST_TEST_NEU2.TXT"), "neu2")
        File.WriteAllText(Path.Combine(SftpWurzel, strKDNR, "OK.TXT"), "v2")
        File.WriteAllText(Path.Combine(SftpWurzel, strKDNR, QSTSTR10.modLockNET.strPcFTPCHK), "")
        ' die Datenbank der Installation: UPDATE\ daneben, im Programmordner, legt install.sh an
        strDIR = Application.StartupPath
        ' Points the starter at the database in the program folder.
        Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\BRIVIVEL\QSYTIME", True).SetValue("basepath", Path.Combine(strDIR, "QTMFIL10.accdb"))
        Lesen(Path.Combine(strDIR, "QTMFIL10.accdb"), "DELETE FROM tblLizenz")
        ' An old LZDAT that the run must replace with today's date.
        Lesen(Path.Combine(strDIR, "QTMFIL10.accdb"), "INSERT INTO tblLizenz (LIZENZ, LZDAT) VALUES ('X', '2020-01-01 00:00:00')")
        QSTSTR10.modDECLARATIVES.strLCKEY101 = strKDNR
        QSTSTR10.modDECLARATIVES.strLCKEY210 = SftpZugang()
        QSTSTR10.modDECLARATIVES.strLCKEY211 = New String("x"c, 28)
        Starten()
        ' The starter form disposes itself when done; waits up to 30 seconds.
        Assert.That(Warten(Function() frm.IsDisposed, 30), "Protokoll: " & Protokoll())
        Assert.That(File.ReadAllText(Path.Combine(strDIR, "UPDATE", "QST_TEST_NEU2.TXT")), [Is].EqualTo("neu2"))
        Assert.That(CDate(Lesen(Path.Combine(strDIR, "QTMFIL10.accdb"), "SELECT LZDAT FROM tblLizenz").Rows(0)(0)), [Is].EqualTo(Today))
    End Sub

    <Test>
    Public Sub Lizenztage_warnen_ab_24_und_beenden_ueber_30()
        ' With 25 days the starter warns and then either starts or reports 'nicht gefunden'.
        SetzeTageSeitErsterNutzung(25)
        Starten()
        Assert.That(Warten(Function() Protokoll().Contains("starte") Or Meldung("nicht gefunden")))
        Assert.That(Meldung("seit über 25 Tagen"), "Warnung fehlt")
        ' Disposes the first form and kills started programs before the second run.
        Aufraeumen()
        Meldungen.Clear()
        SetzeTageSeitErsterNutzung(31)
        Starten()
        Assert.That(Warten(Function() Meldung("seit über 30 Tagen"), 10), "keine Meldung")
        ' Waits two seconds so that a start, if one happened, would show in the log.
        Warten(Function() False, 2)
        Assert.That(Protokoll(), Does.Not.Contain("starte"))
    End Sub
End Class
