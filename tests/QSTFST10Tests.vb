Imports QSTFST10

''' <summary>Der Erststart-Assistent QSTFST10: Seite für Seite mit "weiter", geschrieben wird in QTMFIL10.accdb des Programmordners.</summary>
<TestFixture>
Public Class QSTFST10Tests
    Private strDIR As String
    Private strDB As String = Path.Combine(Application.StartupPath, "QTMFIL10.accdb")
    Private frm As frm1000_Wilkommen

    <SetUp>
    Public Sub Vorbereiten()
        strDIR = NeueInstallation()
        File.Copy(strDB, strDB & ".bak", True)
        File.Copy(Path.Combine(strDIR, "QTMFIL10.accdb"), strDB, True)
        MeldungenBeantworten()
        frm = New frm1000_Wilkommen
        frm.Show()
    End Sub

    <TearDown>
    Public Sub Aufraeumen()
        Aufraeumen_Formulare()
        File.Copy(strDB & ".bak", strDB, True)
        File.Delete(strDB & ".bak")
        Environment.SetEnvironmentVariable("BROWSER", Nothing)
        Environment.CurrentDirectory = Application.StartupPath
    End Sub

    ''' <summary>Die zuletzt geöffnete Seite (die Folgeseiten sind Standardinstanzen).</summary>
    Private Function Seite(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>Geht mit gültigen Eingaben durch den Assistenten, bis die Seite T offen ist (ohne FTP, mit Netzwerkordner).</summary>
    Private Function Bis(Of T As Form)() As T
        Dim schritte() As Action = {
            Sub() frm.butWEITER.PerformClick(),
            Sub()
                Seite(Of frm1035_Kennwort).txtKENNWORT.Text = "Geheim1"
                Seite(Of frm1035_Kennwort).butWEITER.PerformClick()
            End Sub,
            Sub()
                Seite(Of frm1050_Mandant).txtMABEZ.Text = "Krone GmbH"
                Seite(Of frm1050_Mandant).butWEITER.PerformClick()
            End Sub,
            Sub()
                Seite(Of frm1100_Standort).txtSTOBEZ.Text = "Berlin"
                Seite(Of frm1100_Standort).cbxBULA.SelectedItem = "Berlin"
                Seite(Of frm1100_Standort).butWEITER.PerformClick()
            End Sub,
            Sub() Seite(Of frm1150_FTP).butWEITER.PerformClick(),
            Sub()
                Seite(Of frm1200_NetzwerkOrdner).txtFOLDER.Text = strDIR
                Seite(Of frm1200_NetzwerkOrdner).butWEITER.PerformClick()
            End Sub,
            Sub() Seite(Of frm1250_EMAIL).butWEITER.PerformClick(),
            Sub() Seite(Of frm1300_Abteilung).butWEITER.PerformClick()}
        For Each schritt In schritte
            If Seite(Of T)() IsNot Nothing Then Exit For
            schritt()
        Next
        Assert.That(Seite(Of T)(), [Is].Not.Null, "Seite nicht erreicht: " & String.Join(" | ", Meldungen))
        Return Seite(Of T)()
    End Function

    Private Function FIL(strSQL As String) As DataRow
        Return Lesen(strDB, strSQL).Rows.Cast(Of DataRow).FirstOrDefault()
    End Function

    <Test>
    Public Sub Willkommen_zeigt_den_Text_und_oeffnet_die_Anleitung()
        Assert.That(frm.lbl02.Text, Does.StartWith("Damit Sie möglichst schnell mit QUISY Time arbeiten können"))
        AnzeigeMitschreiben(strDIR)
        frm.Button1.PerformClick() ' die Anleitung, die install.sh in den Programmordner legt
        Assert.That(Angezeigt(Path.Combine(Application.StartupPath, "QT_FIRST_STEPS.PDF")), "kein Anzeigeprogramm aufgerufen " & String.Join(" | ", Meldungen))
    End Sub

    <Test>
    Public Sub Datenbank_im_Programmordner_oder_zur_Auswahl()
        Dim frm1035 = Bis(Of frm1035_Kennwort)()
        Assert.That(modDECLARATIVES.conFIL.State, [Is].EqualTo(ConnectionState.Open))
        Assert.That(modDECLARATIVES.strCONFIL, Does.Contain(Application.StartupPath))
        frm1035.Dispose()
        modDECLARATIVES.conFIL.Close()
        File.Delete(strDB)
        frm.butWEITER.PerformClick()
        Dim frm1025 = Seite(Of frm1025_Datenbank)()
        Assert.That(frm1025, [Is].Not.Null, "Auswahlseite fehlt")
        Environment.CurrentDirectory = Path.Combine(strDIR, "REPORTS")
        frm1025.butWEITER.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Bitte wählen Sie die Datenbank  QTMFIL10.accdb  aus!"))
        Assert.That(Seite(Of frm1035_Kennwort)(), [Is].Null)
        ' die Datenbank im Dateidialog wählen (Mono: Dateiname ins Feld, "Öffnen"); Arbeitsordner bleibt REPORTS
        Dim dlg As OpenFileDialog = frm1025.OpenFileDialog1
        Dim feld = Function(strNAME As String) GetType(FileDialog).GetField(strNAME, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg)
        Dim tim As New Timer With {.Interval = 100}
        AddHandler tim.Tick, Sub()
                                 If feld("form") Is Nothing OrElse Not CType(feld("form"), Form).Visible Then Return
                                 tim.Stop()
                                 CType(feld("fileNameComboBox"), ComboBox).Text = Path.Combine(strDIR, "QTMFIL10.accdb")
                                 CType(feld("openSaveButton"), Button).PerformClick()
                             End Sub
        tim.Start()
        frm1025.butDB.PerformClick()
        tim.Dispose()
        Assert.That(frm1025.txtDB.Text, [Is].EqualTo(Path.Combine(strDIR, "QTMFIL10.accdb")))
        frm1025.butWEITER.PerformClick()
        Assert.That(Seite(Of frm1035_Kennwort)(), [Is].Not.Null)
        Assert.That(modDECLARATIVES.conFIL.State, [Is].EqualTo(ConnectionState.Open))
        Assert.That(modDECLARATIVES.strCONFIL, Does.Contain(strDIR))
    End Sub

    <Test>
    Public Sub Kennwort_wird_verlangt_und_gemerkt()
        Dim frm1035 = Bis(Of frm1035_Kennwort)()
        frm1035.butWEITER.PerformClick()
        Assert.That(Meldungen.Last(), [Is].EqualTo("Bitte geben Sie unbedingt ein Kennwort ein!"))
        Assert.That(Seite(Of frm1050_Mandant)(), [Is].Null)
        frm1035.txtKENNWORT.Text = "Geheim1"
        frm1035.butWEITER.PerformClick()
        Assert.That(modDECLARATIVES.strPcQTPWD, [Is].EqualTo("Geheim1"))
        Assert.That(Seite(Of frm1050_Mandant)(), [Is].Not.Null)
    End Sub

    <Test>
    Public Sub Mandant_wird_angelegt_und_geaendert()
        Dim frm1050 = Bis(Of frm1050_Mandant)()
        frm1050.txtMANR.Text = "K1"
        frm1050.txtMABEZ.Text = "Krone GmbH"
        frm1050.butWEITER.PerformClick()
        Assert.That(Seite(Of frm1100_Standort)(), [Is].Not.Null, String.Join(" | ", Meldungen))
        frm1050.txtMABEZ.Text = "Krone AG"
        frm1050.butWEITER.PerformClick()
        Assert.That(Lesen(strDB, "SELECT MANR, MABEZ FROM tblMandant").Rows.Cast(Of DataRow).Select(Function(r) r(0) & "=" & r(1)),
                    [Is].EqualTo({"K1=Krone AG"}))
        Assert.That(modDECLARATIVES.strPcMANR, [Is].EqualTo("K1"))
    End Sub

    <Test>
    Public Sub Standort_mit_Bundesland_und_admin_Zugang()
        Dim frm1100 = Bis(Of frm1100_Standort)()
        frm1100.txtSTONR.Text = ""
        frm1100.butWEITER.PerformClick()
        frm1100.txtSTONR.Text = "S1"
        frm1100.butWEITER.PerformClick()
        frm1100.txtSTOBEZ.Text = "München"
        frm1100.cbxBULA.Text = "Sachsn" ' vertippt: kein Bundesland der Liste
        frm1100.butWEITER.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie unbedingt die Standortnummer (oder auch ein Kürzel) ein!",
                                             "Bitte geben Sie unbedingt die Standortbezeichnung ein!",
                                             "Bitte wählen Sie unbedingt das zum Standort passende Bundesland aus!"}))
        Assert.That(Lesen(strDB, "SELECT * FROM tblStandort").Rows.Count, [Is].EqualTo(0))
        frm1100.cbxBULA.SelectedItem = "Bayern"
        frm1100.butWEITER.PerformClick()
        Assert.That(Seite(Of frm1150_FTP)(), [Is].Not.Null, String.Join(" | ", Meldungen))
        Dim drSO = FIL("SELECT SONR, SOBEZ, SOBULA FROM tblStandort")
        Assert.That({drSO(0), drSO(1), drSO(2)}, [Is].EqualTo({"S1", "München", "BY"}))
        Dim drKW = FIL("SELECT KWNAME, KWMANR, KWSTORT, KWKENN FROM tblKennwort")
        Assert.That({drKW(0), drKW(1), drKW(2), drKW(3)}, [Is].EqualTo({"admin", "1", "S1", "Geheim1"}))
    End Sub

    <Test>
    Public Sub FTP_Zugang_oder_Netzwerkordner()
        Dim frm1150 = Bis(Of frm1150_FTP)()
        frm1150.txtFTPADR.Text = "ftp.example.org"
        frm1150.butWEITER.PerformClick()
        frm1150.txtFTPUSR.Text = "zeit"
        frm1150.butWEITER.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte geben Sie unbedingt einen Benutzernamen ein!", "Bitte geben Sie unbedingt ein Kennwort ein!"}))
        frm1150.txtFTPPWD.Text = "ftp-pw"
        frm1150.butWEITER.PerformClick()
        Assert.That(frm1150.txtFTPSTO.Text, [Is].EqualTo("/"))
        Assert.That({strPcFTPADR, strPcFTPUSR, strPcFTPPWD, strPcFTPSTO}, [Is].EqualTo({"ftp.example.org", "zeit", "ftp-pw", "/"}))
        Assert.That(Seite(Of frm1250_EMAIL)(), [Is].Not.Null)
        Assert.That(Seite(Of frm1200_NetzwerkOrdner)(), [Is].Null)
        Seite(Of frm1250_EMAIL).Dispose()

        frm1150.txtFTPADR.Text = ""
        frm1150.butWEITER.PerformClick()
        Assert.That({strPcFTPADR, strPcFTPUSR, strPcFTPPWD, strPcFTPSTO}, [Is].EqualTo({"", "", "", ""}))
        Dim frm1200 = Seite(Of frm1200_NetzwerkOrdner)()
        frm1200.butWEITER.PerformClick()
        Assert.That(Meldungen.Last(), Does.StartWith("Bitte geben Sie unbedingt einen Netzwerkordner an"))
        Assert.That(Seite(Of frm1250_EMAIL)(), [Is].Null)
        frm1200.txtFOLDER.Text = strDIR
        frm1200.butWEITER.PerformClick()
        Assert.That(strPcNETZ, [Is].EqualTo(strDIR))
        Assert.That(Seite(Of frm1250_EMAIL)(), [Is].Not.Null)
    End Sub

    <Test>
    Public Sub EMail_Daten_und_Parameter_werden_gespeichert()
        Dim frm1250 = Bis(Of frm1250_EMAIL)()
        frm1250.txtSMTPADR.Text = "smtp.example.org"
        frm1250.butWEITER.PerformClick()
        frm1250.txtSMTPUSR.Text = "zeit@example.org"
        frm1250.butWEITER.PerformClick()
        frm1250.txtSMTPPWD.Text = "mail-pw"
        frm1250.butWEITER.PerformClick()
        frm1250.txtSMTPPORT.Text = "587"
        frm1250.butWEITER.PerformClick()
        Assert.That(Meldungen, [Is].EqualTo({"Bitte erfassen Sie unbedingt Ihren Benutzernamen!", "Bitte erfassen Sie unbedingt das Kennwort!",
                                             "Bitte erfassen Sie unbedingt die korrekte Port-Nummer!", "Bitte erfassen Sie unbedingt Ihre eigene E-Mail-Adresse!"}))
        Assert.That(Lesen(strDB, "SELECT * FROM tblParameter").Rows.Count, [Is].EqualTo(0))
        frm1250.txtEMEIG.Text = "chef@example.org"
        frm1250.chkSMTPSSL.Checked = True
        frm1250.butWEITER.PerformClick()
        Assert.That(Seite(Of frm1300_Abteilung)(), [Is].Not.Null, String.Join(" | ", Meldungen))
        Dim drPA = FIL("SELECT PFMANR, PFSTORT, PFPENR, PFSTDKAL, PFBUNR, PFINTVAL, PFFREISA, PFFREISO, PFFREIFT, PFSMTP, PFEMUSR, PFEMPWD, " &
                       "PFEMPORT, PFEMEIG, PFEMSSL, PFEMAUTH, PFFTPADR, PFEXPATH FROM tblParameter")
        Assert.That(drPA.ItemArray, [Is].EqualTo(New Object() {"1", "1", 1, 1, 1, 5, True, True, True, "smtp.example.org", "zeit@example.org", "mail-pw",
                                                                 "587", "chef@example.org", True, False, "", strDIR}))
        Assert.That(FIL("SELECT KWKENN FROM tblKennwort WHERE KWNAME = 'admin'")(0), [Is].EqualTo("Geheim1"))

        ' zweiter Durchlauf ohne E-Mail: die Zeile von Mandant und Standort wird geändert
        frm1250.txtSMTPADR.Text = ""
        frm1250.butWEITER.PerformClick()
        drPA = FIL("SELECT COUNT(*), PFSMTP, PFEMUSR, PFEMPORT, PFEMSSL, PFPENR FROM tblParameter")
        Assert.That(drPA.ItemArray, [Is].EqualTo(New Object() {1, "", "", "0", False, 1}))
    End Sub

    <Test>
    Public Sub Abteilungen_werden_beim_Verlassen_gespeichert()
        Dim frm1300 = Bis(Of frm1300_Abteilung)()
        frm1300.txtABNR.Text = "10"
        frm1300.txtABBEZ.Focus()
        frm1300.txtABNR.Focus()
        Assert.That(Lesen(strDB, "SELECT * FROM tblAbteilung").Rows.Count, [Is].EqualTo(0), "ohne Bezeichnung gespeichert")
        frm1300.txtABBEZ.Text = "Verwaltung"
        frm1300.txtABBEZ.Focus()
        frm1300.txtABNR.Focus()
        Application.DoEvents()
        Dim drAB = FIL("SELECT ABMANR, ABSTORT, ABNR, ABBEZ FROM tblAbteilung")
        Assert.That(drAB, [Is].Not.Null, "nicht gespeichert")
        Assert.That(drAB.ItemArray, [Is].EqualTo({"1", "1", "10", "Verwaltung"}))
        Assert.That(frm1300.dgv01.Rows(0).Cells(1).Value, [Is].EqualTo("Verwaltung"))
        Assert.That(frm1300.dgv01.Columns(1).HeaderText, [Is].EqualTo("Bezeichnung"))
        frm1300.txtABBEZ.Text = "Buchhaltung"
        frm1300.txtABBEZ.Focus()
        frm1300.txtABNR.Focus()
        Assert.That(Lesen(strDB, "SELECT ABNR, ABBEZ FROM tblAbteilung").Rows.Cast(Of DataRow).Select(Function(r) r(0) & "=" & r(1)),
                    [Is].EqualTo({"10=Buchhaltung"}))
        Assert.That(frm1300.dgv01.Rows(0).Cells(1).Value, [Is].EqualTo("Buchhaltung"))
    End Sub

    <Test>
    Public Sub Schlussseite_beendet_den_Assistenten()
        Dim frm9000 = Bis(Of frm9000_SCHLUSS)()
        Assert.That(frm9000.lbl02.Text, Does.StartWith("Die Einrichtung von QUISY Time ist abgeschlossen."))
        frm9000.butENDE.PerformClick()
        Application.DoEvents()
        Assert.That(Application.OpenForms.Count, [Is].EqualTo(0))
        Assert.That(modDECLARATIVES.conFIL.State, [Is].EqualTo(ConnectionState.Closed))
    End Sub

    <Test>
    Public Sub Nach_dem_Assistenten_meldet_sich_admin_in_QSTIME10_an()
        Bis(Of frm1300_Abteilung)()
        Aufraeumen_Formulare()
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\BRIVIVEL\QSYTIME").SetValue("basepath", strDB)
        QSTIME10.modDECLARATIVES.strLCKEY211 = New String("x"c, 14)
        Assert.That(QSTIME10Anmelden("admin", "Geheim1"), [Is].Not.Null, "Hauptmenü nicht geöffnet: " & String.Join(" | ", Meldungen) & String.Join(" | ", Fehler))
        Assert.That({QSTIME10.modDECLARATIVES.strPcUSER, QSTIME10.modDECLARATIVES.strPcMANR, QSTIME10.modDECLARATIVES.strPcSTORT,
                     QSTIME10.modDECLARATIVES.strPcBTRBEZ}, [Is].EqualTo({"admin", "1", "1", "Krone GmbH"}))
    End Sub

    Private Sub Aufraeumen_Formulare()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        modDECLARATIVES.conFIL.Close()
    End Sub
End Class
