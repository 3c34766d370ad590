' Keeps a desktop program up to date and then launches it, driven by one timer tick rather than by
' the form's load. The tick first installs files already waiting in an UPDATE folder next to the
' database, then starts the main executable and hides itself to the tray. After that it fetches
' newer files over SFTP into that same UPDATE folder, so they are installed on the next launch. It
' also stamps the licence table in the Access database. Progress and errors go to a text log
' through subPROTOKOLL, with strBUG marking the stage reached.
Imports System.IO
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports WinSCP
Imports sev.Lock
Imports System.Threading

Public Class frmMAIN
    Dim strCURPATH As String
    Dim strUPDATEDIR As String
    Dim strUPDATEDAT As String
    Dim strCOPYDAT As String
    Dim strPROGPATH As String
    ''' <summary>
    ''' Default log path, used only until Timer1_Tick replaces it with a file beside the main
    ''' executable; errors before that point are logged here.
    ''' </summary>
    Dim strPROTOKOLL As String = "C:\QT_PROT.TXT"
    Dim strPROTINH As String
    Dim strUSRDIR As String
    Dim bolINIT As Boolean = False
    Dim bolOKOK As Boolean
    Dim bolRSLT As Boolean
    Dim strLOCFILE As String
    Dim strFTPFILE As String
    Dim strNEWFILE As String


    ''' <summary>
    ''' Builds module-level strings one character at a time through funCHR. strPcOKFILE must end up
    ''' a bare file name, because Timer1_Tick joins it to the program folder.
    ''' </summary>
    Private Sub frmMAIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl99.Text = "(C) Copyright  Brivivel GmbH     Rev.: " & My.Application.Info.Version.ToString
        '------------Programm schlüssel---------------
        strPcACCNAME = funCHR(36)
        strPcACCNAME += funCHR(46)
        strPcACCNAME += funCHR(45)
        strPcACCNAME += funCHR(45)
        strPcACCNAME += funCHR(64)
        strPcACCNAME += funCHR(72)
        strPcACCNAME += funCHR(44)
        strPcACCNAME += funCHR(52)
        strPcACCNAME += funCHR(91)
        strPcACCNAME += funCHR(37)
        strPcACCNAME += funCHR(45)
        strPcACCNAME += funCHR(45)

        '--------------------Lesen Kunden Key---------------
        strLCKEY100 += "YOUR_LICENSE_KEY"

        strPcOKFILE = funCHR(25)
        strPcOKFILE += funCHR(20)
        strPcOKFILE += funCHR(8)
        strPcOKFILE += funCHR(5)
        strPcOKFILE += funCHR(24)
        strPcOKFILE += funCHR(9)
        strPcOKFILE += funCHR(94)
        strPcOKFILE += funCHR(19)
        strPcOKFILE += funCHR(15)
        strPcOKFILE += funCHR(91)
        strPcOKFILE += funCHR(24)
        strPcOKFILE += funCHR(28)
        strPcOKFILE += funCHR(24)
    End Sub

    ''' <summary>
    ''' Switches the timer off at once so the update sequence runs once per tick; the only place
    ''' that switches it back on is the no-internet branch, which repeats the whole sequence.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Timer1.Enabled = False

            Dim strSPATH As String

            strBUG = "101"
            strPcPROGPATH = Application.StartupPath
            ' A start path under the development tree is redirected to the installed folder, and
            ' bolPcDEV keeps the window visible later on.
            If UCase(Microsoft.VisualBasic.Left(strPcPROGPATH, 10)) = "C:\ENTWICK" Then
                System.IO.Directory.SetCurrentDirectory("C:\Program Files (x86)\BRIVIVEL\QUISYTIME")
                strPcPROGPATH = My.Computer.FileSystem.CurrentDirectory
                bolPcDEV = True
            End If
            strSPATH = Path.Combine(strPcPROGPATH, "REPORTS")

            Dim strWINSCPPATH As String
            strWINSCPPATH = strPcPROGPATH

            subREADREG()

            'Pfad UPDATE-Dir in Reg ist FestplattenPfad ohne Netzlaufwerk
            Dim strWRKPATH As String
            ' Derived before the second subREADREG call. For a base path of D:\DATA\QTMFIL10.accdb
            ' this gives D:\DATA\UPDATE\, the download target for server files.
            strWRKPATH = Replace(strPcBASEPATH, "QTMFIL10.accdb", "UPDATE\")
            strPcBASEPATH = Path.Combine(strPcBASEPATH, strPcFILNAME)

            'Pfad zur UPDATE_OK file
            strPcOKFILE = Path.Combine(strWINSCPPATH, strPcOKFILE)
            strPcPROGPATH = Path.Combine(strPcPROGPATH, "QSTIME10.EXE")

            strBUG = "102"
            bolPcFIRSTOPEN = False
            subREADREG()

            strBUG = "103"
            strPROTOKOLL = Replace(strPcPROGPATH, "QSTIME10.EXE", "PROTOKOLL_UPDATE.TXT")

            strUSRDIR = "/" & strLCKEY101

            'lesen ob Updates vorhanden sind
            strBUG = "104"

            Dim ExistingProcesses As Process()

            ExistingProcesses = Process.GetProcessesByName("QSTIME10")

            ' The first QSTIME10 process found ends the launcher, so nothing is copied or started
            ' while the main program is running.
            For Each checkProcess As Process In ExistingProcesses
                Application.Exit()
                Exit Sub
            Next

            'Modul lock
            strBUG = "105"
            ' A False result from the lock module ends the program before any file is touched.
            bolINIT = sevLockInit()
            If bolINIT = False Then
                Application.Exit()
                Exit Sub
            End If

            strBUG = "106"
            strCURPATH = Application.StartupPath
            If UCase(Microsoft.VisualBasic.Left(strCURPATH, 10)) = "C:\ENTWICK" Then
                System.IO.Directory.SetCurrentDirectory("C:\Program Files (x86)\BRIVIVEL\QUISYTIME")
                strCURPATH = My.Computer.FileSystem.CurrentDirectory
                bolPcDEV = True
            End If

            strBUG = "107"
            strUPDATEDIR = Replace(strPcBASEPATH, "QTMFIL10.accdb", "UPDATE")

            strBUG = "108"

            Dim pZIP As Process
            pZIP = New Process
            Dim bolSY70 As Boolean = False

            strBUG = "111"

            Dim ExistingProcesses70 As Process()

            ExistingProcesses70 = Process.GetProcessesByName("QSYSUP70")

            ' Copying is suppressed only when QSYSUP70 is running and the key is not the one value
            ' excluded here; the program is still started either way.
            If ExistingProcesses70.Length > 0 Then
                If strLCKEY101 <> "26059" Then
                    bolSY70 = True
                End If
            End If

            strPROTINH = Now() & " - Programme kopieren"
            subPROTOKOLL()

            strBUG = "112"
            If System.IO.Directory.Exists(strUPDATEDIR) Then
                Dim di As DirectoryInfo
                Dim fiArr As FileInfo()
                Dim Fi As FileInfo
                di = New DirectoryInfo(strUPDATEDIR)
                fiArr = di.GetFiles

                ' Installs whatever an earlier run downloaded into the UPDATE folder. The
                ' launcher's own executable is never copied. File names are compared
                ' case-sensitively.
                For Each Fi In fiArr
                    strBUG = "113"
                    strPROTINH = Now() & " - kopiere " & Fi.FullName.ToString
                    subPROTOKOLL()

                    lblSTAT.Text = "aktualisiere " & Fi.Name
                    lblSTAT.Refresh()

                    strBUG = "114"
                    If Fi.Name <> "QSTSTR10.exe" Then
                        If bolSY70 = False Then
                            strBUG = "115"
                            strCOPYDAT = Path.Combine(strCURPATH, Fi.Name)
                            ' A target that is in use is skipped silently and keeps its old
                            ' version; the UPDATE copy stays for the next launch.
                            If funFileInUse(strCOPYDAT) = False Then
                                If System.IO.File.Exists(strCOPYDAT) Then
                                    System.IO.File.Delete(strCOPYDAT)
                                End If

                                ' Report layout files go to the REPORTS subfolder instead. A
                                ' same-named file in the program folder has already been deleted
                                ' at this point.
                                If Fi.Name.EndsWith(".lsv") Or Fi.Name.EndsWith(".lsp") Or Fi.Name.EndsWith(".lst") Then
                                    strCOPYDAT = Path.Combine(strSPATH, Fi.Name)
                                End If

                                If System.IO.File.Exists(strCOPYDAT) Then
                                    System.IO.File.Delete(strCOPYDAT)
                                End If

                                System.IO.File.Copy(Fi.FullName, strCOPYDAT)
                            End If
                        End If
                    End If
                Next
            End If

            strBUG = "116"

            Dim pQST As Process
            pQST = New Process

            ' An empty or "0" wizard setting starts the first-start executable instead. The
            ' registry value is set to "1" so later launches start the normal program.
            If strPcWIZZARD = "" Or strPcWIZZARD = "0" Then
                strPROTINH = Now() & " - Registry aktualisieren wg. Start-Wizzard"
                subPROTOKOLL()

                strPcPROGPATH = Replace(strPcPROGPATH, "QSTIME10", "QSTFST10")
                subWRITEREG()
            End If

            lblSTAT.Text = "starte Hauptprogramm..."
            lblSTAT.Refresh()

            If File.Exists(strPcPROGPATH) Then
                strBUG = "117"
                strPROTINH = Now() & " - starte " & strPcPROGPATH
                subPROTOKOLL()

                pQST.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                pQST.StartInfo.FileName = strPcPROGPATH
                pQST.Start()
            Else
                MessageBox.Show(strPcPROGPATH & " nicht gefunden!")
            End If


            strBUG = "118"
            If bolPcDEV = False Then
                NotifyIcon1.Visible = True
                Me.Visible = False
            End If

            ' Gives the started program a second before the slower server work begins.
            subWAIT(1000)

            lblSTAT.Text = "hole aktuelle Versionen vom Server..."
            lblSTAT.Refresh()
            strBUG = "119"

            ' The licence string is split by fixed positions: 1–32 host, 33–48 user, 49–68
            ' password, the rest the host key fingerprint. Mid returns only what remains, so for a
            ' 120-character string the length 70 still yields just characters 69–120.
            strPcFTPURL = Mid(strLCKEY210, 1, 32)
            strPcFTPUSR = Mid(strLCKEY210, 33, 16)
            strPcFTPPWD = Mid(strLCKEY210, 49, 20)
            strPcFTPFPT = Mid(strLCKEY210, 69, Len(strLCKEY210) - 50)


            '-----------------------------------------------------------
            'WinSCP 2014
            '-----------------------------------------------------------
            Dim sessionOptions As New SessionOptions
            With sessionOptions
                .Protocol = Protocol.Sftp
                .HostName = strPcFTPURL
                .UserName = strPcFTPUSR
                .Password = strPcFTPPWD
                .SshHostKeyFingerprint = strPcFTPFPT
            End With

            Using session As New Session

                strBUG = "120"

                ' Without a connection, the timer is re-armed and the sub leaves, so the whole
                ' tick, including the copy and program start, runs again on the next interval.
                If TestInternetConn() = "NO_INTERNET" Then
                    strPROTINH = Now() & " - ACHTUNG! Keine Verbindung zum FTP-Server! Bitte  S O F O R T  In IT-Abteilung melden!"
                    MessageBox.Show(strPROTINH)
                    subPROTOKOLL()
                    Timer1.Enabled = True
                    Exit Sub
                End If

                ' Connect
                session.ExecutablePath = Path.Combine(strWINSCPPATH, "WinSCP.exe")
                session.Open(sessionOptions)


                'lesen der lokalen OK-Datei
                If strLCKEY101 <> "" Then
                    bolUSRCHK = False
                    bolOKOK = False

                    strPcINH = ""
                    If File.Exists(strPcOKFILE) = True Then
                        Dim srLOC As New StreamReader(strPcOKFILE, System.Text.Encoding.Default)
                        strPcINH = srLOC.ReadLine()
                        srLOC.Close()
                        srLOC.Dispose()
                        File.Delete(strPcOKFILE)
                    End If
                    strUSRDIR = "/" & strLCKEY101
                    Dim sdLOC As RemoteDirectoryInfo
                    sdLOC = session.ListDirectory(strUSRDIR)

                    ' The remote OK.TXT is fetched only when it is listed in the customer
                    ' directory. The download path is built from strPcFTPUPD, not from the
                    ' directory just listed.
                    For Each fiLOC As RemoteFileInfo In sdLOC.Files
                        If fiLOC.Name = "OK.TXT" Then
                            strUSRDIR = Path.Combine(strPcFTPUPD, "OK.TXT")
                            Dim rpLOC As TransferOperationResult
                            rpLOC = session.GetFiles(strUSRDIR, strPcOKFILE)
                            rpLOC.Check()
                        End If
                    Next

                    'lesen der aktuellen OK-Datei
                    If File.Exists(strPcOKFILE) = True Then
                        Dim srREM As New StreamReader(strPcOKFILE, System.Text.Encoding.Default)
                        strPcINHOKNEU = srREM.ReadLine()
                        srREM.Close()
                        srREM.Dispose()

                        ' A changed first line, or no marker downloaded at all, sets bolOKOK.
                        ' Without a server marker every run downloads the full update set.
                        If strPcINHOKNEU <> strPcINH Then
                            bolOKOK = True
                        End If
                    Else
                        bolOKOK = True
                    End If

                    If bolOKOK = True Then
                        ' Everything under the update path lands in strWRKPATH, the folder the
                        ' copy loop reads, so these files take effect on the next launch.
                        strUSRDIR = strPcFTPUPD & "*"
                        Dim rp As TransferOperationResult
                        rp = session.GetFiles(strUSRDIR, strWRKPATH)
                        rp.Check()
                    End If
                End If

                'Kundenname und Lizenz prüfen. 
                If strLCKEY101 <> "" Then

                    Dim sd As RemoteDirectoryInfo
                    sd = session.ListDirectory(strLCKEY101)

                    bolUSRCHK = False
                    For Each fi As RemoteFileInfo In sd.Files
                        ' The database is only opened when the customer directory holds a file
                        ' with the expected check name.
                        If fi.Name = strPcFTPCHK Then
                            bolUSRCHK = True
                        End If
                    Next
                    If bolUSRCHK = True Then
                        strPcCONFIL = strPcCONFIL1 & strPcBASEPATH & ";"
                        ' Appends the part of the second key from character 15 onward; for a
                        ' 30-character key that is characters 15–30, 16 in all.
                        strPcCONFIL = strPcCONFIL & strPcCONFIL2 & Mid(strLCKEY211, 15, Len(strLCKEY211) - 14) & ";"
                        conFIL.ConnectionString = strPcCONFIL
                        conFIL.Open()
                        'zugriff auf LIZ-Tabelle

                        With cmLZ
                            .Connection = conFIL
                            .CommandText = "tblLizenz"
                            .CommandType = CommandType.TableDirect
                        End With
                        With daLZ
                            .SelectCommand = cmLZ
                        End With


                        daLZ.MissingSchemaAction = MissingSchemaAction.AddWithKey
                        daLZ.Fill(dtLZ)
                        ' Only the first licence row gets today's date. An empty table makes
                        ' Rows(0) throw, which ends in the Catch block and exits.
                        drLZ = dtLZ.Rows(0)
                        If Not drLZ Is Nothing Then
                            drLZ("LZDAT") = Today
                            ' The command builder generates the UPDATE statement from the key
                            ' schema that AddWithKey loaded. Without that key, Update could not
                            ' write the changed row back.
                            cmb = New OleDbCommandBuilder(daLZ)
                            daLZ.Update(dtLZ)
                        End If
                        cmLZ.Dispose()
                        daLZ.Dispose()
                        dtLZ.Clear()
                        dtLZ.Dispose()

                    End If
                End If
                'Ende Lizenz prüfen
                ' Disconnect, clean up
                session.Dispose()
            End Using

            ' The launcher always ends here; the started program keeps running on its own.
            Application.Exit()
        Catch ex As Exception
            ' strBUG gives the last stage reached. Only the final 50 characters of the stack trace
            ' are kept, to keep log lines short.
            strPROTINH = Now() & " - Fehler QSTSTR10 (" & strBUG & "): " & ex.Message & vbNewLine & _
                "Grund: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbNewLine & _
                "Quelle: " & ex.Source
            subPROTOKOLL()
            Application.Exit()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the key for writing and creates it when absent. Only the wizard flag is written, and
    ''' errors go to a message box rather than the log.
    ''' </summary>
    Private Sub subWRITEREG()
        'Weiterleitung an Installationsverzeichnis
        Dim regPath As String = "Software\BRIVIVEL\QSYTIME"
        Dim regKey As RegistryKey
        Dim strERR As String = ""

        Try
            regKey = Registry.CurrentUser.OpenSubKey(regPath, True)
            If regKey Is Nothing Then
                regKey = Registry.CurrentUser.CreateSubKey(regPath)
            End If

            regKey.SetValue("wizzard", "1")


        Catch ex As Exception
            strERR = "Fehler beim Schreiben Einstellungen: " & ex.Message & vbNewLine & _
             "Grund: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbNewLine & _
             "Quelle: " & ex.Source

            MessageBox.Show(strERR)
        End Try
    End Sub
    ''' <summary>
    ''' German umlauts and ß are spelled out in ASCII before writing, and each call adds one line to
    ''' the log file.
    ''' </summary>
    Private Sub subPROTOKOLL()
        strPROTINH = Replace(strPROTINH, "ü", "ue")
        strPROTINH = Replace(strPROTINH, "ä", "ae")
        strPROTINH = Replace(strPROTINH, "ö", "oe")
        strPROTINH = Replace(strPROTINH, "Ü", "Ue")
        strPROTINH = Replace(strPROTINH, "Ä", "Ae")
        strPROTINH = Replace(strPROTINH, "Ö", "Oe")
        strPROTINH = Replace(strPROTINH, "ß", "ss")
        strPROTINH += System.Environment.NewLine()

        ' WriteAllText creates the file on the first entry and AppendAllText adds to it
        ' afterwards, so earlier runs' entries are kept.
        If Not System.IO.File.Exists(strPROTOKOLL) Then
            System.IO.File.WriteAllText(strPROTOKOLL, strPROTINH)
        Else
            System.IO.File.AppendAllText(strPROTOKOLL, strPROTINH)
        End If
    End Sub


End Class
