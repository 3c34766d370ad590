' Keeps program-wide state as public module fields that forms pass to each other; frm40300, for
' example, reads strPcPERSNR, strPcPERSNAME and datPcTAGDAT on every Load and hands statements
' from strPcSQL to the shared cDB. Because every form reads and writes the same fields, a value
' must be set immediately before the code that uses it. The helpers form small chains: TimeDiff
' builds on funTimeToMinutes, which parses the text that funMinutesToTime produces, and
' funDezToMinute rounds through funRUNDEN. subREADREG fills the path fields from the current
' user's registry, and funCHR maps fixed indexes to single characters.
Imports System.Text.RegularExpressions

''' <summary>
''' Program-wide state of QUISY Time (QSTIME10) that every form shares as public module fields, the
''' shared data-layer object cDB and the message object cMES, plus small helpers: registry settings,
''' waiting, time conversions and rounding.
''' </summary>
Module modDECLARATIVES
    ''global allgemein
    Public cDB As New clsDB
    ''' <summary>
    ''' Shared by every form for message lookups; a showMesForm result of False is the cue for the
    ''' calling code to show its own built-in text.
    ''' </summary>
    Public cMES As New clsMES
    Public strBUG As String
    Public bolCLOSE As Boolean
    Public bolPcDEV As Boolean = False ''0
    Public strPcUSER As String
    Public strPcADMIN As String = "admin"
    ''' <summary>
    ''' strPcERRMES holds the technical detail of the last exception and strPcERRTXT the user-facing
    ''' text; any error in any form overwrites both.
    ''' </summary>
    Public strPcERRMES As String
    Public strPcERRTXT As String
    Public strPcERRSQL As String
    Public strPcKRIT As String
    ''' <summary>
    ''' Carries a statement from the code that builds it to the routine that executes it, as
    ''' frm40300 does before subAUSFUEHREN.
    ''' </summary>
    Public strPcSQL As String
    Public strPcSQLAB As String
    Public strPcSQLDRU As String
    Public strPcSQLPROT As String
    Public strPcWOHER As String ''20140715
    Public intPcRSLT As Integer
    Public intPcGES As Integer
    Public intPcZ As Integer
    Public intPcDEV As Integer
    Public intPcEND As Integer
    Public intPcAKT As Integer
    Public intPcVONUHR As Integer
    Public lngPcDATUM As Long
    Public lngPcANFDAT As Long
    Public lngPcENDDAT As Long
    Public lngPcWOANF As Long
    Public lngPcWOEND As Long
    Public lngPcHWND As IntPtr
    Public strPcREPNR As String
    ''' <summary>
    ''' Together with strPcSTORT and strPcPERSNR it keys the personnel and booking-header rows read
    ''' in frm40300.
    ''' </summary>
    Public strPcMANR As String
    Public strPcALTMANR As String
    Public strPcBTRBEZ As String
    Public strPcSTORT As String
    Public strPcALTSTORT As String
    Public strPcSTOBEZ As String
    Public strPcSTOBULA As String
    Public strPcABTL As String = ""
    Public strPcVONABTL As String = ""
    Public strPcBISABTL As String = ""
    Public strPcLDKURZ As String
    Public strPcBLKURZ As String
    ''' <summary>
    ''' frm40300 reads this and strPcPERSNAME on every Load to choose and label the person shown.
    ''' </summary>
    Public strPcPERSNR As String
    Public strPcPERSNAME As String
    Public strPcSUCHTAB As String
    Public strPcSUAUS1 As String
    Public strPcSUAUS2 As String
    Public strPcDRUPARA1 As String = ""
    Public strPcDRUPARA2 As String = "" ''20160523
    Public strPcDRUPARA3 As String = "" ''20170125
    Public strPcDRUPARA4 As String = ""
    Public strPcINH As String
    ''' <summary>
    ''' Each form sets this in Load; its message calls pass it as their first argument.
    ''' </summary>
    Public lngPcOBJNR As Long
    Public bolPcYESNO As Boolean
    Public bolPcREPDESIGN As Boolean ''20120209
    Public bolPc20162 As Boolean ''20160502
    Public bolPcNEW As Boolean
    ''' <summary>
    ''' frm40300 turns this day into its yyyyMMdd key and into the weekday stored in BKZTAG.
    ''' </summary>
    Public datPcTAGDAT As Date ''20130424
    Public datPcDATUM As Date
    Public datPcWOANF As Date
    Public datPcWOEND As Date
    Public datPcPLADAT As Date
    Public strPcBASEPATH As String
    Public strPcPROGPATH As String
    ''' <summary>
    ''' The .accdb extension matches the ACE provider named in strPcCONFIL1.
    ''' </summary>
    Public strPcFILNAME As String = "QTMFIL10.accdb"   ''''''external DB
    Public strPcACCNAME As String = "" ''20120310
    Public strPcCONFIL As String
    Public strPcCONTMP As String
    ''' <summary>
    ''' strPcCONFIL1 and strPcCONFIL2 are the fixed parts of an OLE DB connection string: the data
    ''' source path follows part 1 and the password follows part 2.
    ''' </summary>
    Public strPcCONFIL1 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="
    Public strPcCONFIL2 As String = ";Jet OLEDB:Database Password="
    Public strPcWIZZARD As String ''20110730
    Public strPcFTPCHK As String ''20180531
    Public strPcFTPUPD As String ''20180810
    ''' <summary>
    ''' Holds the answer of the last confirmation dialog; frm40300 compares it with vbYes before
    ''' deleting.
    ''' </summary>
    Public intRESP As Integer
    Public dtROWS() As DataRow
    ''global Lizenzschlüsselfelder
    Public strLCKEY100 As String = "<SEVLOCK_LICENSE_KEY>"     '' = App-ID  LICKY100
    Public strLCKEY101 As String = ""          ''LICKY101
    Public strLCKEY102 As String = ""          ''Seriennummer.  LICKY102
    Public strLCKEY103 As String = ""          ''QUISY          LICKY103
    Public strLCKEY104 As String = ""          ''1              LICKY104
    Public strLCKEY105 As String = ""          ''2000           LICKY105
    Public strLCKEY106 As String = ""          ''2012           LICKY106
    Public intLCKEY107 As Integer              ''nn             LICKY107
    Public strLCKEY108 As String = ""          ''20120726       LICKY108
    Public strLCKEY110 As String = ""          ''Install date   LICKY110
    Public strLCKEY111 As String = ""          ''ID.            LICKY111
    Public strLCKEY199 As String = ""          ''Daysused       LICKY199
    Public strLCKEY201 As String = ""
    Public strLCKEY202 As String = ""
    Public strLCKEY203 As String = ""
    Public strLCKEY204 As String = ""
    Public strLCKEY205 As String = ""
    Public strLCKEY206 As String = ""
    Public strLCKEY208 As String = ""
    Public strLCKEY210 As String = ""
    Public strLCKEY211 As String = ""

#Region "Editier-Regex"
    ''' <summary>
    ''' Each pattern is a one-character class: digits plus tab, line feed, carriage return,
    ''' backspace and Chr(24); reNUMDAT also allows ".", reNUMDEZ ",", and reNUMDEZNEG "," and "-".
    ''' </summary>
    Public reNUMGANZ As New Regex("[0123456789" & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
    Public reNUMDAT As New Regex("[0123456789." & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
    Public reNUMDEZ As New Regex("[0123456789," & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
    Public reNUMDEZNEG As New Regex("[0123456789,\-" & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]")
#End Region

    ''' <summary>
    ''' Reads basepath, progpath and wizzard from a key under the current user; when the key does
    ''' not exist it is created and seeded from the current fields instead.
    ''' </summary>
    Public Sub subREADREG()
        Dim mykey As String = "Software\BRIVIVEL\QSYTIME"
        Dim regkey, pathkey, wizzkey As Object
        Dim registry As Microsoft.Win32.RegistryKey = Nothing
        Try
            registry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(mykey, True)
            If registry Is Nothing Then
                ' The registry first receives the unchanged in-memory paths; only afterwards is
                ' strPcPROGPATH changed in memory by replacing QSTIME10 with QSTFST10, so the
                ' stored value keeps the old name.
                registry = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(mykey) ''CreateSubKey instead of just opening it
                registry.SetValue("progpath", strPcPROGPATH) ''SetValue instead of just getting the values
                registry.SetValue("basepath", strPcBASEPATH)
                registry.SetValue("wizzard", "0")
                strPcPROGPATH = Replace(strPcPROGPATH, "QSTIME10", "QSTFST10")
                strPcWIZZARD = "0"
            Else
                regkey = registry.GetValue("basepath")
                pathkey = registry.GetValue("progpath")
                wizzkey = registry.GetValue("wizzard")
                ' A missing value gives an empty path or wizard "0", never Nothing.
                If IsNothing(regkey) Then strPcBASEPATH = "" Else strPcBASEPATH = regkey
                If IsNothing(pathkey) Then strPcPROGPATH = "" Else strPcPROGPATH = pathkey
                If IsNothing(wizzkey) Then strPcWIZZARD = "0" Else strPcWIZZARD = wizzkey
            End If
        Catch ex As Exception
            strPcERRMES = "Fehler beim Lesen Einstellungen: " & ex.Message & vbNewLine &
                          "Grund: " & Right(ex.StackTrace, 50) & vbNewLine &
                          "Quelle: " & ex.Source
            ' The error is shown but not rethrown, so the fields keep whatever values they had
            ' reached before the failing step.
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the key on every path, including after the creation branch.
            If registry IsNot Nothing Then registry.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Waits by polling the clock while Application.DoEvents processes pending messages, so other
    ''' event handlers can run during the wait; zero or a negative ms returns at once.
    ''' </summary>
    Public Sub subWAIT(ms As Integer)
        Dim stopTime As DateTime = DateTime.Now.AddMilliseconds(ms)
        While stopTime > DateTime.Now
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Wird in jedem Form_Load nach dem Setzen von lngPcOBJNR aufgerufen. Die Lizenz selbst prüft
    ''' sevLockInit beim DB_OPEN; hier ist nichts weiter zu tun.
    ''' </summary>
    Public Sub subLIZENZ()
    End Sub

    ''' <summary>
    ''' Minuten als Zeittext. intFORMAT 1: "h:mm" (auch negativ), 2: "hh:mm", 3: "hhh:mm",
    ''' 4: Vorzeichen und "hhh:mm" (Maske C000:00).
    ''' </summary>
    Public Function funMinutesToTime(ByVal intMINUTEN As Integer, ByVal intFORMAT As Integer) As String
        ' The sign is taken first and hours and minutes come from the absolute value, so -75 gives
        ' "-1:15" in format 1, "-01:15" in 2 and "-001:15" in 3 and 4, while +75 in format 4 gives
        ' " 001:15" with a leading space.
        Dim strVZ As String = ""
        If intMINUTEN < 0 Then strVZ = "-"
        Dim intSTD As Integer = Math.Abs(intMINUTEN) \ 60
        Dim intMIN As Integer = Math.Abs(intMINUTEN) Mod 60
        ' Any format other than 2, 3 or 4 falls to Case Else, giving "h:mm"; hours wider than the
        ' mask are not cut, e.g. 7500 minutes in format 2 gives "125:00".
        Select Case intFORMAT
            Case 2
                funMinutesToTime = strVZ & Format(intSTD, "00") & ":" & Format(intMIN, "00")
            Case 3
                funMinutesToTime = strVZ & Format(intSTD, "000") & ":" & Format(intMIN, "00")
            Case 4
                If strVZ = "" Then strVZ = " "
                funMinutesToTime = strVZ & Format(intSTD, "000") & ":" & Format(intMIN, "00")
            Case Else
                funMinutesToTime = strVZ & intSTD & ":" & Format(intMIN, "00")
        End Select
    End Function

    ''' <summary>
    ''' Zeittext "h:mm" (auch mit Vorzeichen oder Leerstellen der Eingabemaske) in Minuten.
    ''' </summary>
    Public Function funTimeToMinutes(ByVal strZEIT As String) As Integer
        Dim intVZ As Integer = 1
        Dim strTEIL() As String
        ' Blanks and underscores from the input mask are removed before the sign test, so "- 1:30"
        ' still counts as negative and gives -90.
        strZEIT = Replace(Replace(strZEIT & "", " ", ""), "_", "")
        If Left(strZEIT, 1) = "-" Then intVZ = -1
        ' A minus is removed wherever it stands, but only a leading one negates, so "1:-30" gives
        ' 90.
        strZEIT = Replace(Replace(strZEIT, "-", ""), "+", "")
        strTEIL = Split(strZEIT, ":")
        funTimeToMinutes = CInt(Val(strTEIL(0))) * 60
        ' Minutes are not range-checked: "1:75" gives 135, and text without a colon is read as
        ' whole hours.
        If strTEIL.Length > 1 Then funTimeToMinutes += CInt(Val(strTEIL(1)))
        funTimeToMinutes *= intVZ
    End Function

    ''' <summary>
    ''' Dezimalstunden in Minuten (2,5 = 150).
    ''' </summary>
    Public Function funDezToMinute(ByVal dblSTUNDEN As Double) As Integer
        ' 2.25 hours become 135.0 minutes and then 135; a result of exactly 2.5 minutes becomes 3
        ' because funRUNDEN rounds midpoints away from zero.
        funDezToMinute = CInt(funRUNDEN(dblSTUNDEN * 60, 0))
    End Function

    ''' <summary>
    ''' Kaufmännisch runden auf intSTELLEN Nachkommastellen.
    ''' </summary>
    Public Function funRUNDEN(ByVal dblWERT As Double, ByVal intSTELLEN As Integer) As Double
        ' AwayFromZero turns 2.5 into 3 and -2.5 into -3, where the default Math.Round would give
        ' 2 and -2.
        funRUNDEN = Math.Round(dblWERT, intSTELLEN, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' Zahl als Text mit Dezimalpunkt, für Zahlen in SQL-Texten.
    ''' </summary>
    Public Function funDEZIPUNKT(ByVal dblWERT As Double) As String
        ' The invariant culture always writes "." as the decimal separator, whatever the current
        ' culture, so 2.5 becomes "2.5" inside SQL text.
        funDEZIPUNKT = dblWERT.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Minuten von strVON bis strBIS (beide "hh:mm").
    ''' </summary>
    Public Function TimeDiff(ByVal strVON As String, ByVal strBIS As String) As Integer
        ' Negative when strBIS is earlier: "17:00" to "08:00" gives 480 - 1020 = -540, with no
        ' wrap past midnight.
        TimeDiff = funTimeToMinutes(strBIS) - funTimeToMinutes(strVON)
    End Function

    ''' <summary>
    ''' Schreibt einen SQL-Text in das Fehlerprotokoll.
    ''' </summary>
    Public Sub funPROTEXP(ByVal strTEXT As String)
        ' The "SQL: " prefix marks these entries among the other lines that cMES.funPROTOKOLL
        ' writes.
        cMES.funPROTOKOLL("SQL: " & strTEXT)
    End Sub

    ''' <summary>
    ''' Indexes 5 to 30 give A to Z, 31 to 33 give Ä, Ü and Ö, 34 to 59 give a to z, 60 to 62 give
    ''' ä, ü and ö, 63 to 72 give 0 to 9, and 73 to 95 give ß, punctuation and finally a space.
    ''' </summary>
    Public Function funCHR(strCHR As Integer) As String
        Dim strHLP As String = ""

        ' Each index gives exactly one character, and the order is fixed, so changing any Case
        ' changes every string assembled through this table, including the App-ID and AppId.
        Select Case strCHR
            Case 5
                strHLP = "A"
            Case 6
                strHLP = "B"
            Case 7
                strHLP = "C"
            Case 8
                strHLP = "D"
            Case 9
                strHLP = "E"
            Case 10
                strHLP = "F"
            Case 11
                strHLP = "G"
            Case 12
                strHLP = "H"
            Case 13
                strHLP = "I"
            Case 14
                strHLP = "J"
            Case 15
                strHLP = "K"
            Case 16
                strHLP = "L"
            Case 17
                strHLP = "M"
            Case 18
                strHLP = "N"
            Case 19
                strHLP = "O"
            Case 20
                strHLP = "P"
            Case 21
                strHLP = "Q"
            Case 22
                strHLP = "R"
            Case 23
                strHLP = "S"
            Case 24
                strHLP = "T"
            Case 25
                strHLP = "U"
            Case 26
                strHLP = "V"
            Case 27
                strHLP = "W"
            Case 28
                strHLP = "X"
            Case 29
                strHLP = "Y"
            Case 30
                strHLP = "Z"
            Case 31
                strHLP = "Ä"
            Case 32
                strHLP = "Ü"
            Case 33
                strHLP = "Ö"
            Case 34
                strHLP = "a"
            Case 35
                strHLP = "b"
            Case 36
                strHLP = "c"
            Case 37
                strHLP = "d"
            Case 38
                strHLP = "e"
            Case 39
                strHLP = "f"
            Case 40
                strHLP = "g"
            Case 41
                strHLP = "h"
            Case 42
                strHLP = "i"
            Case 43
                strHLP = "j"
            Case 44
                strHLP = "k"
            Case 45
                strHLP = "l"
            Case 46
                strHLP = "m"
            Case 47
                strHLP = "n"
            Case 48
                strHLP = "o"
            Case 49
                strHLP = "p"
            Case 50
                strHLP = "q"
            Case 51
                strHLP = "r"
            Case 52
                strHLP = "s"
            Case 53
                strHLP = "t"
            Case 54
                strHLP = "u"
            Case 55
                strHLP = "v"
            Case 56
                strHLP = "w"
            Case 57
                strHLP = "x"
            Case 58
                strHLP = "y"
            Case 59
                strHLP = "z"
            Case 60
                strHLP = "ä"
            Case 61
                strHLP = "ü"
            Case 62
                strHLP = "ö"
            Case 63
                strHLP = "0"
            Case 64
                strHLP = "1"
            Case 65
                strHLP = "2"
            Case 66
                strHLP = "3"
            Case 67
                strHLP = "4"
            Case 68
                strHLP = "5"
            Case 69
                strHLP = "6"
            Case 70
                strHLP = "7"
            Case 71
                strHLP = "8"
            Case 72
                strHLP = "9"
            Case 73
                strHLP = "ß"
            Case 74
                strHLP = "!"
            Case 75
                strHLP = "§"
            Case 76
                strHLP = "$"
            Case 77
                strHLP = "%"
            Case 78
                strHLP = "&"
            Case 79
                strHLP = "/"
            Case 80
                strHLP = "("
            Case 81
                strHLP = ")"
            Case 82
                strHLP = "="
            Case 83
                strHLP = "?"
            Case 84
                strHLP = "*"
            Case 85
                strHLP = "+"
            Case 86
                strHLP = "'"
            Case 87
                strHLP = "#"
            Case 88
                strHLP = "_"
            Case 89
                strHLP = "-"
            Case 90
                strHLP = ":"
            Case 91
                strHLP = "."
            Case 92
                strHLP = ";"
            Case 93
                strHLP = ","
            Case 94
                strHLP = "\"
            Case 95
                strHLP = " "
        End Select

        ' Returns the empty string when no Case matched.
        funCHR = strHLP
    End Function

End Module
