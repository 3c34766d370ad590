Imports System.Data.OleDb
Imports sevSoft

''' <summary>
''' Holds licence state and database connection settings as module-wide globals that the rest of the
''' program reads. sevLockInit builds the lock key and two other strings one character at a time
''' through CodeToCharacter. It then creates SecondaryLock once, finds the key file by swapping the
''' database file name in strPcBASEPATH for strPcACCNAME, and copies two user-data fields into
''' strLCKEY210 and strLCKEY211. funLCKUSER reuses that same lock, so sevLockInit must run first.
''' sevLockExpired builds a separate PrimaryLock from whatever strLCKEY100 holds at that moment.
''' </summary>
Module modLockNET
    ''' <summary>
    ''' Key file name that sevLockInit puts in place of strPcFILNAME in strPcBASEPATH; it must be
    ''' set before sevLockInit runs.
    ''' </summary>
    Public strPcACCNAME As String

    ''' <summary>
    ''' sevLockInit appends eight characters to this value, and both lock constructors receive it,
    ''' so sevLockExpired passes a different key depending on whether sevLockInit has already run.
    ''' </summary>
    Public strLCKEY100 As String = "LICENSE_KEY_PLACEHOLDER"
    Public strLCKEY101 As String = ""
    Public strLCKEY102 As String = ""
    Public strLCKEY103 As String = ""
    Public strLCKEY104 As String = ""
    Public strLCKEY105 As String = ""
    Public strLCKEY106 As String = ""
    Public strLCKEY108 As String = ""
    Public strLCKEY110 As String = ""
    Public strLCKEY111 As String = ""
    Public strLCKEY199 As String = ""

    Public strLCKEY201 As String = ""
    Public strLCKEY202 As String = ""
    Public strLCKEY203 As String = ""
    Public strLCKEY204 As String = ""
    Public strLCKEY205 As String = ""
    Public strLCKEY206 As String = ""
    Public strLCKEY208 As String = ""
    Public strLCKEY210 As String = ""
    Public strLCKEY211 As String = ""
    Public strLCKEY299 As String = ""

    ''' <summary>
    ''' Besides naming the database, this is the search text that sevLockInit replaces to derive the
    ''' key file path.
    ''' </summary>
    Public strPcFILNAME As String = "QTMFIL10.accdb"
    ''' <summary>
    ''' A database path goes after this prefix, and a password goes after strPcCONFIL2, to form an
    ''' ACE OLE DB connection string.
    ''' </summary>
    Public strPcCONFIL1 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="
    Public strPcCONFIL2 As String = ";Jet OLEDB:Database Password="

    ''' <summary>
    ''' Created only in sevLockExpired; each call replaces the previous instance.
    ''' </summary>
    Public PrimaryLock As sevSoft.sevLock
    ''' <summary>
    ''' Set only by sevLockInit; once it is not Nothing, later sevLockInit calls return immediately,
    ''' and funLCKUSER depends on it existing.
    ''' </summary>
    Public SecondaryLock As sevSoft.sevLock

    Private strLIZENZ As String
    Public bolPcLIZENZ As Boolean = True
    Public intPcDAYSUSED As Integer = 0

    Public TotalCount As Integer = 0
    Public FileConnection As New OleDbConnection
    Public CommandBuilder As New OleDbCommandBuilder

    Public LicenseRow As DataRow
    Public LicenseCommand As New OleDbCommand
    Public LicenseAdapter As New OleDbDataAdapter
    Public LicenseTable As New DataTable

    Public PersonnelRow As DataRow
    Public PersonnelCommand As New OleDbCommand
    Public PersonnelAdapter As New OleDbDataAdapter
    Public PersonnelTable As New DataTable

    Public strPcFTPURL As String
    Public strPcFTPUSR As String
    Public strPcFTPPWD As String
    Public FtpTargetPath As String
    Public strPcFTPCHK As String
    Public strPcFTPUPD As String

    Public intLCKEY107 As Integer
    Public intLCKEY109 As Integer
    Public intLCKEY207 As Integer
    Public intLCKEY209 As Integer

    Public ResultCode As Integer

    ''' <summary>
    ''' Must contain strPcFILNAME for the key file path to differ from the database path.
    ''' </summary>
    Public strPcBASEPATH As String
    Public strPcPROGPATH As String
    Public strPcCONFIL As String
    Public strPcWIZZARD As String

    ''' <summary>
    ''' Always returns True after creating a new PrimaryLock and marking it expired.
    ''' </summary>
    Public Function sevLockExpired() As Boolean
        Dim bolRet As Boolean = True

        PrimaryLock = New sevSoft.sevLock(strLCKEY100)
        PrimaryLock.Expired = True
        Return True
    End Function

    ''' <summary>
    ''' Returns True on every path, including a failed or skipped key file read, so callers learn
    ''' the outcome only from strLCKEY210 and strLCKEY211.
    ''' </summary>
    Public Function sevLockInit() As Boolean
        Dim bolRet As Boolean = True

        Dim strFILE As String
        Dim strAPPID As String

        Dim strCap As String = ""

        Dim strERR As String = "Fehler beim Lesen des Lizenzschlüssels: "
        Dim strERR1 As String = "Der Lizenzschlüssel ist falsch. Das Programm wird nun beendet."
        Dim strERR2 As String = "Sie nutzen QUISY seit über 25 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strERR3 As String = "Sie nutzen QUISY seit über 30 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strERR4 As String = "Der Lizenzschlüssel fehlt oder ist fehlerhaft. Das Programm wird nun beendet."
        Dim strERR5 As String = "Die maximale Anzahl der Mitarbeiter wurde überschritten. Das Programm wird nun beendet."

        ' Guarding here keeps the appends below from running twice and lengthening the key on a
        ' repeat call.
        If Not SecondaryLock Is Nothing Then Return True

        ' Order matters: each call appends one looked-up character to the key's current value.
        strLCKEY100 = strLCKEY100 & CodeToCharacter(63)
        strLCKEY100 = strLCKEY100 & CodeToCharacter(64)
        strLCKEY100 = strLCKEY100 & CodeToCharacter(18)
        strLCKEY100 = strLCKEY100 & CodeToCharacter(28)
        strLCKEY100 = strLCKEY100 & CodeToCharacter(65)
        strLCKEY100 = strLCKEY100 & CodeToCharacter(27)
        strLCKEY100 = strLCKEY100 & CodeToCharacter(12)
        strLCKEY100 = strLCKEY100 & CodeToCharacter(56)

        ' The first assignment starts from scratch rather than appending, so any earlier value is
        ' discarded.
        strPcFTPCHK = CodeToCharacter(13)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(18)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(23)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(24)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(5)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(16)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(16)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(91)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(24)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(28)
        strPcFTPCHK = strPcFTPCHK & CodeToCharacter(24)

        strPcFTPUPD = CodeToCharacter(79)
        strPcFTPUPD = strPcFTPUPD & CodeToCharacter(25)
        strPcFTPUPD = strPcFTPUPD & CodeToCharacter(20)
        strPcFTPUPD = strPcFTPUPD & CodeToCharacter(8)
        strPcFTPUPD = strPcFTPUPD & CodeToCharacter(20)
        strPcFTPUPD = strPcFTPUPD & CodeToCharacter(22)
        strPcFTPUPD = strPcFTPUPD & CodeToCharacter(19)
        strPcFTPUPD = strPcFTPUPD & CodeToCharacter(11)
        strPcFTPUPD = strPcFTPUPD & CodeToCharacter(79)

        ' Must come after the appends above, because the lock is built from the completed key.
        SecondaryLock = New sevSoft.sevLock(strLCKEY100)
        With SecondaryLock
            .UserMode = sevSoft.sevLock.sevLockUserMode.sevAPPLICATION

            ' The application id is built the same way and must be set before ReadKeyFile.
            strAPPID = CodeToCharacter(21)
            strAPPID = strAPPID & CodeToCharacter(64)
            strAPPID = strAPPID & CodeToCharacter(23)
            strAPPID = strAPPID & CodeToCharacter(72)
            strAPPID = strAPPID & CodeToCharacter(24)
            strAPPID = strAPPID & CodeToCharacter(67)

            .AppId = strAPPID

            ' Replace, using binary comparison by default, swaps every occurrence; for example
            ' "data\QTMFIL10.accdb" with strPcACCNAME "lic.key" gives "data\lic.key", and if the
            ' name is absent the path stays unchanged.
            strFILE = Replace(strPcBASEPATH, strPcFILNAME, strPcACCNAME)

            'Datei öffnen und prüfen
            'Rückgabe: Dies ist ein Boolean-Wert (True = Seriennummer stimmt; False die Seriennummer ist ungültig)

            If .ReadKeyFile(strFILE, False) Then
                ' These two fields change only when the read succeeds; otherwise they keep their
                ' previous values, which start as "".
                strLCKEY210 = .UserData(sevLock.sevLockUserData.sevUserData7)
                strLCKEY211 = .UserData(sevLock.sevLockUserData.sevUserData8)
            End If
        End With
        Return bolRet
    End Function

    ''' <summary>
    ''' Reads another key file with SecondaryLock's key and app id; it throws NullReferenceException
    ''' if sevLockInit has not created the lock, and it leaves strLCKEY199 unchanged when the read
    ''' fails.
    ''' </summary>
    Public Function funLCKUSER(ByVal strFILE As String) As Boolean
        Dim bolRET As Boolean = False

        With SecondaryLock
            If .ReadKeyFile(strFILE, False) Then
                strLCKEY199 = .UserData(sevLock.sevLockUserData.sevUserData9)
                bolRET = True
            End If

        End With

        Return bolRET
    End Function

    ''' <summary>
    ''' Maps codes to characters through a fixed table: 5–30 give A–Z, 34–59 give a–z, 63–72 give
    ''' 0–9, and the rest give umlauts, ß, punctuation and a space; for example 9 gives "E".
    ''' </summary>
    Public Function CodeToCharacter(ByVal intCHR As Integer) As String
        Dim strCHR As String = ""

        Select Case intCHR

            Case 5 : strCHR = "A"
            Case 6 : strCHR = "B"
            Case 7 : strCHR = "C"
            Case 8 : strCHR = "D"
            Case 9 : strCHR = "E"
            Case 10 : strCHR = "F"
            Case 11 : strCHR = "G"
            Case 12 : strCHR = "H"
            Case 13 : strCHR = "I"
            Case 14 : strCHR = "J"
            Case 15 : strCHR = "K"
            Case 16 : strCHR = "L"
            Case 17 : strCHR = "M"
            Case 18 : strCHR = "N"
            Case 19 : strCHR = "O"
            Case 20 : strCHR = "P"
            Case 21 : strCHR = "Q"
            Case 22 : strCHR = "R"
            Case 23 : strCHR = "S"
            Case 24 : strCHR = "T"
            Case 25 : strCHR = "U"
            Case 26 : strCHR = "V"
            Case 27 : strCHR = "W"
            Case 28 : strCHR = "X"
            Case 29 : strCHR = "Y"
            Case 30 : strCHR = "Z"

            ' The umlaut order is Ä, Ü, Ö rather than alphabetical, so 32 gives "Ü" and 33 gives
            ' "Ö"; the lowercase block 60–62 follows the same order.
            Case 31 : strCHR = "Ä"
            Case 32 : strCHR = "Ü"
            Case 33 : strCHR = "Ö"

            Case 34 : strCHR = "a"
            Case 35 : strCHR = "b"
            Case 36 : strCHR = "c"
            Case 37 : strCHR = "d"
            Case 38 : strCHR = "e"
            Case 39 : strCHR = "f"
            Case 40 : strCHR = "g"
            Case 41 : strCHR = "h"
            Case 42 : strCHR = "i"
            Case 43 : strCHR = "j"
            Case 44 : strCHR = "k"
            Case 45 : strCHR = "l"
            Case 46 : strCHR = "m"
            Case 47 : strCHR = "n"
            Case 48 : strCHR = "o"
            Case 49 : strCHR = "p"
            Case 50 : strCHR = "q"
            Case 51 : strCHR = "r"
            Case 52 : strCHR = "s"
            Case 53 : strCHR = "t"
            Case 54 : strCHR = "u"
            Case 55 : strCHR = "v"
            Case 56 : strCHR = "w"
            Case 57 : strCHR = "x"
            Case 58 : strCHR = "y"
            Case 59 : strCHR = "z"

            Case 60 : strCHR = "ä"
            Case 61 : strCHR = "ü"
            Case 62 : strCHR = "ö"

            ' A digit d comes from code 63 + d, so 67 gives "4".
            Case 63 : strCHR = "0"
            Case 64 : strCHR = "1"
            Case 65 : strCHR = "2"
            Case 66 : strCHR = "3"
            Case 67 : strCHR = "4"
            Case 68 : strCHR = "5"
            Case 69 : strCHR = "6"
            Case 70 : strCHR = "7"
            Case 71 : strCHR = "8"
            Case 72 : strCHR = "9"

            Case 73 : strCHR = "ß"

            Case 74 : strCHR = "!"
            Case 75 : strCHR = "§"
            Case 76 : strCHR = "$"
            Case 77 : strCHR = "%"
            Case 78 : strCHR = "&"
            Case 79 : strCHR = "/"
            Case 80 : strCHR = "("
            Case 81 : strCHR = ")"
            Case 82 : strCHR = "="
            Case 83 : strCHR = "?"
            Case 84 : strCHR = "*"
            Case 85 : strCHR = "+"
            Case 86 : strCHR = "'"
            Case 87 : strCHR = "#"
            Case 88 : strCHR = "_"
            Case 89 : strCHR = "-"
            Case 90 : strCHR = ":"
            Case 91 : strCHR = "."
            Case 92 : strCHR = ";"
            Case 93 : strCHR = ","
            Case 94 : strCHR = "\"
            Case 95 : strCHR = " "

        End Select

        ' Any code outside 5–95, such as 4 or 96, leaves the empty default, so concatenating
        ' callers silently drop it.
        Return strCHR

    End Function


End Module
