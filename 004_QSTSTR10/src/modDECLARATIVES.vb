Imports System.Text.RegularExpressions

''' <summary>
''' Holds the program-wide state that every form shares as public module fields, plus small helpers
''' that fill some of those fields. subREADREG loads the base path, the program path and the wizard
''' flag from a per-user registry key. On first run, when the key does not exist, it creates the key
''' from the current field values, so callers must set those fields before calling it. subSPLITPATH
''' does not return its results; it writes them into the strPcSP* fields, which callers read right
''' after the call. The other helpers describe the connection state as text, test whether a file can
''' be opened exclusively, and pause while the UI keeps running.
''' </summary>
Module modDECLARATIVES
    ''Konstanten für InternetGetConnectedState
    Private Const INTERNET_CONNECTION_MODEM = &H1
    ''' <summary>
    ''' Each constant is a single bit, so one flags value can carry several of them and TestInternet
    ''' checks each one on its own.
    ''' </summary>
    Private Const INTERNET_CONNECTION_LAN = &H2
    Private Const INTERNET_CONNECTION_PROXY = &H4
    Private Const INTERNET_CONNECTION_MODEM_BUSY = &H8
    Private Const INTERNET_CONNECTION_OFFLINE = &H20
    Private Const INTERNET_CONNECTION_CONFIGURED = &H40
    Private Const INTERNET_RAS_INSTALLED = &H10
    ''global allgemein
    Public strBUG As String
    Public bolCLOSE As Boolean
    Public bolPcDEV As Boolean = False ''0
    Public strPcUSER As String
    Public strPcERRMES As String
    Public strPcERRTXT As String
    Public strPcKRIT As String
    Public strPcSQL As String
    Public strPcSQLDRU As String
    Public strPcSQLPROT As String
    Public strPcWOHER As String ''20140715
    Public strPcPPERSNR As String
    Public intPcRSLT As Integer
    Public intPcGES As Integer
    Public intPcZ As Integer
    Public intPcDEV As Integer
    Public intPcANF As Integer
    Public intPcEND As Integer
    Public lngPcDATUM As Long
    Public lngPcANFDAT As Long
    Public lngPcENDDAT As Long
    Public lngPcWOANF As Long
    Public lngPcWOEND As Long
    Public lngPcMOANF As Long
    Public lngPcMOEND As Long
    Public strPcREPNR As String
    Public strPcMANR As String
    Public strPcBTRBEZ As String
    Public strPcSTORT As String
    Public strPcSTOBEZ As String
    Public strPcSTOBULA As String
    Public strPcABTL As String
    Public strPcDRUPARA1 As String = ""
    Public strPcDRUPARA2 As String = "" ''20160523
    Public strPcDRUPARA3 As String = "" ''20170125
    Public strPcSPDRIVE As String ''20140729
    Public strPcSPPATH As String ''20140729
    Public strPcSPFILE As String ''20140729
    Public strPcSPNAME As String ''20140729
    Public strPcSPEXTN As String ''20140729
    Public strPcINH As String
    Public strPcINHOKNEU As String ''20120111
    Public strPcOKFILE As String ''20170313
    Public lngPcZSLFD As Long
    Public lngPcOBJNR As Long
    Public bolPcSTART As Boolean
    Public bolPcYESNO As Boolean
    Public bolPcREPDESIGN As Boolean ''20120209
    Public bolPc20162 As Boolean ''20160502
    Public bolPcCHANGED As Boolean
    Public bolPcNEW As Boolean
    Public bolPcFIRSTOPEN As Boolean ''20181029
    Public datPcTAGDAT As Date ''20130424
    Public strPcBASEPATH As String
    Public strPcPROGPATH As String
    ''' <summary>
    ''' File name of the external database. sevLockInit finds the licence files by replacing this
    ''' name inside strPcBASEPATH, so strPcBASEPATH is expected to contain it.
    ''' </summary>
    Public strPcFILNAME As String = "QTMFIL10.accdb"   ''''''external DB
    Public strPcACCNAME As String = "" ''20120310
    Public strPcCONFIL As String
    ''' <summary>
    ''' Prefix of an ACE OLE DB connection string: the database path goes after it, and strPcCONFIL2
    ''' plus the password follow the path.
    ''' </summary>
    Public strPcCONFIL1 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="
    Public strPcCONFIL2 As String = ";Jet OLEDB:Database Password="
    Public strPcWIZZARD As String ''20110730
    Public intRESP As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so this declares 51 slots, indexed 0 to 50.
    ''' </summary>
    Public strPcHLP(50) As String ''Array - 20140818
    Public dtROWS() As DataRow
    ''global Lizenzschlüsselfelder
    Public strLCKEY100 As String = "<SEVLOCK_LICENSE_KEY>"     '' = App-ID  LICKY100
    ''' <summary>
    ''' sevLockInit fills the 1xx fields from the first key file, or from the second key file when
    ''' the first gives no valid licence. The 2xx fields take the second file's values only when the
    ''' first file is valid.
    ''' </summary>
    Public strLCKEY101 As String = ""          ''LICKY101
    Public strLCKEY102 As String = ""          ''Seriennummer.  LICKY102
    Public strLCKEY103 As String = ""          ''QUISY          LICKY103
    Public strLCKEY104 As String = ""          ''1              LICKY104
    Public strLCKEY105 As String = ""          ''2000           LICKY105
    Public strLCKEY106 As String = ""          ''2012           LICKY106
    ''' <summary>
    ''' Parsed from characters 11 to 14 of user data field 6 in both key reads, so a successful
    ''' second read overwrites the first file's value.
    ''' </summary>
    Public intLCKEY107 As Integer              ''nn             LICKY107
    Public strLCKEY108 As String = ""          ''20120726       LICKY108
    Public intLCKEY109 As Integer
    Public strLCKEY110 As String = ""          ''Install date   LICKY110
    Public strLCKEY111 As String = ""          ''ID.            LICKY111
    Public strLCKEY199 As String = ""          ''Daysused       LICKY199
    Public strLCKEY201 As String = ""
    Public strLCKEY202 As String = ""
    Public strLCKEY203 As String = ""
    Public strLCKEY204 As String = ""
    Public strLCKEY205 As String = ""
    Public strLCKEY206 As String = ""
    Public intLCKEY207 As Integer
    Public strLCKEY208 As String = ""
    Public intLCKEY209 As Integer
    Public strLCKEY210 As String = ""
    Public strLCKEY211 As String = ""
    Public strLCKEY299 As String = ""
    Public WithEvents WarteTimer As New Timer
    Public intWARTE As Integer = 1000

#Region "Editier-Regex"
    ''' <summary>
    ''' Each pattern is a one-character class, so testing a single typed character shows whether it
    ''' is allowed. Tab, LF, CR, Backspace and Chr(24) are included in every class so that editing
    ''' keys pass. reNUMDAT adds "." for dates such as 24.12.2020, reNUMDEZ adds "," for decimals
    ''' and reNUMZEIT adds ":" for times.
    ''' </summary>
    Public reNUMGANZ As New Regex("[0123456789" & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
    Public reNUMDAT As New Regex("[0123456789." & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
    Public reNUMDEZ As New Regex("[0123456789," & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
    Public reNUMZEIT As New Regex("[0123456789:" & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
    ''' <summary>
    ''' Only digits and uppercase letters, umlauts included, are allowed; lowercase letters do not
    ''' match.
    ''' </summary>
    Public reALPHAGROSS As New Regex("[0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÜ" & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
#End Region

    ''' <summary>
    ''' Loads the stored settings into strPcBASEPATH, strPcPROGPATH and strPcWIZZARD, or stores the
    ''' current values as defaults when no settings key exists yet.
    ''' </summary>
    Public Sub subREADREG()
        Dim mykey As String = "Software\BRIVIVEL\QSYTIME"
        Dim regkey, pathkey, wizzkey As Object
        Dim registry As Microsoft.Win32.RegistryKey = Nothing
        Try
            ' Opening with write access returns Nothing when the key is missing, and that Nothing
            ' selects the first-run branch.
            registry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(mykey, True)
            If registry Is Nothing Then
                registry = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(mykey) ''CreateSubKey instead of just opening it
                ' The program path is stored before the Replace below, so the registry keeps the
                ' unreplaced folder name and only the in-memory field gets the substitution.
                registry.SetValue("progpath", strPcPROGPATH) ''SetValue instead of just getting the values
                registry.SetValue("basepath", strPcBASEPATH)
                registry.SetValue("wizzard", "0")
                strPcPROGPATH = Replace(strPcPROGPATH, "QSTIME10", "QSTFST10")
                strPcWIZZARD = "0"
            Else
                ' GetValue returns Nothing for a missing value, so each setting falls back on its
                ' own: an empty path, or wizard "0".
                regkey = registry.GetValue("basepath")
                pathkey = registry.GetValue("progpath")
                wizzkey = registry.GetValue("wizzard")
                If IsNothing(regkey) Then strPcBASEPATH = "" Else strPcBASEPATH = regkey
                If IsNothing(pathkey) Then strPcPROGPATH = "" Else strPcPROGPATH = pathkey
                If IsNothing(wizzkey) Then strPcWIZZARD = "0" Else strPcWIZZARD = wizzkey
            End If
        Catch ex As Exception
            ' Any registry failure is shown to the user and then swallowed, and the fields keep
            ' whatever they held before. Only the last 50 characters of the stack trace are shown.
            strPcERRMES = "Fehler beim Lesen Einstellungen: " & ex.Message & vbNewLine &
                          "Grund: " & Right(ex.StackTrace, 50) & vbNewLine &
                          "Quelle: " & ex.Source
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If registry IsNot Nothing Then registry.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Busy-waits rather than sleeping, calling DoEvents so the UI keeps painting and handling
    ''' input. This means clicks and other events, including reentrant ones, can run during the
    ''' wait. A value of ms at or below zero returns at once.
    ''' </summary>
    Public Sub subWAIT(ms As Integer)
        Dim stopTime As DateTime = DateTime.Now.AddMilliseconds(ms)
        While stopTime > DateTime.Now
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Example: "C:\Dokumente\Brief.doc" has its last backslash at position 13. That gives path
    ''' "C:\Dokumente" and file "Brief.doc", and the dot at position 6 of the file splits it into
    ''' name "Brief" and extension "doc".
    ''' </summary>
    Public Sub subSPLITPATH(FullPath As String) ''20140729

        '---------------------------------------------------------------------------
        'Splittet den Pfad aus einem Dateinamen incl. Laufwerksangabe aus.
        'Beispiel: C:\Dokumente\Brief.doc -  C:\Dokumente
        '---------------------------------------------------------------------------
        Dim intCounter As Integer

        intCounter = InStrRev(FullPath, "\")

        If intCounter > 0 Then
            ' A UNC root such as "\\server" has its last backslash at position 2. The whole string
            ' then goes to strPcSPDRIVE and the path and file are cleared, while strPcSPNAME and
            ' strPcSPEXTN keep their previous values. strPcSPDRIVE is set only here.
            If Left(FullPath, 2) = "\\" Then ''20150923
                If intCounter = 2 Then
                    strPcSPDRIVE = FullPath ''20150923
                    strPcSPPATH = ""
                    strPcSPFILE = ""
                    Exit Sub
                End If
            End If
            ' The path excludes the final backslash, so "C:\Brief.doc" yields "C:".
            strPcSPPATH = Left(FullPath, intCounter - 1)

            strPcSPFILE = Mid(FullPath, intCounter + 1)

            ' The last dot decides the split, so "a.b.txt" gives name "a.b" and extension "txt".
            intCounter = InStrRev(strPcSPFILE, ".")

            If intCounter > 0 Then
                strPcSPNAME = Left(strPcSPFILE, intCounter - 1)
                strPcSPEXTN = Mid(strPcSPFILE, intCounter + 1)
            Else
                strPcSPNAME = strPcSPFILE
                strPcSPEXTN = ""
            End If
        Else
            ' With no backslash the whole input counts as the path, so "Brief.doc" yields path
            ' "Brief.doc" and empty file, name and extension.
            strPcSPPATH = FullPath
            strPcSPFILE = ""
            strPcSPNAME = ""
            strPcSPEXTN = ""
        End If

    End Sub

    ''' <summary>
    ''' Public entry point; it returns exactly the text that TestInternet builds.
    ''' </summary>
    Public Function TestInternetConn() As String
        Return TestInternet()
    End Function

    ''' <summary>
    ''' Returns the sentinel "NO_INTERNET" when the API reports no connection. Otherwise it returns
    ''' German sentences built from the flag bits, and the result is never empty because the proxy
    ''' test always appends at least ".".
    ''' </summary>
    Private Function TestInternet() As String
        Dim strInternetConnectionInfo As String = "" ''20120126

        Dim flags As Integer
        Dim retval As Integer = InternetGetConnectedState(flags, 0)
        If retval > 0 Then
            ' The Integer produced by And is converted to Boolean, so any nonzero masked bit
            ' counts as set.
            If (flags And INTERNET_CONNECTION_CONFIGURED) Then
                strInternetConnectionInfo = strInternetConnectionInfo & "Es ist eine Internetverbindung eingerichtet." & vbNewLine
            End If
            If (flags And INTERNET_CONNECTION_LAN) Then
                strInternetConnectionInfo = strInternetConnectionInfo & "Die Internetverbindung erfolgt über ein Netzwerk" ''20180313
            End If
            If (flags And INTERNET_CONNECTION_MODEM) Then
                strInternetConnectionInfo = strInternetConnectionInfo & "Die Internetverbindung erfolgt über ein Modem" ''20180313
            End If
            ' The proxy text completes the LAN or modem sentence. LAN plus proxy reads "…über ein
            ' Netzwerk mittels eines Proxy-Servers.", and with no proxy the sentence just ends
            ' with ".".
            If (flags And INTERNET_CONNECTION_PROXY) Then
                strInternetConnectionInfo = strInternetConnectionInfo & " mittels eines Proxy-Servers." & vbNewLine
            Else
                strInternetConnectionInfo = strInternetConnectionInfo & "." & vbNewLine
            End If
            If (flags And INTERNET_CONNECTION_OFFLINE) Then
                strInternetConnectionInfo = strInternetConnectionInfo & "Es besteht z.Zt. keine Internetverbindung. "
            End If
            If (flags And INTERNET_CONNECTION_MODEM_BUSY) Then
                strInternetConnectionInfo = strInternetConnectionInfo & "Das Modem nutzt z.Zt eine andere Verbindung. "
            End If
            If (flags And INTERNET_RAS_INSTALLED) Then
                strInternetConnectionInfo = strInternetConnectionInfo & "Ein Remote Access Service (RAS) ist installiert. "
            End If
        Else
            ' Callers can compare against this fixed value to detect the offline case.
            strInternetConnectionInfo = "NO_INTERNET"
        End If
        Return strInternetConnectionInfo
    End Function

    ''' <summary>
    ''' Tries to open the file with an exclusive read/write lock. Any exception counts as "in use",
    ''' whether it comes from another process's lock, missing permissions or a bad path. A file that
    ''' does not exist returns False.
    ''' </summary>
    Public Function funFileInUse(strDATEI As String) As Boolean
        Dim f As Integer
        funFileInUse = False ''Angenommen, die Datei wird nicht benötigt
        If System.IO.File.Exists(strDATEI) Then
            Try ''Versuch, die Datei zu öffnen
                f = FreeFile() ''Ermittlung nächste unbenutzte Handles-Nummer für Datenkanal
                ' OpenShare.LockReadWrite makes the open fail while another process holds the file
                ' open.
                FileOpen(f, strDATEI, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                ' The handle is closed straight away, so the test itself does not keep the file
                ' locked.
                FileClose(f) ' Danach wieder schließen.
            Catch ' Ausnahme, falls Datei blockiert
                funFileInUse = True
            End Try
        End If
    End Function

End Module
