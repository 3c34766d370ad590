' Provides an administration form for a time-recording installation. Its functions are
' reorganising the Access databases, setting program and database paths, entering and verifying a
' licence, swapping test and live databases, changing the admin password, setting the exchange
' interval and switching the exchange program's autostart on or off. On load it derives paths from
' the command line, reads settings from the current user's registry via subREADREG, and ends the
' application if sevLockInit fails. Each option's CheckedChanged handler shows only the controls
' that option needs, and ExecuteButton_Click runs the work for the checked options. Settings go
' back to the registry through subWRITEREG, and the stored password is encoded by subCHR and
' decoded by funCODE.
Imports Microsoft.Win32
Imports System.IO
Imports System.Data.OleDb
Imports System.Reflection
Imports Microsoft.Office.Interop.Access.Dao
Imports WinSCP

Public Class frmMAIN
    ''' <summary>
    ''' Command object shared by subLIZENZ for both the delete and the insert; its parameters are
    ''' cleared before and after the insert so nothing carries over between statements.
    ''' </summary>
    Dim cm0 As New OleDbCommand
    Dim da0 As New OleDbDataAdapter
    Dim dt0 As New DataTable
    Dim dr0 As DataRow
    ''' <summary>
    ''' Scratch buffer for the text of the next message box; it is overwritten before every use.
    ''' </summary>
    Dim strMELD As String
    ''' <summary>
    ''' Scratch text: holds progress lines in subREORG and the encoded password string in
    ''' subREADREG.
    ''' </summary>
    Dim strINH As String
    ''' <summary>
    ''' Working folder; subLIZENZ expects WinSCP.exe here and removes a leftover PREISLISTE.TXT from
    ''' it.
    ''' </summary>
    Dim strCURPATH As String
    Dim strBASEPATH As String
    Dim strPROGPATH As String
    Dim strOUTPATH As String
    ''' <summary>
    ''' Decoded password that guards path changes; it falls back to today's date formatted yyyyMMdd
    ''' when the registry holds none.
    ''' </summary>
    Dim strPASSWORT As String
    ''' <summary>
    ''' Exchange interval in minutes, read from the registry value excinterval; 0 when that value is
    ''' absent.
    ''' </summary>
    Dim intINTERVAL As Integer
    ''' <summary>
    ''' Output slot of funCODE; callers read the character from here right after the call.
    ''' </summary>
    Dim strCHR As String
    Dim strCODE As String
    ''' <summary>
    ''' Output slot of subCHR, which stores the code here instead of returning it.
    ''' </summary>
    Dim intCODE As Integer
    ''' <summary>
    ''' Receives the parsed interval; only whether the parse succeeded is used.
    ''' </summary>
    Dim intTEST As Integer
    ''' <summary>
    ''' Position counter shared by the password encode loop in subWRITEREG and the decode loop in
    ''' subREADREG.
    ''' </summary>
    Dim intZ As Integer
    Dim strFTPANDROID As String
    Dim strLOCANDROID As String
    ''' <summary>
    ''' Name used both as the remote file in the customer's folder and as the local file in
    ''' strOUTPATH during licence entry.
    ''' </summary>
    Public strLCKFILE As String

    ''' <summary>
    ''' Result of the last sevLockInit call; False at load ends the application.
    ''' </summary>
    Dim bolINIT As Boolean = True
    Dim bolRSLT As Boolean = True
    Dim bolUSRCHK As Boolean = True


    ''' <summary>
    ''' Bit flags tested against the state value filled into nDesc in TestInternet; each set flag
    ''' adds one sentence to its report.
    ''' </summary>
    Private Const INTERNET_CONNECTION_MODEM = 1
    Private Const INTERNET_CONNECTION_LAN = 2
    Private Const INTERNET_CONNECTION_PROXY = 4
    Private Const INTERNET_CONNECTION_MODEM_BUSY = 8
    Private Const INTERNET_CONNECTION_OFFLINE = 32
    Private Const INTERNET_CONNECTION_CONFIGURED = 64
    Private Const INTERNET_RAS_INSTALLED = 16

    ''' <summary>
    ''' Exits the whole application, not just this form.
    ''' </summary>
    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Steps run in this order: build the program path from the command line, assemble the coded
    ''' names, then read the registry and run sevLockInit. The order matters because subREADREG
    ''' replaces strPROGPATH and strBASEPATH with the stored values.
    ''' </summary>
    Private Sub frmMAIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Element 0 is the executable itself, so a program path passed as an argument sits at
        ' index 1.
        Dim strARGS() As String = System.Environment.GetCommandLineArgs.ToArray

        VersionLabel.Text = "Rev. " & My.Application.Info.Version.ToString

        ' Count - 1 >= 1 means at least one argument was given besides the executable; otherwise
        ' the fixed default install folder is used.
        If strARGS.Count - 1 >= 1 Then
            strPROGPATH = Trim(strARGS(1))
        Else
            strPROGPATH = "C:\Program Files (x86)\BRIVIVEL\QUISYTIME"
        End If

        strCURPATH = My.Computer.FileSystem.CurrentDirectory
        ' When started from a folder whose first 10 characters, in upper case, are C:\ENTWICK, the
        ' working folder is redirected to the same default install folder as above.
        If UCase(Strings.Left(strCURPATH, 10)) = "C:\ENTWICK" Then strCURPATH = "C:\Program Files (x86)\BRIVIVEL\QUISYTIME"

        ' A quoted argument that ends in a backslash keeps its closing quote, because Windows
        ' argument parsing reads backslash-quote as a literal quote. That quote is stripped here,
        ' so C:\App\" becomes C:\App\.
        If Strings.Right(strPROGPATH, 1) = Chr(34) Then strPROGPATH = Mid(strPROGPATH, 1, Len(strPROGPATH) - 1)
        ' Guarantees a trailing backslash so that later concatenation yields folder\file.
        If Not Strings.Right(strPROGPATH, 1) = "\" Then strPROGPATH = strPROGPATH & "\"

        ' strLOCANDROID and, below, strOUTPATH take the path as it stands now, before subREADREG
        ' may replace strPROGPATH with the registry value.
        strLOCANDROID = strPROGPATH
        ' Name assembled one character at a time through CodeToCharacter.
        strFTPANDROID = CodeToCharacter(79)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(20)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(22)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(19)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(11)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(79)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(50)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(54)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(42)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(52)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(58)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(5)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(49)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(49)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(91)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(34)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(49)
        strFTPANDROID = strFTPANDROID & CodeToCharacter(44)

        ' Lock file name, assembled the same way; subLIZENZ uses it as both the remote and the
        ' local file name.
        strLCKFILE = CodeToCharacter(5)
        strLCKFILE = strLCKFILE & CodeToCharacter(26)
        strLCKFILE = strLCKFILE & CodeToCharacter(8)
        strLCKFILE = strLCKFILE & CodeToCharacter(21)
        strLCKFILE = strLCKFILE & CodeToCharacter(24)
        strLCKFILE = strLCKFILE & CodeToCharacter(16)
        strLCKFILE = strLCKFILE & CodeToCharacter(13)
        strLCKFILE = strLCKFILE & CodeToCharacter(7)
        strLCKFILE = strLCKFILE & CodeToCharacter(91)
        strLCKFILE = strLCKFILE & CodeToCharacter(16)
        strLCKFILE = strLCKFILE & CodeToCharacter(7)
        strLCKFILE = strLCKFILE & CodeToCharacter(15)

        ' strOUTPATH is the local download folder for licence files in subLIZENZ.
        strOUTPATH = strPROGPATH

        ' Provisional value; it is reassigned from strBASEPATH once the registry has been read.
        strPcBASEPATH = strPROGPATH
        ' Assembled through CodeToCharacter like the names above.
        strPcACCNAME = CodeToCharacter(36)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(46)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(45)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(45)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(64)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(72)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(44)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(52)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(91)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(37)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(45)
        strPcACCNAME = strPcACCNAME & CodeToCharacter(45)
        strLCKEY100 = strLCKEY100 & "YOUR_LICENSE_KEY"

        InfoLabel.Text = "Eine Reorganisation der Datenbanken ist erforderlich, wenn Sie beim Starten von QUISY Time eine Fehlermeldung erhalten oder QUISY Time nicht ordnungsgemäß beendet wurde."

        ' Must run before the path boxes are filled and before sevLockInit. It loads strBASEPATH,
        ' strPROGPATH, the password, the interval and the no-exchange checkbox state.
        subREADREG()
        ' Gives the lock initialisation the stored database path instead of the program folder
        ' assigned earlier.
        strPcBASEPATH = strBASEPATH
        bolINIT = sevLockInit()
        ' Without a successful lock initialisation the tool does not open. Exit Sub keeps the rest
        ' of Load from running while the exit is processed.
        If bolINIT = False Then Application.Exit() : Exit Sub

        ' Shows the registry values, so the boxes are empty when the key or its values are
        ' missing.
        ProgramPathBox.Text = strPROGPATH
        DatabasePathBox.Text = strBASEPATH

        lbxMESSAGE.Height = 589

    End Sub

    ''' <summary>
    ''' Handlers like this fire on both check and uncheck; only the newly checked option rewrites
    ''' the panel. Reorganisation needs no inputs, so only the message list that subREORG writes to
    ''' stays visible.
    ''' </summary>
    Private Sub ReorganizeOption_CheckedChanged(sender As Object, e As EventArgs) Handles ReorganizeOption.CheckedChanged

        If ReorganizeOption.Checked = True Then
            InfoLabel.Text = "Eine Reorganisation der Datenbanken ist erforderlich, wenn Sie beim Starten von QUISY Time eine Fehlermeldung erhalten oder QUISY Time nicht ordnungsgemäß beendet wurde."
            ProgramPathLabel.Visible = False
            ProgramPathBox.Visible = False
            ProgramPathBrowseButton.Visible = False
            DatabasePathLabel.Visible = False
            DatabasePathBox.Visible = False
            DatabasePathBrowseButton.Visible = False
            lblLIZENZ.Visible = False
            lblKDNR.Visible = False
            txtKDNR.Visible = False
            lblFIRMA.Visible = False
            txtFIRMA.Visible = False
            lblNAME2.Visible = False
            txtNAME2.Visible = False
            lblSTR.Visible = False
            txtSTR.Visible = False
            lblPLZ.Visible = False
            txtPLZ.Visible = False
            txtORT.Visible = False
            lblANZMA.Visible = False
            txtANZMA.Visible = False
            lblLICKEY.Visible = False
            txtLICKEY.Visible = False
            lbxMESSAGE.Visible = True
            lbl09.Visible = False
            tbx09.Visible = False
            lbl10.Visible = False
            tbx10.Visible = False
            lbl11.Visible = False
            tbx11.Visible = False
            lbl12.Visible = False
            tbx12.Visible = False
            lblINTVAL.Visible = False
            txtINTVAL.Visible = False
            NoExchangeCheckBox.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Shows the two path pickers plus tbx12, where the password held in strPASSWORT must be
    ''' entered.
    ''' </summary>
    Private Sub PathsOption_CheckedChanged(sender As Object, e As EventArgs) Handles PathsOption.CheckedChanged

        If PathsOption.Checked = True Then
            InfoLabel.Text = "Wählen Sie mit dieser Funktion den Installationspfad und die Datenbank aus."
            ProgramPathLabel.Visible = True
            ProgramPathBox.Visible = True
            ProgramPathBrowseButton.Visible = True
            DatabasePathLabel.Visible = True
            DatabasePathBox.Visible = True
            DatabasePathBrowseButton.Visible = True
            lblLIZENZ.Visible = False
            lblKDNR.Visible = False
            txtKDNR.Visible = False
            lblFIRMA.Visible = False
            txtFIRMA.Visible = False
            lblNAME2.Visible = False
            txtNAME2.Visible = False
            lblSTR.Visible = False
            txtSTR.Visible = False
            lblPLZ.Visible = False
            txtPLZ.Visible = False
            txtORT.Visible = False
            lblANZMA.Visible = False
            txtANZMA.Visible = False
            lblLICKEY.Visible = False
            txtLICKEY.Visible = False
            lbxMESSAGE.Visible = True
            lbl09.Visible = False
            tbx09.Visible = False
            lbl10.Visible = False
            tbx10.Visible = False
            lbl11.Visible = False
            tbx11.Visible = False
            lbl12.Visible = True
            tbx12.Visible = True
            lblINTVAL.Visible = False
            txtINTVAL.Visible = False
            NoExchangeCheckBox.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Shows the licence address fields and the key box, and hides the message list.
    ''' </summary>
    Private Sub LicenseEntryOption_CheckedChanged(sender As Object, e As EventArgs) Handles LicenseEntryOption.CheckedChanged

        If LicenseEntryOption.Checked = True Then
            InfoLabel.Text = "Mit dieser Funktion erfassen Sie den Lizenzschlüssel für die Freischaltung von QUISY Time."
            ProgramPathLabel.Visible = False
            ProgramPathBox.Visible = False
            ProgramPathBrowseButton.Visible = False
            DatabasePathLabel.Visible = False
            DatabasePathBox.Visible = False
            DatabasePathBrowseButton.Visible = False
            lblLIZENZ.Visible = True
            lblKDNR.Visible = True
            txtKDNR.Visible = True
            lblFIRMA.Visible = True
            txtFIRMA.Visible = True
            lblNAME2.Visible = True
            txtNAME2.Visible = True
            lblSTR.Visible = True
            txtSTR.Visible = True
            lblPLZ.Visible = True
            txtPLZ.Visible = True
            txtORT.Visible = True
            lblANZMA.Visible = True
            txtANZMA.Visible = True
            lblLICKEY.Visible = True
            txtLICKEY.Visible = True
            lbxMESSAGE.Visible = False
            lbl09.Visible = False
            tbx09.Visible = False
            lbl10.Visible = False
            tbx10.Visible = False
            lbl11.Visible = False
            tbx11.Visible = False
            lbl12.Visible = False
            tbx12.Visible = False
            lblINTVAL.Visible = False
            txtINTVAL.Visible = False
            NoExchangeCheckBox.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs the action of each checked option in turn. Each block validates its own inputs, and an
    ''' Exit Sub on failure also skips every block after it.
    ''' </summary>
    Private Sub ExecuteButton_Click(sender As Object, e As EventArgs) Handles ExecuteButton.Click

        ' Reorganisation starts only after Yes; the default button is No (Button2), so pressing
        ' Enter cancels.
        If ReorganizeOption.Checked = True Then
            strMELD = "Bitte beenden Sie QUISY Time an allen Arbeitsplätzen. Möchten Sie jetzt die Reorganisation starten?"
            If MessageBox.Show(strMELD, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then subREORG()
        End If

        If PathsOption.Checked = True Then
            ' A path shorter than three characters, such as an empty box or "C:", counts as not
            ' chosen.
            If Len(ProgramPathBox.Text) < 3 Then
                strMELD = "Bitte wählen Sie unbedingt den Pfadnamen für das Programm aus!"
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Len(DatabasePathBox.Text) < 3 Then
                strMELD = "Bitte wählen Sie unbedingt den Pfadnamen für die Datenbank aus!"
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Len(tbx12.Text) = 0 Then
                strMELD = "Bitte wählen Sie unbedingt das Kennwort zum Ändern der Pfadnamen ein!"
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Compared with the decoded registry password, or with today's yyyyMMdd when none is
            ' stored.
            If Not tbx12.Text = strPASSWORT Then
                strMELD = "Das Kennwort ist falsch!"
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim strDFILE As String
            Dim strZFILE As String
            Dim strSFILE As String

            ' File name assembled through funCODE. It replaces the executable name in the program
            ' path and the database name in the database path, which gives a source beside the
            ' program and a target beside the database.
            strDFILE = funCODE(81)
            strDFILE = strDFILE & funCODE(91)
            strDFILE = strDFILE & funCODE(90)
            strDFILE = strDFILE & funCODE(90)
            strDFILE = strDFILE & funCODE(43)
            strDFILE = strDFILE & funCODE(51)
            strDFILE = strDFILE & funCODE(89)
            strDFILE = strDFILE & funCODE(97)
            strDFILE = strDFILE & funCODE(77)
            strDFILE = strDFILE & funCODE(82)
            strDFILE = strDFILE & funCODE(90)
            strDFILE = strDFILE & funCODE(90)

            ' Replace with CompareMethod.Binary matches only the exact-case name; when the name is
            ' not found, the path comes back unchanged.
            strSFILE = Replace(strPROGPATH, "QSTIME10.EXE", strDFILE, 1, -1, CompareMethod.Binary)
            strZFILE = Replace(DatabasePathBox.Text, "QTMFIL10.accdb", strDFILE, 1, -1, CompareMethod.Binary)

            Dim strZPATH As String = Path.GetDirectoryName(DatabasePathBox.Text)
            ' The file is copied only when the database folder exists and the target is not
            ' already there, so an existing copy is never overwritten.
            If Directory.Exists(strZPATH) = True Then
                If File.Exists(strZFILE) = False Then FileCopy(strSFILE, strZFILE)
            End If

            ' Stores both boxes in the registry and also updates strPROGPATH and strBASEPATH in
            ' memory.
            subWRITEREG(1)

            strMELD = "Die Pfadnamen wurden gespeichert."

            MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Test activation and deactivation check the date password in tbx12 themselves.
        If LicenseEntryOption.Checked = True Then subLIZENZ()
        If DeactivateTestOption.Checked = True Then subTESTUMGEBUNG(2)
        If ActivateTestOption.Checked = True Then subTESTUMGEBUNG(1)

        If ChangePasswordOption.Checked = True Then

            ' The old password must match and tbx10 must equal tbx11. An empty new password is
            ' accepted; subREADREG then decodes it to an empty string and falls back to the date
            ' password on the next start.
            If Not tbx09.Text = strPASSWORT Then
                strMELD = "Das alte Kennwort ist falsch!"
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Not tbx10.Text = tbx11.Text Then
                strMELD = "Das neue Kennwort und die Bestätigung sind nicht identisch!"
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Updated in memory first, because subWRITEREG(2) encodes strPROGPATH's sibling field
            ' strPASSWORT, not the text box.
            strPASSWORT = tbx10.Text
            subWRITEREG(2)

        End If

        If SyncIntervalOption.Checked = True Then

            ' Rejects empty or non-integer text such as "5m"; Integer.TryParse still accepts
            ' values such as 0 or -3.
            If Len(txtINTVAL.Text) < 1 Or Not Integer.TryParse(txtINTVAL.Text, intTEST) Then
                strMELD = "Bitte geben Sie unbedingt das Interval in Minuten ein (Fehlwert = 5)"
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            subWRITEREG(3)

            strMELD = "Der Wert wurde gespeichert."

            MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        If LicenseRequestOption.Checked = True Then
            ' Derives another program's path by swapping QSTIME10 for QSTREG10 in strPROGPATH and
            ' starts it without waiting for it.
            Dim strSFILE = Replace(strPROGPATH, "QSTIME10", "QSTREG10", 1, -1, CompareMethod.Binary)
            Dim myProcess As System.Diagnostics.Process

            myProcess = System.Diagnostics.Process.Start(strSFILE)

        End If

        If NoExchangeOption.Checked = True Then
            ' Writes the flag and adds or removes the autostart entry; the message matches the
            ' checkbox state.
            subWRITEREG(4)
            If NoExchangeCheckBox.Checked = True Then
                strMELD = "Nach dem nächsten Systemstart wird der automatische Datenaustausch nicht mehr gestartet."
            Else
                strMELD = "Nach dem nächsten Systemstart wird der automatische Datenaustausch wieder gestartet."
            End If
            MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Verifies the licence key against a file fetched over SFTP and, if it is valid, replaces the
    ''' contents of tblLizenz. The steps run in order: required-field checks, lock initialisation,
    ''' download, key comparison, database write. Any failed check shows a message and stops before
    ''' the database is touched.
    ''' </summary>
    Private Sub subLIZENZ()

        Dim strCMD As String

        Dim strFTPSOURCE As String = "/"
        Dim strFILELCS As String
        Dim intXERR As Integer = 20

        Dim strKDNR As String
        Dim strMSG1 As String = "Der eingegebene Lizenzschlüssel ist falsch. Bitte prüfen Sie Ihre Eingaben."
        Dim strMSG2 As String = "Der Lizenzschlüssel wurde gespeichert. Sie können nun QUISY Time in vollem Umfang nutzen."
        Dim strMSG3 As String = "Bitte geben Sie unbedingt Ihre Kundennummer ein!"
        Dim strMSG4 As String = "Bitte geben Sie unbedingt Ihre Firma ein!"
        Dim strMSG5 As String = "Bitte geben Sie unbedingt Ihre Adresse ein!"
        Dim strMSG6 As String = "Bitte geben Sie unbedingt Ihre PLZ ein!"
        Dim strMSG7 As String = "Bitte geben Sie unbedingt Ihren Ort ein!"

        ' Customer number, company, street, postal code and city are required, checked in that
        ' order; the second name and employee-count fields are not checked.
        If txtKDNR.TextLength = 0 Then
            ResultCode = MessageBox.Show(strMSG3, "Bitte beachten!", MessageBoxButtons.OK)
            Exit Sub
        Else
            strKDNR = txtKDNR.Text
        End If

        If txtFIRMA.TextLength = 0 Then
            ResultCode = MessageBox.Show(strMSG4, "Bitte beachten!", MessageBoxButtons.OK)
            Exit Sub
        End If

        If txtSTR.TextLength = 0 Then
            ResultCode = MessageBox.Show(strMSG5, "Bitte beachten!", MessageBoxButtons.OK)
            Exit Sub
        End If

        If txtPLZ.TextLength = 0 Then
            ResultCode = MessageBox.Show(strMSG6, "Bitte beachten!", MessageBoxButtons.OK)
            Exit Sub
        End If

        If txtORT.TextLength = 0 Then
            ResultCode = MessageBox.Show(strMSG7, "Bitte beachten!", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Licence entry needs a fresh, successful lock initialisation. On failure the user is
        ' warned (MsgBox style 48 shows an exclamation icon) and nothing is downloaded.
        bolINIT = sevLockInit()

        If bolINIT = False Then
            strMELD = "Lizenzkey konnte nicht initialisiert werden."
            MsgBox(strMELD, 48, "Bitte beachten!")
            Exit Sub
        End If

        ' Assembled through CodeToCharacter like the other coded names.
        strCMD = CodeToCharacter(21)
        strCMD = strCMD & CodeToCharacter(64)
        strCMD = strCMD & CodeToCharacter(23)
        strCMD = strCMD & CodeToCharacter(72)
        strCMD = strCMD & CodeToCharacter(24)
        strCMD = strCMD & CodeToCharacter(67)

        ' strLCKEY210 is sliced at fixed positions: characters 1–32 host; 33–48 user (16*2+1 = 33,
        ' length 16); 49–68 password (16*3+1 = 49, length 20); 69 to the end the SSH host key
        ' fingerprint (Len - 68 characters). For a 120-character value the fingerprint is
        ' characters 69–120, 52 characters.
        strPcFTPURL = Strings.Left(strLCKEY210, 32)
        strPcFTPUSR = Mid(strLCKEY210, 16 * 2 + 1, 16)
        strPcFTPPWD = Mid(strLCKEY210, 16 * 3 + 1, 20)
        FtpTargetPath = Mid(strLCKEY210, 69, Len(strLCKEY210) - 68)

        ' SFTP with a fixed host key fingerprint: WinSCP refuses the connection if the server's
        ' key does not match.
        Dim sessionOptions As New WinSCP.SessionOptions With {
            .Protocol = WinSCP.Protocol.Sftp,
            .HostName = strPcFTPURL,
            .UserName = strPcFTPUSR,
            .Password = strPcFTPPWD,
            .SshHostKeyFingerprint = FtpTargetPath
        }

        Using sessionWSCP As WinSCP.Session = New WinSCP.Session
            ' Connectivity is checked before the session opens; Exit Sub inside Using still
            ' disposes the session.
            If TestInternetConn() = "NO_INTERNET" Then
                MessageBox.Show(Now & " - ACHTUNG! Keine Verbindung zum FTP-Server! Bitte  S O F O R T  In IT-Abteilung melden!")
                Exit Sub
            End If
            strFILELCS = System.IO.Path.Combine(strCURPATH, "PREISLISTE.TXT")
            ' Removes any leftover PREISLISTE.TXT in the working folder before the transfer.
            If File.Exists(strFILELCS) = True Then File.Delete(strFILELCS)
            ' The WinSCP .NET assembly drives WinSCP.exe, which must sit in the working folder.
            sessionWSCP.ExecutablePath = Path.Combine(strCURPATH, "WinSCP.exe")
            sessionWSCP.Open(sessionOptions)
            ' Remote files live in a folder named after the entered customer number.
            strFTPSOURCE = "/" & strKDNR & "/" & strPcFTPCHK
            strFILELCS = System.IO.Path.Combine(strOUTPATH, strLCKFILE)
            Dim transferOptions As TransferOptions = New TransferOptions()
            transferOptions.OverwriteMode = OverwriteMode.Overwrite
            Dim transferResult As TransferOperationResult
            ' Both downloads write to strOUTPATH\strLCKFILE with overwrite, so the file checked
            ' afterwards is the second download. Check throws if a transfer failed, which ends the
            ' sub before validation. GetFiles with False leaves the remote files in place.
            transferResult = sessionWSCP.GetFiles(strFTPSOURCE, strFILELCS, False, transferOptions)
            transferResult.Check()

            strFTPSOURCE = "/" & strKDNR & "/" & strLCKFILE
            strFILELCS = System.IO.Path.Combine(strOUTPATH, strLCKFILE)
            Dim transferOptions2 As TransferOptions = New TransferOptions()
            transferOptions2.OverwriteMode = OverwriteMode.Overwrite
            Dim transferResult2 As TransferOperationResult
            transferResult2 = sessionWSCP.GetFiles(strFTPSOURCE, strFILELCS, False, transferOptions2)
            transferResult2.Check()

            ' Releases the connection before the validation message is shown; the end of Using
            ' disposes it again.
            sessionWSCP.Dispose()

            ' Valid only if three conditions hold: the file exists, funLCKUSER accepts it, and
            ' strLCKEY199 equals the entered key with surrounding spaces trimmed. OrElse stops at
            ' the first failure, so funLCKUSER never runs on a missing file.
            If Not File.Exists(strFILELCS) OrElse Not funLCKUSER(strFILELCS) = True OrElse Not strLCKEY199 = Trim(txtLICKEY.Text) Then
                strMELD = strMSG1
                ResultCode = MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK)
                Exit Sub
            End If

        End Using

        Dim cnHUGO As New OleDbConnection
        Dim strPCODE As String
        Dim strPCONS As String
        Dim strBSQL As String

        ' Database password: characters 15–28 of strLCKEY211 (start 15, length 14), the same slice
        ' subREORG uses.
        strPCODE = Mid(strLCKEY211, 15, 14)
        ' The ACE OLEDB 12.0 provider opens the .accdb file at strBASEPATH with that password.
        strPCONS = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strBASEPATH & ";"
        strPCONS = strPCONS & "Jet OLEDB:Database Password=" & strPCODE

        cnHUGO.ConnectionString = strPCONS

        ' Empties the table first so it holds exactly the one licence row inserted next.
        strBSQL = "DELETE tblLizenz.* FROM tblLizenz;"
        cm0.Connection = cnHUGO
        cm0.Connection.Open()
        cm0.CommandText = strBSQL
        cm0.ExecuteNonQuery()
        ' Uses one positional ? parameter. OLEDB binds by order, so the name @LIZENZ is only a
        ' label. Date() is evaluated by the database engine and stores the current date. The key
        ' is stored as typed, without the trim used in the comparison above.
        strBSQL = "INSERT INTO tblLizenz ( LIZENZ, LZDAT ) SELECT ? AS Ausdr1, Date() AS Ausdr2;"
        cm0.CommandText = strBSQL
        cm0.Parameters.Clear()
        cm0.Parameters.AddWithValue("@LIZENZ", txtLICKEY.Text.ToString)
        cm0.ExecuteNonQuery()
        cm0.Parameters.Clear()
        ' Closing here keeps the connection from staying open on the shared cm0 after the licence
        ' is saved.
        cm0.Connection.Close()

        strMELD = strMSG2

        ResultCode = MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK)

    End Sub

    ''' <summary>
    ''' Compacts the three databases in the database folder one after another with DAO. Each is
    ''' compacted into a _NEW copy, then the original is deleted and the copy renamed into its
    ''' place. If any step throws, the Catch shows the error and the databases not yet reached stay
    ''' untouched. An original is deleted only after its compacted copy has been written.
    ''' </summary>
    Private Sub subREORG()

        bolINIT = sevLockInit()

        Try

            Dim strSFILE As String
            Dim strZFILE As String

            ' strBASEPATH must end in the 14-character name QTMFIL10.accdb; cutting 14 characters
            ' leaves the folder with its trailing backslash. For example, D:\Daten\QTMFIL10.accdb
            ' gives D:\Daten\.
            Dim strBPATH As String = Mid(strBASEPATH, 1, Len(strBASEPATH) - 14)

            strZFILE = strBPATH & "QTMFIL10.accdb"
            strSFILE = strBPATH & "QTMFIL10_NEW.accdb"

            strINH = Now & " - reorganisiere  " & strZFILE
            lbxMESSAGE.Items.Add(strINH)
            lbxMESSAGE.Refresh()

            ' A leftover _NEW file would make CompactDatabase fail, since DAO will not write to an
            ' existing destination, so it is removed first.
            If File.Exists(strSFILE) Then File.Delete(strSFILE)

            ' Same password slice as in subLIZENZ.
            Dim strPCODE As String = Mid(strLCKEY211, 15, 14)

            Dim engine = New DBEngine
            Dim sourceFile = New System.IO.FileInfo(strBPATH & "QTMFIL10.accdb")
            Dim targetFile = New System.IO.FileInfo(strBPATH & "QTMFIL10_NEW.accdb")

            ' The last argument carries the source password as ;pwd=...; the two Missing.Value
            ' arguments leave the destination locale and options at their defaults.
            engine.CompactDatabase(sourceFile.FullName, targetFile.FullName, Missing.Value, Missing.Value, ";pwd=" & strPCODE)

            ' Delete, then MoveTo: the compacted copy takes over the original name, and between
            ' these calls only the _NEW file exists.
            sourceFile.Delete()

            targetFile.MoveTo(sourceFile.FullName)

            ' Second database in the same folder, processed the same way.
            strZFILE = strBPATH & "QTMJOU10.accdb"
            strSFILE = strBPATH & "QTMJOU10_NEW.accdb"

            strINH = Now & " - reorganisiere  " & strZFILE
            lbxMESSAGE.Items.Add(strINH)
            lbxMESSAGE.Refresh()

            If File.Exists(strSFILE) Then File.Delete(strSFILE)

            Dim sourceFile2 = New System.IO.FileInfo(strZFILE)
            Dim targetFile2 = New System.IO.FileInfo(strSFILE)

            engine.CompactDatabase(sourceFile2.FullName, targetFile2.FullName, Missing.Value, Missing.Value, ";pwd=" & strPCODE)

            sourceFile2.Delete()

            targetFile2.MoveTo(sourceFile2.FullName)

            ' Third database, processed the same way.
            strZFILE = strBPATH & "QTMLOC10.accdb"
            strSFILE = strBPATH & "QTMLOC10_NEW.accdb"

            strINH = Now & " - reorganisiere  " & strZFILE
            lbxMESSAGE.Items.Add(strINH)
            lbxMESSAGE.Refresh()

            If File.Exists(strSFILE) Then File.Delete(strSFILE)

            Dim sourceFile3 = New System.IO.FileInfo(strZFILE)
            Dim targetFile3 = New System.IO.FileInfo(strSFILE)

            engine.CompactDatabase(sourceFile3.FullName, targetFile3.FullName, Missing.Value, Missing.Value, ";pwd=" & strPCODE)

            sourceFile3.Delete()

            targetFile3.MoveTo(sourceFile3.FullName)

            ' The result label and a message box both report completion, after all three swaps are
            ' done.
            strMELD = "Die Reorganisation ist beendet."
            ResultLabel.Text = strMELD
            ResultLabel.Refresh()

            MessageBox.Show(strMELD)

        Catch ex As Exception

            ' Shows the error message, the last 50 characters of the stack trace and the exception
            ' source.
            strMELD = "Fehler beim Reorganisieren: " + ex.Message + vbNewLine + "Grund: " + Strings.Right(ex.StackTrace, 50) + vbNewLine _
                    + "Quelle: " + ex.Source

            MessageBox.Show(strMELD)

        End Try

    End Sub

    ''' <summary>
    ''' Writes one group of settings, chosen by intTYP, to the application's key under
    ''' HKEY_CURRENT_USER: 1 paths, 2 encoded password, 3 interval, 4 no-exchange flag plus the
    ''' autostart entry. The key is opened writable, or created when absent. Errors are shown in a
    ''' message box rather than thrown.
    ''' </summary>
    Private Sub subWRITEREG(ByVal intTYP As Integer)

        Dim strPATH As String = "Software\BRIVIVEL\QSYTIME"
        Dim regKEY As RegistryKey
        Dim strPATH2 As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        Dim regKEY2 As RegistryKey

        Try

            regKEY = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strPATH, True)

            If regKEY Is Nothing Then
                regKEY = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strPATH)
            End If

            If intTYP = 1 Then
                regKEY.SetValue("progpath", ProgramPathBox.Text)
                strPROGPATH = ProgramPathBox.Text
                regKEY.SetValue("basepath", DatabasePathBox.Text)
                strBASEPATH = DatabasePathBox.Text
            ElseIf intTYP = 2 Then
                intZ = 1
                strCODE = ""
                ' Each character becomes a two-digit code via subCHR and Format "00". For "Ab1":
                ' A→13, b→80, 1→43, giving 138043. Codes 1–9 (v to ß) are zero-padded, so z→05.
                ' subREADREG relies on exactly two digits per character.
                Do Until intZ > Len(strPASSWORT)
                    subCHR(Mid(strPASSWORT, intZ, 1))
                    strCODE = strCODE & Format(intCODE, "00")
                    intZ = intZ + 1
                Loop
                regKEY.SetValue("funpwd", strCODE)
            ElseIf intTYP = 3 Then
                regKEY.SetValue("excinterval", txtINTVAL.Text)
                ' The text is converted implicitly to Integer; ExecuteButton_Click has already
                ' checked it with Integer.TryParse.
                intINTERVAL = txtINTVAL.Text
            ElseIf intTYP = 4 Then
                If NoExchangeCheckBox.Checked = True Then
                    regKEY.SetValue("noexchange", 1)
                Else
                    regKEY.SetValue("noexchange", 0)
                End If
                ' Programs listed in the HKCU Run key start when this user logs on.
                regKEY2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strPATH2, True)
                If NoExchangeCheckBox.Checked = True Then
                    ' DeleteValue with False does not throw when the value is already absent.
                    regKEY2.DeleteValue("QUISYTIME", False)
                Else
                    ' The autostart command is strPROGPATH with QSTIME10 swapped for QTMEXC10,
                    ' wrapped in double quotes so a path with spaces stays one command.
                    regKEY2.SetValue("QUISYTIME", Chr(34) & Replace(strPROGPATH, "QSTIME10", "QTMEXC10", 1, -1, CompareMethod.Binary) & Chr(34))
                End If
            End If

        Catch ex As Exception

            strMELD = "Fehler beim Schreiben Einstellungen:   " + ex.Message + vbNewLine + "Grund: " + Strings.Right(ex.StackTrace, 50) + vbNewLine _
                    + "Quelle: " + ex.Source

            MessageBox.Show(strMELD)

        End Try

    End Sub

    ''' <summary>
    ''' Loads paths, interval, no-exchange flag and password from the registry. A missing key or
    ''' value gives empty paths, interval 0, an unchecked box, and a password equal to today's date
    ''' as yyyyMMdd.
    ''' </summary>
    Private Sub subREADREG()

        Dim strPATH As String = "Software\BRIVIVEL\QSYTIME"
        Dim regKEY As RegistryKey
        Dim varWERT1 As Object
        Dim varWERT2 As Object
        Dim varWERT3 As Object
        Dim varWERT4 As Object
        Dim varWERT5 As Object

        Try

            ' Opened without write access; this method only reads.
            regKEY = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strPATH)

            If regKEY Is Nothing Then
                strBASEPATH = ""
                strPROGPATH = ""
                strPASSWORT = Format(Now, "yyyyMMdd")
                NoExchangeCheckBox.Checked = False
            Else
                varWERT1 = regKEY.GetValue("basepath")
                varWERT2 = regKEY.GetValue("progpath")
                varWERT3 = regKEY.GetValue("funpwd")
                varWERT4 = regKEY.GetValue("excinterval")
                varWERT5 = regKEY.GetValue("noexchange")
                ' Closed once all five values are copied into locals.
                regKEY.Close()

                If varWERT1 Is Nothing Then strBASEPATH = "" Else strBASEPATH = varWERT1
                If varWERT2 Is Nothing Then strPROGPATH = "" Else strPROGPATH = varWERT2
                If varWERT4 Is Nothing Then intINTERVAL = 0 Else intINTERVAL = varWERT4
                If varWERT5 Is Nothing Then
                    NoExchangeCheckBox.Checked = False
                Else
                    ' Any nonzero stored value checks the box; 0 unchecks it.
                    If varWERT5 = 0 Then
                        NoExchangeCheckBox.Checked = False
                    Else
                        NoExchangeCheckBox.Checked = True
                    End If
                End If

                If varWERT3 Is Nothing Then
                    strPASSWORT = Format(Now, "yyyyMMdd")
                Else

                    strINH = varWERT3
                    intZ = 1

                    strCODE = ""

                    ' Reads two digits at a time and maps each pair through funCODE, the reverse
                    ' of subWRITEREG(2). For example, 138043 splits into 13, 80, 43 and gives
                    ' "Ab1"; the pair "05" converts to 5 and gives z.
                    Do Until intZ > Len(strINH)
                        intCODE = Mid(strINH, intZ, 2)
                        strCODE = strCODE & funCODE(intCODE)
                        intZ = intZ + 2
                    Loop

                    strPASSWORT = strCODE

                    ' An empty stored value decodes to an empty password, which falls back to the
                    ' date password.
                    If strPASSWORT = "" Then strPASSWORT = Format(Now, "yyyyMMdd")

                End If

            End If

        Catch ex As Exception

            strMELD = "Fehler beim Lesen Einstellungen: " + ex.Message + vbNewLine + "Grund: " + Strings.Right(ex.StackTrace, 50) + vbNewLine _
                    + "Quelle: " + ex.Source

            MessageBox.Show(strMELD)

        End Try

    End Sub

    ''' <summary>
    ''' Puts the full file name picked in the shared dialog into the box; cancelling keeps the old
    ''' text.
    ''' </summary>
    Private Sub ProgramPathBrowseButton_Click(sender As Object, e As EventArgs) Handles ProgramPathBrowseButton.Click

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ProgramPathBox.Text = OpenFileDialog1.FileName
        End If
        ProgramPathBox.Focus()

    End Sub

    ''' <summary>
    ''' The chosen file must be the database itself, because later steps take its folder with
    ''' GetDirectoryName, strip its 14-character name or replace its name.
    ''' </summary>
    Private Sub DatabasePathBrowseButton_Click(sender As Object, e As EventArgs) Handles DatabasePathBrowseButton.Click

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            DatabasePathBox.Text = OpenFileDialog1.FileName
        End If
        DatabasePathBox.Focus()

    End Sub

    ''' <summary>
    ''' Shows the old, new and confirmation password boxes.
    ''' </summary>
    Private Sub ChangePasswordOption_CheckedChanged(sender As Object, e As EventArgs) Handles ChangePasswordOption.CheckedChanged

        If ChangePasswordOption.Checked = True Then
            InfoLabel.Text = "Mit dieser Funktion ändern Sie das Kennwort zum Ändern der Pfadnamen. Bitte notieren Sie sich das Kennwort und bewahren Sie es gut auf."
            ProgramPathLabel.Visible = False
            ProgramPathBox.Visible = False
            ProgramPathBrowseButton.Visible = False
            DatabasePathLabel.Visible = False
            DatabasePathBox.Visible = False
            DatabasePathBrowseButton.Visible = False
            lblLIZENZ.Visible = False
            lblKDNR.Visible = False
            txtKDNR.Visible = False
            lblFIRMA.Visible = False
            txtFIRMA.Visible = False
            lblNAME2.Visible = False
            txtNAME2.Visible = False
            lblSTR.Visible = False
            txtSTR.Visible = False
            lblPLZ.Visible = False
            txtPLZ.Visible = False
            txtORT.Visible = False
            lblANZMA.Visible = False
            txtANZMA.Visible = False
            lblLICKEY.Visible = False
            txtLICKEY.Visible = False
            lbl09.Visible = True
            tbx09.Visible = True
            lbl10.Visible = True
            tbx10.Visible = True
            lbl11.Visible = True
            tbx11.Visible = True
            lbl12.Visible = False
            tbx12.Visible = False
            lblINTVAL.Visible = False
            txtINTVAL.Visible = False
            NoExchangeCheckBox.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Maps a code to one character: 13–38 give A–Z, 39–41 Ä Ö Ü, 42–51 the digits 0–9, 52–78
    ''' punctuation, 79–99 a–u, and 1–9 v–ß. The result passes through the strCHR field.
    ''' </summary>
    Private Function funCODE(intCODE As Integer) As String

        Select Case intCODE
            Case 13
                strCHR = "A"
            Case 14
                strCHR = "B"
            Case 15
                strCHR = "C"
            Case 16
                strCHR = "D"
            Case 17
                strCHR = "E"
            Case 18
                strCHR = "F"
            Case 19
                strCHR = "G"
            Case 20
                strCHR = "H"
            Case 21
                strCHR = "I"
            Case 22
                strCHR = "J"
            Case 23
                strCHR = "K"
            Case 24
                strCHR = "L"
            Case 25
                strCHR = "M"
            Case 26
                strCHR = "N"
            Case 27
                strCHR = "O"
            Case 28
                strCHR = "P"
            Case 29
                strCHR = "Q"
            Case 30
                strCHR = "R"
            Case 31
                strCHR = "S"
            Case 32
                strCHR = "T"
            Case 33
                strCHR = "U"
            Case 34
                strCHR = "V"
            Case 35
                strCHR = "W"
            Case 36
                strCHR = "X"
            Case 37
                strCHR = "Y"
            Case 38
                strCHR = "Z"
            Case 39
                strCHR = "Ä"
            Case 40
                strCHR = "Ö"
            Case 41
                strCHR = "Ü"
            Case 42
                strCHR = "0"
            Case 43
                strCHR = "1"
            Case 44
                strCHR = "2"
            Case 45
                strCHR = "3"
            Case 46
                strCHR = "4"
            Case 47
                strCHR = "5"
            Case 48
                strCHR = "6"
            Case 49
                strCHR = "7"
            Case 50
                strCHR = "8"
            Case 51
                strCHR = "9"
            Case 52
                strCHR = "!"
            Case 53
                strCHR = Chr(34)
            Case 54
                strCHR = "§"
            Case 55
                strCHR = "$"
            Case 56
                strCHR = "%"
            Case 57
                strCHR = "&"
            Case 58
                strCHR = "/"
            Case 59
                strCHR = "("
            Case 60
                strCHR = ")"
            Case 61
                strCHR = "="
            Case 62
                strCHR = "?"
            Case 63
                strCHR = "\"
            Case 64
                strCHR = "{"
            Case 65
                strCHR = "["
            Case 66
                strCHR = "]"
            Case 67
                strCHR = "}"
            Case 68
                strCHR = "*"
            Case 69
                strCHR = "+"
            Case 70
                strCHR = "~"
            Case 71
                strCHR = "'"
            Case 72
                strCHR = "#"
            Case 73
                strCHR = ";"
            Case 74
                strCHR = ":"
            Case 75
                strCHR = "_"
            Case 76
                strCHR = ","
            Case 77
                strCHR = "."
            Case 78
                strCHR = "-"
            Case 79
                strCHR = "a"
            Case 80
                strCHR = "b"
            Case 81
                strCHR = "c"
            Case 82
                strCHR = "d"
            Case 83
                strCHR = "e"
            Case 84
                strCHR = "f"
            Case 85
                strCHR = "g"
            Case 86
                strCHR = "h"
            Case 87
                strCHR = "i"
            Case 88
                strCHR = "j"
            Case 89
                strCHR = "k"
            Case 90
                strCHR = "l"
            Case 91
                strCHR = "m"
            Case 92
                strCHR = "n"
            Case 93
                strCHR = "o"
            Case 94
                strCHR = "p"
            Case 95
                strCHR = "q"
            Case 96
                strCHR = "r"
            Case 97
                strCHR = "s"
            Case 98
                strCHR = "t"
            Case 99
                strCHR = "u"
            Case 1
                strCHR = "v"
            Case 2
                strCHR = "w"
            Case 3
                strCHR = "x"
            Case 4
                strCHR = "y"
            Case 5
                strCHR = "z"
            Case 6
                strCHR = "ä"
            Case 7
                strCHR = "ö"
            Case 8
                strCHR = "ü"
            Case 9
                strCHR = "ß"
        End Select

        funCODE = strCHR

    End Function

    ''' <summary>
    ''' Inverse of funCODE. It stores the code for one character in the intCODE field rather than
    ''' returning it, so callers must read intCODE straight after the call.
    ''' </summary>
    Private Sub subCHR(ByVal strCODECHR As String)

        Select Case strCODECHR
            Case "A"
                intCODE = 13
            Case "B"
                intCODE = 14
            Case "C"
                intCODE = 15
            Case "D"
                intCODE = 16
            Case "E"
                intCODE = 17
            Case "F"
                intCODE = 18
            Case "G"
                intCODE = 19
            Case "H"
                intCODE = 20
            Case "I"
                intCODE = 21
            Case "J"
                intCODE = 22
            Case "K"
                intCODE = 23
            Case "L"
                intCODE = 24
            Case "M"
                intCODE = 25
            Case "N"
                intCODE = 26
            Case "O"
                intCODE = 27
            Case "P"
                intCODE = 28
            Case "Q"
                intCODE = 29
            Case "R"
                intCODE = 30
            Case "S"
                intCODE = 31
            Case "T"
                intCODE = 32
            Case "U"
                intCODE = 33
            Case "V"
                intCODE = 34
            Case "W"
                intCODE = 35
            Case "X"
                intCODE = 36
            Case "Y"
                intCODE = 37
            Case "Z"
                intCODE = 38
            Case "Ä"
                intCODE = 39
            Case "Ö"
                intCODE = 40
            Case "Ü"
                intCODE = 41
            Case "0"
                intCODE = 42
            Case "1"
                intCODE = 43
            Case "2"
                intCODE = 44
            Case "3"
                intCODE = 45
            Case "4"
                intCODE = 46
            Case "5"
                intCODE = 47
            Case "6"
                intCODE = 48
            Case "7"
                intCODE = 49
            Case "8"
                intCODE = 50
            Case "9"
                intCODE = 51
            Case "!"
                intCODE = 52
            Case Chr(34)
                intCODE = 53
            Case "§"
                intCODE = 54
            Case "$"
                intCODE = 55
            Case "%"
                intCODE = 56
            Case "&"
                intCODE = 57
            Case "/"
                intCODE = 58
            Case "("
                intCODE = 59
            Case ")"
                intCODE = 60
            Case "="
                intCODE = 61
            Case "?"
                intCODE = 62
            Case "\"
                intCODE = 63
            Case "{"
                intCODE = 64
            Case "["
                intCODE = 65
            Case "]"
                intCODE = 66
            Case "}"
                intCODE = 67
            Case "*"
                intCODE = 68
            Case "+"
                intCODE = 69
            Case "~"
                intCODE = 70
            Case "'"
                intCODE = 71
            Case "#"
                intCODE = 72
            Case ";"
                intCODE = 73
            Case ":"
                intCODE = 74
            Case "_"
                intCODE = 75
            Case ","
                intCODE = 76
            Case "."
                intCODE = 77
            Case "-"
                intCODE = 78
            Case "a"
                intCODE = 79
            Case "b"
                intCODE = 80
            Case "c"
                intCODE = 81
            Case "d"
                intCODE = 82
            Case "e"
                intCODE = 83
            Case "f"
                intCODE = 84
            Case "g"
                intCODE = 85
            Case "h"
                intCODE = 86
            Case "i"
                intCODE = 87
            Case "j"
                intCODE = 88
            Case "k"
                intCODE = 89
            Case "l"
                intCODE = 90
            Case "m"
                intCODE = 91
            Case "n"
                intCODE = 92
            Case "o"
                intCODE = 93
            Case "p"
                intCODE = 94
            Case "q"
                intCODE = 95
            Case "r"
                intCODE = 96
            Case "s"
                intCODE = 97
            Case "t"
                intCODE = 98
            Case "u"
                intCODE = 99
            Case "v"
                intCODE = 1
            Case "w"
                intCODE = 2
            Case "x"
                intCODE = 3
            Case "y"
                intCODE = 4
            Case "z"
                intCODE = 5
            Case "ä"
                intCODE = 6
            Case "ö"
                intCODE = 7
            Case "ü"
                intCODE = 8
            Case "ß"
                intCODE = 9
        End Select

    End Sub

    ''' <summary>
    ''' Shows only the interval box.
    ''' </summary>
    Private Sub SyncIntervalOption_CheckedChanged(sender As Object, e As EventArgs) Handles SyncIntervalOption.CheckedChanged

        If SyncIntervalOption.Checked = True Then
            InfoLabel.Text = "Hier legen Sie fest, wie oft die Daten von den Stempeluhren geholt werden. Die Angabe erfolgt in Minuten."
            ProgramPathLabel.Visible = False
            ProgramPathBox.Visible = False
            ProgramPathBrowseButton.Visible = False
            DatabasePathLabel.Visible = False
            DatabasePathBox.Visible = False
            DatabasePathBrowseButton.Visible = False
            lblLIZENZ.Visible = False
            lblKDNR.Visible = False
            txtKDNR.Visible = False
            lblFIRMA.Visible = False
            txtFIRMA.Visible = False
            lblNAME2.Visible = False
            txtNAME2.Visible = False
            lblSTR.Visible = False
            txtSTR.Visible = False
            lblPLZ.Visible = False
            txtPLZ.Visible = False
            txtORT.Visible = False
            lblANZMA.Visible = False
            txtANZMA.Visible = False
            lblLICKEY.Visible = False
            txtLICKEY.Visible = False
            lbl09.Visible = False
            tbx09.Visible = False
            lbl10.Visible = False
            tbx10.Visible = False
            lbl11.Visible = False
            tbx11.Visible = False
            lbl12.Visible = False
            tbx12.Visible = False
            lblINTVAL.Visible = True
            txtINTVAL.Visible = True
            NoExchangeCheckBox.Visible = False
        End If

    End Sub

    Private Sub txtINTVAL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtINTVAL.KeyPress

    End Sub

    Private Sub txtANZMA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtANZMA.KeyPress

    End Sub

    Private Sub txtLICKEY_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLICKEY.KeyPress

    End Sub

    ''' <summary>
    ''' Swaps the three live databases with test copies by renaming them. intTYP 1 moves the live
    ''' files to *_ORG and the *_TEST files into the live names; any other value moves the live
    ''' files to *_TEST and restores the *_ORG files. The required password is always today's date
    ''' as yyyyMMdd, independent of strPASSWORT.
    ''' </summary>
    Private Sub subTESTUMGEBUNG(ByVal intTYP As Integer)

        Dim strSFILE As String = ""
        Dim strDFILE As String = ""

        If Not tbx12.Text = Format(Today, "yyyyMMdd") Then
            strMELD = "Das Kennwort zum Ausführen dieser Funktion ist falsch."
            MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If intTYP = 1 Then

            ' The presence of the first test file decides whether activation can start; for
            ' example, ...\QTMFIL10.accdb becomes ...\QTMFIL10_TEST.accdb.
            strSFILE = Replace(strBASEPATH, "QTMFIL10", "QTMFIL10_TEST", 1, -1, CompareMethod.Binary)

            If File.Exists(strSFILE) = False Then
                strMELD = "Die Testumgebung kann nicht aktiviert werden (QTMFIL10_TEST.accdb fehlt). Vielleicht ist sie bereits aktiviert oder die Installation ist nicht vollständig."
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Converts back to the live name, then derives the _ORG target. Any old _ORG file is
            ' deleted first, because File.Move fails when the target exists.
            strSFILE = Replace(strSFILE, "QTMFIL10_TEST", "QTMFIL10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMFIL10", "QTMFIL10_ORG", 1, -1, CompareMethod.Binary)

            If File.Exists(strDFILE) = True Then File.Delete(strDFILE)
            File.Move(strSFILE, strDFILE)

            ' Each step rewrites the previous path, so the names chain QTMFIL10 → QTMJOU10 →
            ' QTMLOC10, all in the folder of strBASEPATH. Replace acts on the whole path, so these
            ' tokens are expected only in the file names.
            strSFILE = Replace(strSFILE, "QTMFIL10", "QTMJOU10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMJOU10", "QTMJOU10_ORG", 1, -1, CompareMethod.Binary)

            If File.Exists(strDFILE) = True Then File.Delete(strDFILE)
            File.Move(strSFILE, strDFILE)

            strSFILE = Replace(strSFILE, "QTMJOU10", "QTMLOC10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMLOC10", "QTMLOC10_ORG", 1, -1, CompareMethod.Binary)

            If File.Exists(strDFILE) = True Then File.Delete(strDFILE)
            File.Move(strSFILE, strDFILE)

            ' From ...\QTMLOC10.accdb the chain turns to the test files: QTMFIL10_TEST.accdb moves
            ' to QTMFIL10.accdb.
            strSFILE = Replace(strSFILE, "QTMLOC10", "QTMFIL10_TEST", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMFIL10_TEST", "QTMFIL10", 1, -1, CompareMethod.Binary)

            File.Move(strSFILE, strDFILE)

            strSFILE = Replace(strSFILE, "QTMFIL10", "QTMJOU10", 1, -1, CompareMethod.Binary)
            ' Replacing QTMFIL10 in ...QTMFIL10_TEST.accdb gives ...QTMJOU10_TEST.accdb; the _TEST
            ' suffix survives in the source and is stripped for the target.
            strDFILE = Replace(strSFILE, "QTMJOU10_TEST", "QTMJOU10", 1, -1, CompareMethod.Binary)

            File.Move(strSFILE, strDFILE)

            strSFILE = Replace(strSFILE, "QTMJOU10", "QTMLOC10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMLOC10_TEST", "QTMLOC10", 1, -1, CompareMethod.Binary)

            File.Move(strSFILE, strDFILE)

            strMELD = "A C H T U N G !!!  Die Testumgebung ist jetzt aktiv!"
            MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            ' Deactivation needs the saved live file QTMFIL10_ORG to exist.
            strSFILE = Replace(strBASEPATH, "QTMFIL10", "QTMFIL10_ORG", 1, -1, CompareMethod.Binary)

            If File.Exists(strSFILE) = False Then
                strMELD = "Die Testumgebung kann nicht deaktiviert werden (QTMFIL10_ORG.accdb fehlt). Vielleicht ist sie bereits deaktiviert oder wurde nicht aktiviert."
                MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The current live files, which hold the test data, go to *_TEST and replace older
            ' ones, so the next activation finds them.
            strSFILE = Replace(strSFILE, "QTMFIL10_ORG", "QTMFIL10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMFIL10", "QTMFIL10_TEST", 1, -1, CompareMethod.Binary)

            If File.Exists(strDFILE) = True Then File.Delete(strDFILE)
            File.Move(strSFILE, strDFILE)

            strSFILE = Replace(strSFILE, "QTMFIL10", "QTMJOU10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMJOU10", "QTMJOU10_TEST", 1, -1, CompareMethod.Binary)

            If File.Exists(strDFILE) = True Then File.Delete(strDFILE)
            File.Move(strSFILE, strDFILE)

            strSFILE = Replace(strSFILE, "QTMJOU10", "QTMLOC10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMLOC10", "QTMLOC10_TEST", 1, -1, CompareMethod.Binary)

            If File.Exists(strDFILE) = True Then File.Delete(strDFILE)
            File.Move(strSFILE, strDFILE)

            ' The *_ORG files then return to the live names through the same chaining as in
            ' activation.
            strSFILE = Replace(strSFILE, "QTMLOC10", "QTMFIL10_ORG", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMFIL10_ORG", "QTMFIL10", 1, -1, CompareMethod.Binary)

            File.Move(strSFILE, strDFILE)

            strSFILE = Replace(strSFILE, "QTMFIL10", "QTMJOU10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMJOU10_ORG", "QTMJOU10", 1, -1, CompareMethod.Binary)

            File.Move(strSFILE, strDFILE)

            strSFILE = Replace(strSFILE, "QTMJOU10", "QTMLOC10", 1, -1, CompareMethod.Binary)
            strDFILE = Replace(strSFILE, "QTMLOC10_ORG", "QTMLOC10", 1, -1, CompareMethod.Binary)

            File.Move(strSFILE, strDFILE)

            strMELD = "A C H T U N G !!!  Die Testumgebung ist jetzt deaktiv! Sie arbeiten ab sofort mit Ihren eigenen Daten."
            MessageBox.Show(strMELD, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If

        ' Hides the password box after a completed swap; failures exit earlier and leave it
        ' visible.
        lbl12.Visible = False
        tbx12.Visible = False

    End Sub

    ''' <summary>
    ''' Unlike the other option handlers, this one and the activation handler only toggle the
    ''' password box and the no-exchange checkbox. The rest of the panel keeps whatever the
    ''' previously checked option showed.
    ''' </summary>
    Private Sub DeactivateTestOption_CheckedChanged(sender As Object, e As EventArgs) Handles DeactivateTestOption.CheckedChanged

        If DeactivateTestOption.Checked = False Then
            lbl12.Visible = False
            tbx12.Visible = False
        Else
            NoExchangeCheckBox.Visible = False
            lbl12.Visible = True
            tbx12.Visible = True
            tbx12.Focus()
        End If

    End Sub

    Private Sub ActivateTestOption_CheckedChanged(sender As Object, e As EventArgs) Handles ActivateTestOption.CheckedChanged

        If ActivateTestOption.Checked = False Then
            lbl12.Visible = False
            tbx12.Visible = False
        Else
            NoExchangeCheckBox.Visible = False
            lbl12.Visible = True
            tbx12.Visible = True
            tbx12.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Shows only the checkbox whose state subWRITEREG(4) stores.
    ''' </summary>
    Private Sub NoExchangeOption_CheckedChanged(sender As Object, e As EventArgs) Handles NoExchangeOption.CheckedChanged

        If NoExchangeOption.Checked = True Then
            InfoLabel.Text = "Falls der automatische Datenaustausch für QUISY Time an diesem Arbeitsplatz nicht gestartet werden soll, muss das untenstehende Kästchen einen Haken enthalten."
            ProgramPathLabel.Visible = False
            ProgramPathBox.Visible = False
            ProgramPathBrowseButton.Visible = False
            DatabasePathLabel.Visible = False
            DatabasePathBox.Visible = False
            DatabasePathBrowseButton.Visible = False
            lblLIZENZ.Visible = False
            lblKDNR.Visible = False
            txtKDNR.Visible = False
            lblFIRMA.Visible = False
            txtFIRMA.Visible = False
            lblNAME2.Visible = False
            txtNAME2.Visible = False
            lblSTR.Visible = False
            txtSTR.Visible = False
            lblPLZ.Visible = False
            txtPLZ.Visible = False
            txtORT.Visible = False
            lblANZMA.Visible = False
            txtANZMA.Visible = False
            lblLICKEY.Visible = False
            txtLICKEY.Visible = False
            lbl09.Visible = False
            tbx09.Visible = False
            lbl10.Visible = False
            tbx10.Visible = False
            lbl11.Visible = False
            tbx11.Visible = False
            lbl12.Visible = False
            tbx12.Visible = False
            lblINTVAL.Visible = False
            txtINTVAL.Visible = False
            NoExchangeCheckBox.Visible = True
        End If

    End Sub

    Private Sub LicenseRequestOption_CheckedChanged(sender As Object, e As EventArgs) Handles LicenseRequestOption.CheckedChanged

    End Sub

    ''' <summary>
    ''' Starts the program found by swapping QSTIME10 for QSYSUP70 in strPROGPATH.
    ''' </summary>
    Private Sub butFERN_Click(sender As Object, e As EventArgs)
        Dim strSFILE = Replace(strPROGPATH, "QSTIME10", "QSYSUP70", 1, -1, CompareMethod.Binary)
        Dim myProcess As System.Diagnostics.Process

        myProcess = System.Diagnostics.Process.Start(strSFILE)

    End Sub

    ''' <summary>
    ''' Handles butFERN.Click with the same launch; Process.Start throws if the derived file cannot
    ''' be found.
    ''' </summary>
    Private Sub butFERN_Click_1(sender As Object, e As EventArgs) Handles butFERN.Click
        Dim strSFILE = Replace(strPROGPATH, "QSTIME10", "QSYSUP70", 1, -1, CompareMethod.Binary)
        Dim myProcess As System.Diagnostics.Process

        myProcess = System.Diagnostics.Process.Start(strSFILE)

    End Sub

    ''' <summary>
    ''' Public entry point to TestInternet; subLIZENZ compares the result only with NO_INTERNET.
    ''' </summary>
    Public Function TestInternetConn() As String
        TestInternetConn = TestInternet()
    End Function

    ''' <summary>
    ''' Builds a German description from the flags filled into nDesc, or returns NO_INTERNET when
    ''' the state call reports 0. Example: flags 64 + 2 = 66 give the configured sentence, the
    ''' network sentence and a closing period.
    ''' </summary>
    Private Function TestInternet() As String
        Dim nDesc As Integer
        Dim Res As String = ""

        If InternetGetConnectedState(nDesc, 0) > 0 Then
            If (nDesc And INTERNET_CONNECTION_CONFIGURED) <> 0 Then
                Res = Res & "Es ist eine Internetverbindung eingerichtet." & vbCrLf
            End If

            If (nDesc And INTERNET_CONNECTION_LAN) <> 0 Then
                Res = Res & "Die Internetverbindung erfolgt über ein Netzwerk"
            End If

            If (nDesc And INTERNET_CONNECTION_MODEM) <> 0 Then
                Res = Res & "Die Internetverbindung erfolgt über ein Modem"
            End If

            ' The proxy test finishes whichever connection sentence was added before it, so it
            ' must follow the LAN and modem checks.
            If (nDesc And INTERNET_CONNECTION_PROXY) <> 0 Then
                Res = Res & " mittels eines Proxy-Servers." & vbCrLf
            Else
                Res = Res & "." & vbCrLf
            End If

            If (nDesc And INTERNET_CONNECTION_OFFLINE) <> 0 Then
                Res = Res & "Es besteht z.Zt. keine Internetverbindung. "
            End If

            If (nDesc And INTERNET_CONNECTION_MODEM_BUSY) <> 0 Then
                Res = Res & "Das Modem nutzt z.Zt eine andere Verbindung. "
            End If

            If (nDesc And INTERNET_RAS_INSTALLED) <> 0 Then
                Res = Res & "Ein Remote Access Service (RAS) ist installiert. "
            End If

        Else
            Res = "NO_INTERNET"
        End If

        Return Res
    End Function

End Class
