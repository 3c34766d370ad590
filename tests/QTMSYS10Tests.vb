' These NUnit tests drive the maintenance form frmMAIN through its options. Each test selects a
' radio option, fills fields and clicks Execute, then checks the message-box texts, registry
' values, database rows, files or started processes. SetUp builds a fresh installation folder and
' registry key, starts the message-box answering timer and only then shows the form. TearDown
' disposes the form and kills any QSTREG10 or QSYSUP70 processes. Answers for confirmation dialogs
' go into Antworten before the click, because the timer dequeues them in order and answers OK when
' the queue is empty.
Imports QTMSYS10

''' <summary>Das Wartungsprogramm QTMSYS10: Option wählen, dann "Ausführen".</summary>
<TestFixture>
Public Class QTMSYS10Tests
    ''' <summary>
    ''' Temporary installation folder from NeueInstallation; the tests read and change its SQLite
    ''' databases directly with Lesen.
    ''' </summary>
    Private strDIR As String
    Private frm As frmMAIN

    <SetUp>
    Public Sub Starten()
        strDIR = NeueInstallation()
        ' The timer starts before the form is created, so any message box raised while the form is
        ' constructed or shown is answered and recorded in Meldungen.
        MeldungenBeantworten()
        frm = New frmMAIN
        frm.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub Aufraeumen()
        frm.Dispose()
        ' Programme finds processes by command line in /proc, because under Mono they run as
        ' mono-sgen, and it skips the test process itself. Killing them keeps programs started by
        ' one test from lingering into the next.
        For Each p In Programme("QSTREG10.EXE").Concat(Programme("QSYSUP70.EXE"))
            p.Kill()
        Next
    End Sub

    ''' <summary>
    ''' The answers are queued before the click because PerformClick may open a modal message box
    ''' that blocks until the timer answers it from the queue.
    ''' </summary>
    Private Sub Ausfuehren(opt As RadioButton, ParamArray arrANTWORT() As DialogResult)
        For Each a In arrANTWORT
            Antworten.Enqueue(a)
        Next
        opt.Checked = True
        frm.ExecuteButton.PerformClick()
    End Sub

    <Test>
    Public Sub Reorganisation_verdichtet_die_Datenbanken()
        ' Lesen also runs statements that return no rows; this client row must survive the
        ' reorganisation and is read back afterwards.
        Lesen(Path.Combine(strDIR, "QTMFIL10.accdb"), "INSERT INTO tblMandant (MANR, MABEZ) VALUES ('7', 'Krone')")
        Ausfuehren(frm.ReorganizeOption, DialogResult.Yes)
        Assert.That(Meldungen.Last(), [Is].EqualTo("Die Reorganisation ist beendet."))
        Assert.That(frm.lbxMESSAGE.Items.Count, [Is].EqualTo(3))
        Assert.That(Lesen(Path.Combine(strDIR, "QTMFIL10.accdb"), "SELECT MABEZ FROM tblMandant").Rows(0)(0), [Is].EqualTo("Krone"))
        ' No *_NEW.accdb working copies may be left in the folder after a successful run.
        Assert.That(Directory.GetFiles(strDIR, "*_NEW.accdb"), [Is].Empty)

        ' Without the journal database, the second reorganisation must end with the error message
        ' instead.
        File.Delete(Path.Combine(strDIR, "QTMJOU10.accdb"))
        Ausfuehren(frm.ReorganizeOption, DialogResult.Yes)
        Assert.That(Meldungen.Last(), Does.StartWith("Fehler beim Reorganisieren"))
    End Sub

    <Test>
    Public Sub Pfade_werden_mit_Funktionskennwort_gespeichert()
        Dim strZIEL As String = Path.Combine(strDIR, "NEU")
        Directory.CreateDirectory(strZIEL)
        frm.PathsOption.Checked = True
        frm.DatabasePathBox.Text = Path.Combine(strZIEL, "QTMFIL10.accdb")
        ' A wrong function password is rejected first; the retry enters today's date as yyyyMMdd.
        frm.tbx12.Text = "falsch"
        frm.ExecuteButton.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Das Kennwort ist falsch!"))
        frm.tbx12.Text = Format(Now, "yyyyMMdd")
        frm.ExecuteButton.PerformClick() ' kopiert die Schlüsseldatei, die install.sh in den Programmordner legt
        Assert.That(Meldungen.Last(), [Is].EqualTo("Die Pfadnamen wurden gespeichert."))
        Assert.That(File.Exists(Path.Combine(strZIEL, strPcACCNAME)), "Schlüsseldatei nicht kopiert")
        Assert.That(RegWert("basepath"), [Is].EqualTo(Path.Combine(strZIEL, "QTMFIL10.accdb")))
        ' Saving the installed program-folder path again must also succeed.
        frm.DatabasePathBox.Text = Path.Combine(Application.StartupPath, "QTMFIL10.accdb") ' die installierten Pfade noch einmal
        frm.ExecuteButton.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Die Pfadnamen wurden gespeichert."))
    End Sub

    <Test>
    Public Sub Lizenzschluessel_wird_geholt_und_abgewiesen()
        Ausfuehren(frm.LicenseEntryOption)
        Assert.That(Meldungen.Last(), [Is].EqualTo("Bitte geben Sie unbedingt Ihre Kundennummer ein!"))
        ' This sets up a random customer folder on the test SFTP server with a check file and the
        ' key file, plus the access string that SftpZugang builds (host 32, user 16, password 20,
        ' fingerprint).
        Dim strKDNR As String = SftpKundenordner()
        File.WriteAllText(Path.Combine(SftpWurzel, strKDNR, strPcFTPCHK), "install")
        File.WriteAllText(Path.Combine(SftpWurzel, strKDNR, frm.strLCKFILE), "schlüssel")
        strLCKEY210 = SftpZugang()
        ' strOUTPATH is private, so it is set by reflection, with a trailing backslash.
        SetzeFeld(frm, "strOUTPATH", Application.StartupPath & "\") ' wie beim Aufruf mit dem Programmordner als Argument
        frm.txtKDNR.Text = strKDNR
        frm.txtFIRMA.Text = "Krone GmbH"
        frm.txtSTR.Text = "Hauptstr. 1"
        frm.txtPLZ.Text = "12345"
        frm.txtORT.Text = "Berlin"
        frm.txtLICKEY.Text = "ABC"
        frm.ExecuteButton.PerformClick()
        Assert.That(Meldungen.Last(), Does.StartWith("Der eingegebene Lizenzschlüssel ist falsch"))
        ' The key file is downloaded even though license key ABC is rejected, and no tblLizenz row
        ' is written; it is deleted afterwards so later tests do not see it.
        Assert.That(File.ReadAllText(Path.Combine(Application.StartupPath, frm.strLCKFILE)), [Is].EqualTo("schlüssel"))
        Assert.That(Lesen(Path.Combine(strDIR, "QTMFIL10.accdb"), "SELECT * FROM tblLizenz WHERE LIZENZ = 'ABC'").Rows.Count, [Is].EqualTo(0))
        File.Delete(Path.Combine(Application.StartupPath, frm.strLCKFILE))
    End Sub

    <Test>
    Public Sub Funktionskennwort_wird_geaendert()
        frm.tbx09.Text = "alt"
        Ausfuehren(frm.ChangePasswordOption)
        Assert.That(Meldungen.Last(), [Is].EqualTo("Das alte Kennwort ist falsch!"))
        frm.tbx09.Text = Format(Now, "yyyyMMdd")
        frm.tbx10.Text = "Geheim12"
        frm.tbx11.Text = "Geheim12"
        frm.ExecuteButton.PerformClick()
        ' The stored function password is expected as exactly 16 digits, not the plain text.
        Assert.That(CStr(RegWert("funpwd")), Does.Match("^[0-9]{16}$"))
        frm.Dispose()
        frm = New frmMAIN
        frm.Show()
        ' The new form instance reads the changed password. Clearing Meldungen means only the
        ' second attempt's messages are checked for "falsch".
        Meldungen.Clear()
        frm.tbx09.Text = "Geheim12"
        frm.tbx10.Text = "Anders34"
        frm.tbx11.Text = "Anders34"
        Ausfuehren(frm.ChangePasswordOption)
        Assert.That(Meldungen, Has.None.Contains("falsch"))
    End Sub

    <Test>
    Public Sub Intervall_wird_gespeichert()
        Ausfuehren(frm.SyncIntervalOption)
        Assert.That(Meldungen.Last(), Does.StartWith("Bitte geben Sie unbedingt das Interval"))
        ' An empty interval is refused first; the value is then stored in the registry as the
        ' string "10".
        frm.txtINTVAL.Text = "10"
        frm.ExecuteButton.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Der Wert wurde gespeichert."))
        Assert.That(RegWert("excinterval"), [Is].EqualTo("10"))
    End Sub

    <Test>
    Public Sub Datenaustausch_wird_ab_und_angeschaltet()
        Const strRUN As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        frm.NoExchangeCheckBox.Checked = False
        Ausfuehren(frm.NoExchangeOption)
        ' When exchange is enabled, the Run value must end with QTMEXC10.EXE followed by a double
        ' quote. When it is disabled, the value is removed and noexchange becomes 1.
        Assert.That(CStr(RegWert("QUISYTIME", strRUN)), Does.EndWith("QTMEXC10.EXE" & Chr(34)))
        Assert.That(RegWert("noexchange"), [Is].EqualTo(0))
        frm.NoExchangeCheckBox.Checked = True
        frm.ExecuteButton.PerformClick()
        Assert.That(RegWert("QUISYTIME", strRUN), [Is].Null)
        Assert.That(RegWert("noexchange"), [Is].EqualTo(1))
        Assert.That(Meldungen.Last(), Does.Contain("nicht mehr gestartet"))
    End Sub

    <Test>
    Public Sub Lizenzanforderung_und_Fernwartung_werden_gestartet()
        Ausfuehren(frm.LicenseRequestOption)
        ' Warten keeps the message loop running for up to 20 seconds while polling for the
        ' launched process.
        Assert.That(Warten(Function() Programme("QSTREG10.EXE").Count > 0), "QSTREG10 nicht gestartet")
        frm.butFERN.PerformClick()
        Assert.That(Warten(Function() Programme("QSYSUP70.EXE").Count > 0), "QSYSUP70 nicht gestartet")
    End Sub
End Class
