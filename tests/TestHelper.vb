Imports System.Data
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' Hilfen der Tests: ein Installationsordner mit frischen Datenbanken aus db/*.sql, der Registry-Schlüssel
''' darauf, Meldungsfenster beantworten (Text merken) und warten, während die Formulare laufen.
''' </summary>
Public Module TestHelper
    Public Meldungen As New List(Of String)
    Public Fehler As New List(Of String)
    Public Antworten As New Queue(Of DialogResult)
    Private WithEvents timBOX As Timer

    Public Function RepoRoot() As String
        Dim strDIR As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(strDIR, "db"))
            strDIR = Path.GetDirectoryName(strDIR)
        Loop
        Return strDIR
    End Function

    ''' <summary>Legt einen Ordner an wie die Installation (Datenbanken, REPORTS) und setzt die Registry darauf.</summary>
    Public Function NeueInstallation(Optional strWIZZARD As String = "1") As String
        Dim strDIR As String = Path.Combine(Path.GetTempPath(), "qst_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(strDIR, "REPORTS"))
        For Each strDB In {"QTMFIL10", "QTMLOC10", "QTMMES10", "QTMTMP10", "QTMJOU10"}
            Using cn As New SqliteConnection("Data Source=" & Path.Combine(strDIR, strDB & ".accdb"))
                cn.Open()
                Using cm As SqliteCommand = cn.CreateCommand()
                    cm.CommandText = File.ReadAllText(Path.Combine(RepoRoot(), "db", strDB & ".sql"))
                    cm.ExecuteNonQuery()
                End Using
            End Using
        Next
        Registry.CurrentUser.DeleteSubKeyTree("Software\BRIVIVEL\QSYTIME", False)
        Dim regKEY As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\BRIVIVEL\QSYTIME")
        regKEY.SetValue("basepath", Path.Combine(strDIR, "QTMFIL10.accdb"))
        regKEY.SetValue("progpath", Path.Combine(Application.StartupPath, "QSTIME10.EXE"))
        regKEY.SetValue("wizzard", strWIZZARD)
        regKEY.Close()
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").Close()
        SetzeTageSeitErsterNutzung(0)
        Meldungen.Clear()
        Fehler.Clear()
        Return strDIR
    End Function

    ''' <summary>Erster Nutzungstag, den der sevLock-Platzhalter für DaysUsed zählt.</summary>
    Public Sub SetzeTageSeitErsterNutzung(intTAGE As Integer)
        Dim strDAT As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "sevLock", "FirstUse.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(strDAT))
        File.WriteAllText(strDAT, Today.AddDays(-intTAGE).ToString("yyyy-MM-dd"))
    End Sub

    ''' <summary>
    ''' QSTIME10 wie in einem neuen Prozess, hinter der Lizenzprüfung: Datenobjekte neu, die Prüfung läuft erneut,
    ''' frische Datenbanken (LOC, MES und TMP öffnet es im Programmordner) und das Datenbankkennwort, das die zweite
    ''' Schlüsseldatei liefert (ab dem 15. Zeichen, hier leer). Gibt den Datenbankordner zurück.
    ''' </summary>
    Public Function QSTIME10Neu() As String
        QSTIME10NeuerProzess()
        Dim strDIR As String = NeueInstallation()
        For Each strDB In {"QTMLOC10", "QTMMES10", "QTMTMP10"}
            File.Copy(Path.Combine(strDIR, strDB & ".accdb"), Path.Combine(Application.StartupPath, strDB & ".accdb"), True)
        Next
        QSTIME10.modDECLARATIVES.strLCKEY211 = New String("x"c, 14)
        MeldungenBeantworten()
        Return strDIR
    End Function

    Public Sub QSTIME10NeuerProzess()
        Application.DoEvents() ' holt die Quit-Nachricht eines Application.Exit ab (Mono), sonst endet der nächste Dialog sofort
        QSTIME10.cDB.DB_CLOSE()
        QSTIME10.cDB.conMES.Close()
        QSTIME10.cDB = New QSTIME10.clsDB
        QSTIME10.cMES = New QSTIME10.clsMES
        QSTIME10.modLockNET.oLCK1 = Nothing
        QSTIME10.modLockNET.oLCK2 = Nothing
        QSTIME10.modLockNET.bolPcLIZENZ = True
    End Sub

    ''' <summary>Meldet sich über die Anmeldemaske von QSTIME10 an; gibt die Hauptauswahl zurück (Nothing, wenn sie nicht kommt).</summary>
    Public Function QSTIME10Anmelden(strUSR As String, strPWD As String) As QSTIME10.frm10200_Auswahl
        Dim frmKW As New QSTIME10.frm10000_Kennwort
        frmKW.Show()
        frmKW.txtUSR.Text = strUSR
        frmKW.txtPWD.Text = strPWD
        frmKW.butOK.PerformClick()
        Warten(Function() Application.OpenForms.OfType(Of QSTIME10.frm10200_Auswahl).Any(), 20)
        Return Application.OpenForms.OfType(Of QSTIME10.frm10200_Auswahl).FirstOrDefault()
    End Function

    ''' <summary>Meldet admin (Start12) über die Anmeldemaske an; Mandanten 1/2, Standort 1 und Parameter, wie sie der Start-Assistent (QSTFST10) schreibt.</summary>
    Public Sub AdminAnmelden(strFIL As String)
        Lesen(strFIL, "INSERT INTO tblMandant (MANR, MABEZ) VALUES ('1', 'Krone GmbH'), ('2', 'Linde AG')")
        Lesen(strFIL, "INSERT INTO tblStandort (SONR, SOBEZ, SOBULA) VALUES ('1', 'Berlin', 'BE')")
        Lesen(strFIL, "INSERT INTO tblKennwort (KWNAME, KWKENN, KWMANR, KWSTORT) VALUES ('admin', 'Start12', '1', '1')")
        Lesen(strFIL, "INSERT INTO tblParameter (PFMANR, PFSTORT, PFPENR, PFSTDKAL, PFBUNR, PFINTVAL, PFFREISA, PFFREISO, PFFREIFT, " &
              "PFSMTP, PFEMUSR, PFEMPWD, PFEMPORT, PFEMEIG, PFEMSSL) VALUES ('1', '1', 1, 1, 1, 5, -1, -1, -1, '127.0.0.1', 'zeit@krone.example', 'Mail-Kennwort', '25', '', -1)") ' Ja wie Access: -1
        QSTIME10Anmelden("admin", "Start12")
        Assert.That(QSTIME10.strPcUSER, [Is].EqualTo("admin"), String.Join(" / ", Meldungen))
        ' die erste Prüfung auf offene Urlaubsanträge (1 s nach dem Start) abwarten; die nächste kommt erst nach fünf Minuten, nicht mitten im Test
        Warten(Function() Not Menue().timURLAUB.Enabled Or Menue().timURLAUB.Interval > 1000, 5)
    End Sub

    Public Function Menue() As QSTIME10.frm10200_Auswahl
        Return Application.OpenForms.OfType(Of QSTIME10.frm10200_Auswahl).Single()
    End Function

    Private lstTIMER As New List(Of Timer)

    ''' <summary>Handelt im nächsten Fenster vom Typ T (auch modal), sobald aktion True gibt.</summary>
    Public Sub ImFenster(Of T As Form)(aktion As Func(Of T, Boolean))
        Dim tim As New Timer With {.Interval = 100}
        lstTIMER.Add(tim)
        AddHandler tim.Tick, Sub()
                                 Dim frm As T = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                 If frm Is Nothing OrElse Not frm.Visible Then Return
                                 tim.Stop()
                                 If aktion(frm) Then tim.Dispose() Else tim.Start()
                             End Sub
        tim.Start()
    End Sub

    ''' <summary>TearDown hinter der Anmeldung: wartende Fensteraktionen beenden, alle Fenster schließen, Datenbank zu.</summary>
    Public Sub QSTIME10Schliessen()
        lstTIMER.ForEach(Sub(t) t.Dispose())
        lstTIMER.Clear()
        For Each frm In Application.OpenForms.Cast(Of Form).ToList()
            Entsorgen(frm)
        Next
        QSTIME10.cDB.DB_CLOSE()
        Environment.SetEnvironmentVariable("BROWSER", Nothing)
    End Sub

    ''' <summary>Dispose samt den Komponenten: die Hauptauswahl gibt sie selbst nicht frei, ihr Urlaubsantrags-Timer liefe sonst in den nächsten Tests weiter.</summary>
    Public Sub Entsorgen(frm As Form)
        CType(frm.GetType().GetField("components", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(frm), IDisposable)?.Dispose()
        frm.Dispose()
    End Sub

    ''' <summary>Doppelklick (oder Klick) auf die Zeile des Rasters, deren erste Spalte strWERT hat.</summary>
    Public Sub Klicken(dgv As DataGridView, strWERT As String, Optional strEREIGNIS As String = "OnCellDoubleClick")
        Dim intZEILE As Integer = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = strWERT).Index
        dgv.CurrentCell = dgv(0, intZEILE)
        GetType(DataGridView).GetMethod(strEREIGNIS, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(dgv, {New DataGridViewCellEventArgs(0, intZEILE)})
    End Sub

    ''' <summary>Wurzel des SFTP-Servers der Tests (tests/run.sh: sshd, Benutzer qsftp, chroot).</summary>
    Public Const SftpWurzel As String = "/srv/qsftp"

    ''' <summary>Zugangsdaten, wie sie die zweite Schlüsseldatei liefert: Host (32), Benutzer (16), Kennwort (20), Fingerabdruck.</summary>
    Public Function SftpZugang() As String
        Return "127.0.0.1".PadRight(32) & "qsftp".PadRight(16) & "Qst-Test-Kennwort-20" & Environment.GetEnvironmentVariable("QST_SFTP_FPT")
    End Function

    ''' <summary>Legt auf dem SFTP-Server einen neuen Kundenordner an und gibt die Kundennummer zurück.</summary>
    Public Function SftpKundenordner() As String
        Dim strKDNR As String = New Random().Next(10000, 99999).ToString()
        Directory.CreateDirectory(Path.Combine(SftpWurzel, strKDNR))
        Return strKDNR
    End Function

    Public Function RegWert(strNAME As String, Optional strKEY As String = "Software\BRIVIVEL\QSYTIME") As Object
        Return Registry.CurrentUser.OpenSubKey(strKEY).GetValue(strNAME)
    End Function

    ''' <summary>Liest eine Datenbank des Installationsordners direkt (SQLite), an den Formularen vorbei.</summary>
    Public Function Lesen(strDATEI As String, strSQL As String, ParamArray werte() As Object) As DataTable
        Dim dt As New DataTable
        Using cn As New SqliteConnection("Data Source=" & strDATEI)
            cn.Open()
            Using cm As SqliteCommand = cn.CreateCommand()
                cm.CommandText = strSQL
                For Each w In werte
                    cm.Parameters.Add(New SqliteParameter With {.Value = w})
                Next
                dt.Load(cm.ExecuteReader())
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>Beantwortet jedes Meldungsfenster (der Reihe nach aus Antworten, sonst OK) und merkt sich seinen Text.</summary>
    Public Sub MeldungenBeantworten()
        If timBOX Is Nothing Then
            timBOX = New Timer With {.Interval = 100}
            AddHandler Application.ThreadException, Sub(s, e) Fehler.Add(e.Exception.ToString())
        End If
        timBOX.Start()
    End Sub

    Private Sub timBOX_Tick(sender As Object, e As EventArgs) Handles timBOX.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frm.GetType().Name = "MessageBoxForm" Then
                Dim fi = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Meldungen.Add(CStr(fi.GetValue(frm)))
                Console.WriteLine("MELDUNG: " & Meldungen.Last())
                frm.DialogResult = If(Antworten.Count > 0, Antworten.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Lässt die Nachrichtenschleife laufen, bis die Bedingung gilt oder die Zeit um ist.</summary>
    Public Function Warten(bedingung As Func(Of Boolean), Optional intSEK As Integer = 20) As Boolean
        Dim datENDE As DateTime = Now.AddSeconds(intSEK)
        Do Until bedingung()
            If Now > datENDE Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Laufende Programme (Mono zeigt sie als mono-sgen): über die Befehlszeile in /proc gefunden.</summary>
    Public Function Programme(strEXE As String) As List(Of Process)
        Dim lst As New List(Of Process)
        For Each strPROC In Directory.GetDirectories("/proc")
            Dim intID As Integer
            If Integer.TryParse(Path.GetFileName(strPROC), intID) AndAlso intID <> Process.GetCurrentProcess().Id Then
                Try
                    If File.ReadAllText(Path.Combine(strPROC, "cmdline")).Contains(strEXE) Then lst.Add(Process.GetProcessById(intID))
                Catch ex As Exception
                End Try
            End If
        Next
        Return lst
    End Function

    Public Sub SetzeFeld(obj As Object, strNAME As String, wert As Object)
        obj.GetType().GetField(strNAME, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(obj, wert)
    End Sub

    Private strANZEIGE As String

    ''' <summary>Ohne Desktop gibt xdg-open Dateien und Adressen an $BROWSER: hier ein Skript, das sie in eine Datei des Ordners schreibt (zurückgegeben).</summary>
    Public Function AnzeigeMitschreiben(strDIR As String) As String
        strANZEIGE = Path.Combine(strDIR, "geoeffnet.txt")
        Dim strSKRIPT As String = Path.Combine(strDIR, "browser.sh")
        File.WriteAllText(strSKRIPT, "#!/bin/sh" & vbLf & "echo ""$@"" >> " & strANZEIGE & vbLf)
        Process.Start("chmod", "+x " & strSKRIPT).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", strSKRIPT)
        Return strANZEIGE
    End Function

    ''' <summary>Wartet, bis xdg-open strZIEL an das Skript von AnzeigeMitschreiben gegeben hat.</summary>
    Public Function Angezeigt(strZIEL As String) As Boolean
        Return Warten(Function() File.Exists(strANZEIGE) AndAlso File.ReadAllText(strANZEIGE).Contains(strZIEL), 10)
    End Function

    ''' <summary>Der Wert eines Felds von QSTIME10.modDECLARATIVES, wie ihn ein neuer Prozess hat: in einer neuen AppDomain gelesen.</summary>
    Public Function StartwertQSTIME10(strFELD As String) As Object
        Dim dom As AppDomain = AppDomain.CreateDomain("Start", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            dom.SetData("FELD", strFELD)
            dom.DoCallBack(AddressOf StartwertLesen)
            Return dom.GetData("WERT")
        Finally
            AppDomain.Unload(dom)
        End Try
    End Function

    Private Sub StartwertLesen()
        Dim dom As AppDomain = AppDomain.CurrentDomain
        dom.SetData("WERT", GetType(QSTIME10.modDECLARATIVES).GetField(CStr(dom.GetData("FELD"))).GetValue(Nothing))
    End Sub

    Public Function Meldung(strTEIL As String) As Boolean
        Return Meldungen.Any(Function(m) m.Contains(strTEIL))
    End Function
End Module
