'=======================================================================================================================
Option Explicit On
Option Strict On

Imports System
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic


'=== Modul-Deklarationen ==============================================================================================
''' <summary>
''' Global state shared across the program: the licence fields that sevLockInit fills, settings and
''' paths read from the registry, and scratch positions for parsing text.
''' </summary>
Module modREG

    ''' <summary>
    ''' Matches one character: a digit, space, tab, LF, CR, ChrW(8) or ChrW(24).
    ''' </summary>
    Public reNUMGANZ As New Regex("[0123456789 " & vbTab & vbLf & vbCr & ChrW(8) & ChrW(24) & "]") 'ignore keys 0 to 9.

    '--- Lizenzdaten ------------------------------------------------------------------------------------------------------

    Public strLCKEY99 As String = "SECRET_PLACEHOLDER_99"
    ''' <summary>
    ''' sevLockInit appends funCHR characters to this value and passes the result to the sevLock
    ''' constructor.
    ''' </summary>
    Public strLCKEY100 As String = "SECRET_PLACEHOLDER_100"

    ''' <summary>
    ''' strLCKEY101 to strLCKEY114 and strLCKEY199 are filled by sevLockInit from the key file. They
    ''' stay "" (intLCKEY107 stays 0) when no file was read.
    ''' </summary>
    Public strLCKEY101 As String = ""
    Public strLCKEY102 As String = ""
    Public strLCKEY103 As String = ""
    Public strLCKEY104 As String = ""
    Public strLCKEY105 As String = ""
    Public strLCKEY106 As String = ""
    Public intLCKEY107 As Integer
    Public strLCKEY108 As String = ""
    Public intLCKEY109 As Integer
    Public strLCKEY110 As String = ""
    Public strLCKEY111 As String = ""
    Public strLCKEY112 As String = ""
    Public strLCKEY113 As String = ""
    Public strLCKEY114 As String = ""
    Public strLCKEY199 As String = ""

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

    '--- EINSTELLUNGEN aus der Registry ----------------------------------------------------------------------------------

    Public strPcINSTPATH As String '= Verzeichnis in dem QUISY liegt

    Public strPcNAME1 As String '= Kopfdaten: Firma1
    Public strPcNAME2 As String '= Kopfdaten: Firma2
    Public strPcKONTAKT As String '= Kopfdaten: Kontakt
    Public strPcSTRASSE As String '= Kopfdaten: Strasse
    Public strPcPLZ As String '= Kopfdaten: PLZ
    Public strPcORT As String '= Kopfdaten: Ort
    Public strPcFON As String '= Kopfdaten: Telefon
    Public strPcMAIL As String '= Kopfdaten: Mail
    Public strPcMODUL As String '= freigeschaltete Module
    Public bolPcRECH As Boolean '= Rechnung = TRUE; Arbeitsstunden =FALSE
    Public bolPcLIZENZ As Boolean '= Lizenz = TRUE; bezahlt = FALSE
    Public strPcWVKDNR As String '= Kundencode WVK
    Public strPcZAHL As String '= Kreis der Projektzahlen
    Public strPcVERBAND As String '= Name des Standort Verbundes
    Public strPcFTPADR As String '= FTP-Adresse für Upload
    Public strPcFTPUSR As String '= FTP-User für Upload Internh.
    Public strPcFTPPWD As String '= FTP-Passwort für Upload Internh.
    Public strPcFTPFPT As String '= FTP-Verzeichnis
    Public strPcPLTX1 As String '= Plantext 1
    Public strPcPLTX2 As String '= Plantext 2
    Public strPcPLTX3 As String '= Plantext 3
    Public strPcPLTX4 As String '= Plantext 4
    Public strPcPLAN1 As String '= Planung 1
    Public strPcPLAN2 As String '= Planung 2
    Public strPcPLAN3 As String '= Planung 3
    Public strPcPLAN4 As String '= Planung 4
    Public dblPcEUR1 As Double '= Wert 1
    Public dblPcEUR2 As Double '= Wert 2
    Public dblPcEUR3 As Double '= Wert 3
    Public dblPcEUR4 As Double '= Wert 4
    Public strPcART1 As String '= Kreis der Projektarten für Planung 1
    Public strPcART2 As String '= Kreis der Projektarten für Planung 2
    Public strPcART3 As String '= Kreis der Projektarten für Planung 3
    Public strPcART4 As String '= Kreis der Projektarten für Planung 4
    Public strPcARTAUSWAHL As String '= aktuellesr Kreis für die Projektarten
    Public intPcAUSWAHL As Integer '= aktuellesr Kreis Zeilenummummer
    Public intPcANZ As Integer '= Anzahl der vorhandenen Topordner für Projektarten
    Public strPcMELD As String '= Anmeldename für Start von QuiSy
    Public strPcINH As String '= kurzer Anmeldename in der Variable strPcMELD
    ''' <summary>
    ''' After sevLockInit, intPcANF and intPcEND hold the last positions from its pipe parsing. Any
    ''' other code that uses them overwrites those values.
    ''' </summary>
    Public intPcANF As Integer 'für Textzerlegungen
    Public intPcEND As Integer 'für Textzerlegungen
    Public intPcGES As Integer 'für Textzerlegungen
    Public bolPcDEV As Boolean = False '= True für die Beta-Version

    Public strPcCONFIL As String 'Connection String zur DB
    ''' <summary>
    ''' This prefix selects the ACE OLE DB provider, and the database file path follows "Data
    ''' Source=".
    ''' </summary>
    Public strPcCONFIL1 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="
    Public strPcCONFIL2 As String = ";Jet OLEDB:Database Password="

    ''' <summary>
    ''' Both of these are set by sevLockInit only when the key file was read successfully.
    ''' </summary>
    Public strPcFTPCHK As String '= FTP-CHECK: Datei
    Public strPcFTPUPD As String '= FTP-UPD : Verzeichnis

    Public strPcFILNAME As String
    ''' <summary>
    ''' sevLockInit combines this with strPcINSTPATH to build the key-file path.
    ''' </summary>
    Public strPcACCNAME As String
    Public strPcBASEPATH As String '= Ausserungsversion
    Public strPcPROGPATH As String '= Ausserungsversion
    Public strPcWIZZARD As String '= Einstellungsbildschirm beim ersten Start

    Public strPcERRMES As String '= FehlerMeldung

    '--- Mail Einstellungen ----------------------------------------------------------------------------------------------

    Public strPcMAILNAME As String '= Absendername
    Public strPcMAILPWD As String '= Passwort der Absendermail
    Public strPcMAILSMTP As String '= SMTP-Mailserver des Absenders

    Public strPcIBAN As String = "OHNE"

    Public bolLCEXPIR As Boolean
    '   --- Verwendungszweck:     Stellt Wert der Lizenzart da, abgelaufen!

    '--- subREADREG() --------------------------------------------------------------------------------------------------------------------------------
    Public Sub subREADREG()
        Dim oREGKEY As Microsoft.Win32.RegistryKey = Nothing

        '--- Reg-Key öffnen --------------------------------------------------------------------------------------------------

        Try

            ' OpenSubKey with a single argument opens the key read-only under HKEY_CURRENT_USER
            ' and returns Nothing if the key is missing.
            Const strREGPATH As String = "Software\BRIVIVEL\QSYTIME"

            oREGKEY = Registry.CurrentUser.OpenSubKey(strREGPATH)

            'Findet das Verzeichniss aind dem sich die Ausserung abspeichert
            '--------------------------------------------------------------
            If oREGKEY Is Nothing Then
                ' If the key is missing, both paths are cleared, but strPcWIZZARD is not touched
                ' and keeps its previous value, which is Nothing on the first call.
                strPcBASEPATH = ""
                strPcPROGPATH = ""

            Else

                ' GetValue returns Nothing for a value name that doesn't exist, which the checks
                ' below turn into "".
                Dim X As Object = oREGKEY.GetValue("basepath")
                Dim P As Object = oREGKEY.GetValue("progpath")
                Dim Z As Object = oREGKEY.GetValue("wizzard")

                If X Is Nothing Then
                    strPcBASEPATH = ""
                Else
                    ' If a value can't be converted to String, an exception jumps to the Catch.
                    ' Assignments made before that point stay in effect.
                    strPcBASEPATH = CType(X, String)
                End If

                If P Is Nothing Then
                    strPcPROGPATH = ""
                Else
                    strPcPROGPATH = CType(P, String)
                End If

                If Z Is Nothing Then
                    strPcWIZZARD = ""
                Else
                    strPcWIZZARD = CType(Z, String)
                End If
            End If

        Catch oREGEX As Exception

            ' The message combines the error text, the last 50 characters of the stack trace and
            ' the source, and is shown in a modal box. The sub does not rethrow, so the caller
            ' continues with whatever paths were already set.
            strPcERRMES = "Fehler beim Lesen Einstellungen: " & oREGEX.Message & vbCrLf
            strPcERRMES = strPcERRMES & "Grund: " & Right(oREGEX.StackTrace, 50) & vbCrLf
            strPcERRMES = strPcERRMES & "Quelle: " & oREGEX.Source
            MessageBox.Show(strPcERRMES, "QUISY time " & "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            If oREGKEY IsNot Nothing Then
                oREGKEY.Close()
            End If

        End Try

    End Sub

End Module
