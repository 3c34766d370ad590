Option Strict On

Imports System.IO
Imports WinSCP

Public Class frmMAIN

#Region "Variable"
    Dim strFTPFILE As String
    Dim strLOCFILE As String

    Private WithEvents oFTP As sevSoft.FTPClient
#End Region

#Region "Allgemein"
    Dim strABC As String = "ABCDEFGHIJKLMOPQRSTUVWXYZÄÖÜ!§$%&/()=?+*'#_:;,.-ßabcdefghijklmnopqrstuvwxyzäöü0123456789"

#End Region
#Region "FORM-ereignisse"
    ''' <summary>
    ''' Builds strPcACCNAME one character at a time from funCHR codes, then settles the install
    ''' path: when the working directory starts with C:\ENTWICK, a fixed install path is used
    ''' instead and bolPcDEV is set. subREADREG and the database path run only after that choice, so
    ''' both use the final strPcINSTPATH.
    ''' </summary>
    Private Sub frmMAIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bolPcDEV = False
        strPcACCNAME = funCHR(36)
        strPcACCNAME = strPcACCNAME & funCHR(46)
        strPcACCNAME = strPcACCNAME & funCHR(45)
        strPcACCNAME = strPcACCNAME & funCHR(45)
        strPcACCNAME = strPcACCNAME & funCHR(64)
        strPcACCNAME = strPcACCNAME & funCHR(72)
        strPcACCNAME = strPcACCNAME & funCHR(44)
        strPcACCNAME = strPcACCNAME & funCHR(52)
        strPcACCNAME = strPcACCNAME & funCHR(91)
        strPcACCNAME = strPcACCNAME & funCHR(37)
        strPcACCNAME = strPcACCNAME & funCHR(45)
        strPcACCNAME = strPcACCNAME & funCHR(45)
        strPcINSTPATH = My.Computer.FileSystem.CurrentDirectory
        ' Left takes at most 10 characters and UCase removes case, so c:\entwicklung\bin becomes
        ' C:\ENTWICK and matches, while a short path such as C:\ simply never matches.
        Dim strACC As String = UCase(Microsoft.VisualBasic.Left(strPcINSTPATH, 10))
        If strACC = "C:\ENTWICK" Then
            strPcINSTPATH = "C:\Program Files (x86)\BRIVIVEL\QUISYTIME"
            bolPcDEV = True
        End If
        Call subREADREG()
        ' Must follow the development override above, otherwise the database path would point into
        ' the working directory.
        strPcBASEPATH = Path.Combine(strPcINSTPATH, "QTMFILE10.accdb")
        lblTX1.Text = "Mit diesem Formular beantragen Sie eine kostenpflichtige Lizenz für das Programmpaket QUISY Time. Bitte beachten Sie, dass bis zur Zustellung des Lizenzschlüssels per E-Mail bis zu ein Werktag vergehen kann. Eine Registrierung ist momentan nur für Kunden in Deutschland möglich. Zunächst holt sich dieses Programm die aktuelle Preisliste vom QUISY-Server; hierzu ist eine Internetverbindung erforderlich."
        Call sevLockInit()
        ' The download is not started here but on the first Timer1 tick (Interval 1000 in the
        ' designer), so the form is shown with the wait cursor before the blocking SFTP transfer
        ' runs.
        Timer1.Enabled = True
        Me.Cursor = Cursors.WaitCursor
    End Sub

    Private Sub butENDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butENDE.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Copies the mail settings and every text box into the shared strPc fields first, then checks
    ''' the fields in a fixed order and stops at the first failing one with a message. frmFORM2 is
    ''' shown only when every check passes, but the shared fields are overwritten even when a check
    ''' fails.
    ''' </summary>
    Private Sub butWEITER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWEITER.Click

        strPcMAILPWD = strLCKEY112
        strPcMAILSMTP = strLCKEY113
        strPcMAILNAME = strLCKEY114

        If txtNAME1.Text Is DBNull.Value Then
            strPcNAME1 = ""
        Else
            strPcNAME1 = txtNAME1.Text
        End If

        If txtNAME2.Text Is DBNull.Value Then
            strPcNAME2 = ""
        Else
            strPcNAME2 = txtNAME2.Text
        End If

        If txtKONTAKT.Text Is DBNull.Value Then
            strPcKONTAKT = ""
        Else
            strPcKONTAKT = txtKONTAKT.Text
        End If

        If txtSTRASSE.Text Is DBNull.Value Then
            strPcSTRASSE = ""
        Else
            strPcSTRASSE = txtSTRASSE.Text
        End If

        If txtPLZ.Text Is DBNull.Value Then
            strPcPLZ = ""
        Else
            strPcPLZ = txtPLZ.Text
        End If

        If txtORT.Text Is DBNull.Value Then
            strPcORT = ""
        Else
            strPcORT = txtORT.Text
        End If

        If txtTELEFON.Text Is DBNull.Value Then
            strPcFON = ""
        Else
            strPcFON = txtTELEFON.Text
        End If

        If txtEMAIL.Text Is DBNull.Value Then
            strPcMAIL = ""
        Else
            strPcMAIL = txtEMAIL.Text
        End If
        ' Zusatz (NAME2) and the telephone number are never checked, so both may stay empty.
        If strPcNAME1 = "" Then
            strPcMELD = "Das Feld  Firma  muss unbedingt eingegeben werden!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If strPcKONTAKT = "" Then
            strPcMELD = "Das Feld  Kontaktperson  muss unbedingt eingegeben werden!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If strPcSTRASSE = "" Then
            strPcMELD = "Das Feld  Strasse  muss unbedingt eingegeben werden! Hier darf kein Postfach angegben werden!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Only the length is tested, so "1234" and "123456" are rejected while "12a45" passes.
        If strPcPLZ = "" Or Len(strPcPLZ) <> 5 Then
            strPcMELD = "Bitte prüfen Sie die Eingabe der Postleitzahl!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If strPcORT = "" Then
            strPcMELD = "Das Feld  Ort  muss unbedingt eingegeben werden!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If strPcMAIL = "" Then
            strPcMELD = "Das Feld  E-Mail-Adresse  muss unbedingt eingegeben werden!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            ' Only requires an "@" and a "." anywhere in any order: "a.b@c" passes, "name@host" is
            ' rejected.
            intPcEND = InStr(1, strPcMAIL, "@")
            If intPcEND = 0 Then
                strPcMELD = "Bitte überprüfen Sie die Eingabe Ihrer E-Mail-Adresse"
                Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            intPcEND = InStr(1, strPcMAIL, ".")
            If intPcEND = 0 Then
                strPcMELD = "Bitte überprüfen Sie die Eingabe Ihrer E-Mail-Adresse"
                Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        End If
        ' Compares the raw text box contents, so a single extra trailing space in either box
        ' rejects the input.
        If txtEMAIL.Text <> txtEMAIL2.Text Then
            strPcMELD = "Bitte überprüfen Sie die Eingabe der E-Mail-Adresse!"
            Call MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Show is non-modal, so this form stays open and Weiter can be pressed again.
        Call frmFORM2.Show()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The PDF is opened with whatever program Windows associates with the file type; it is
        ' expected in the install folder.
        Dim strPC As String = Path.Combine(strPcINSTPATH, "LIZENZ.PDF")
        subSHELLOPEN(strPC)
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer is switched off before the blocking download so it cannot tick again
        ' meanwhile; subPREISLISTE switches it back on when there is no connection, which gives a
        ' retry every second.
        Timer1.Enabled = False
        Call subPREISLISTE()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Unterprogramme"

    ''' <summary>
    ''' Splits strLCKEY110 into connection data, downloads /PREISE with WinSCP into the install
    ''' folder, then reads the local price list line by line into four fixed slots (ART, PLAN, EUR
    ''' per line). Any transfer error makes Check throw, so the reading part runs only after a
    ''' successful download.
    ''' </summary>
    Private Sub subPREISLISTE()

        Dim searchRemoteFile As String = "/PREISE"

        ' Fixed layout of strLCKEY110: characters 1-32 host, 33-48 user, 49-68 password, from 69
        ' to the end the host key fingerprint. Left and Mid do not trim, so padding spaces stay in
        ' each part.
        strPcFTPADR = Microsoft.VisualBasic.Left(strLCKEY110, 32)
        strPcFTPUSR = Mid(strLCKEY110, 33, 16)
        strPcFTPPWD = Mid(strLCKEY110, 49, 20)
        strPcFTPFPT = Mid(strLCKEY110, 69)

        Dim sessionOptions As New SessionOptions
        With sessionOptions
            .Protocol = Protocol.Sftp
            .HostName = strPcFTPADR
            .UserName = strPcFTPUSR
            .Password = strPcFTPPWD
            .SshHostKeyFingerprint = strPcFTPFPT
        End With

        Using session As New Session

            ' Leaves before any connection is opened; the re-armed timer repeats the whole attempt
            ' on its next tick.
            If TestInternetConn() = "NO_INTERNET" Then
                MessageBox.Show(Now & " - ACHTUNG! Keine Verbindung zum FTP-Server! Bitte  S O F O R T  In IT-Abteilung melden!")
                Timer1.Enabled = True
                Exit Sub
            End If

            strLOCFILE = Path.Combine(strPcINSTPATH, "PREISLISTE.TXT")
            ' Any earlier local copy is removed before the transfer.
            If File.Exists(strLOCFILE) = True Then
                File.Delete(strLOCFILE)
            End If
            ' Must be set before Open; the WinSCP executable is taken from the install folder, so
            ' development runs use the fixed install path as well.
            session.ExecutablePath = Path.Combine(strPcINSTPATH, "WinSCP.exe")
            ' Connect
            session.Open(sessionOptions)
            ' Download files, throw on any error
            session.GetFiles(searchRemoteFile, strPcINSTPATH).Check()

            session.Dispose()

            ' Each line is split at its tabs: text before the first tab goes to ART, everything
            ' after it (tabs shown as two spaces) to PLAN, and text after the second tab through
            ' CDbl to EUR. "A1<tab>Basis<tab>99,50" gives ART "A1", PLAN "Basis  99,50" and, under
            ' a German culture, EUR 99.5. Each of the first four lines needs at least two tabs.
            Dim sreader As StreamReader
            sreader = New StreamReader(strLOCFILE, System.Text.Encoding.UTF8)
            ' Counts lines from 1 to choose the slot; lines after the fourth are read but ignored,
            ' and a shorter file leaves the remaining slots unchanged.
            intPcANZ = 1
            Do
                strPcINH = sreader.ReadLine
                If IsNothing(strPcINH) Then
                    Exit Do
                End If
                Select Case intPcANZ
                    Case 1
                        strPcPLTX1 = strPcINH
                        intPcEND = InStr(1, strPcPLTX1, vbTab)
                        strPcART1 = Mid(strPcPLTX1, 1, intPcEND - 1)
                        strPcPLAN1 = Replace(Mid(strPcPLTX1, intPcEND + 1, Len(strPcPLTX1) - intPcEND), vbTab, "  ")
                        intPcEND = InStr(intPcEND + 1, strPcPLTX1, vbTab)
                        dblPcEUR1 = CDbl(Mid(strPcPLTX1, intPcEND + 1, Len(strPcPLTX1) - intPcEND))
                    Case 2
                        strPcPLTX2 = strPcINH
                        intPcEND = InStr(1, strPcPLTX2, vbTab)
                        strPcART2 = Mid(strPcPLTX2, 1, intPcEND - 1)
                        strPcPLAN2 = Replace(Mid(strPcPLTX2, intPcEND + 1, Len(strPcPLTX2) - intPcEND), vbTab, "  ")
                        intPcEND = InStr(intPcEND + 1, strPcPLTX2, vbTab)
                        dblPcEUR2 = CDbl(Mid(strPcPLTX2, intPcEND + 1, Len(strPcPLTX2) - intPcEND))
                    Case 3
                        strPcPLTX3 = strPcINH
                        intPcEND = InStr(1, strPcPLTX3, vbTab)
                        strPcART3 = Mid(strPcPLTX3, 1, intPcEND - 1)
                        strPcPLAN3 = Replace(Mid(strPcPLTX3, intPcEND + 1, Len(strPcPLTX3) - intPcEND), vbTab, "  ")
                        intPcEND = InStr(intPcEND + 1, strPcPLTX3, vbTab)
                        dblPcEUR3 = CDbl(Mid(strPcPLTX3, intPcEND + 1, Len(strPcPLTX3) - intPcEND))
                    Case 4
                        strPcPLTX4 = strPcINH
                        intPcEND = InStr(1, strPcPLTX4, vbTab)
                        strPcART4 = Mid(strPcPLTX4, 1, intPcEND - 1)
                        strPcPLAN4 = Replace(Mid(strPcPLTX4, intPcEND + 1, Len(strPcPLTX4) - intPcEND), vbTab, "  ")
                        intPcEND = InStr(intPcEND + 1, strPcPLTX4, vbTab)
                        dblPcEUR4 = CDbl(Mid(strPcPLTX4, intPcEND + 1, Len(strPcPLTX4) - intPcEND))
                End Select
                intPcANZ = intPcANZ + 1
            Loop

        End Using

    End Sub
    ''' <summary>
    ''' Setting Handled to True drops every typed character that reNUMGANZ rejects, Backspace
    ''' included; text pasted into the box does not raise KeyPress and is not filtered.
    ''' </summary>
    Private Sub txtTELEFON_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTELEFON.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub

#End Region

End Class
