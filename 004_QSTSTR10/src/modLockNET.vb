Imports WinSCP
''' <summary>
''' Reads the sevLock licence key files at startup and keeps the results in shared fields that the
''' rest of the program checks. sevLockInit builds oLCK1 from the key file next to the database,
''' which sets bolPcLIZENZ and intPcDAYSUSED. It then assembles the FTP strings and reads a second
''' key file through oLCK2, storing the user data in the strLCKEY fields of modDECLARATIVES. It
''' returns False only when the unlicensed day count is above 30. sevLockExpired puts a pre-expired
''' oLCK1 in place, and funCHR is the character table that all the assembled strings come from.
''' </summary>
Module modLockNET

    Public cmb As New OleDb.OleDbCommandBuilder
    Public conFIL As New OleDb.OleDbConnection
    Public cmLZ As New OleDb.OleDbCommand
    Public daLZ As New OleDb.OleDbDataAdapter
    Public dtLZ As New DataTable
    Public drLZ As DataRow
    Public cmPN As New OleDb.OleDbCommand
    Public daPN As New OleDb.OleDbDataAdapter
    Public dtPN As New DataTable
    Public drPN As DataRow
    Public oLCK1 As sevSoft.sevLock
    Public oLCK2 As sevSoft.sevLock
    ''' <summary>
    ''' Starts True. sevLockInit clears it when the first key file cannot be read or reports itself
    ''' expired, and the flag also decides where the second file's values are stored.
    ''' </summary>
    Public bolPcLIZENZ As Boolean = True
    ''' <summary>
    ''' Set from DaysUsed only when unlicensed, so it stays 0 for a valid licence and the day checks
    ''' in sevLockInit never fire.
    ''' </summary>
    Public intPcDAYSUSED As Integer = 0
    Public bolUSRCHK As Boolean = False ''20170329
    Public strPcFTPURL As String ''20170607
    Public strPcFTPUSR As String
    Public strPcFTPPWD As String
    Public strPcFTPFPT As String
    Public strPcFTPCHK As String ''20180531
    Public strPcFTPUPD As String ''20180810
    ''' <summary>
    ''' Scratch field for the AppId, which is built character by character through funCHR before
    ''' each ReadKeyFile.
    ''' </summary>
    Private strLIZENZ As String

    ''' <summary>
    ''' Always returns True and replaces any existing oLCK1 with a fresh instance marked Expired.
    ''' Because sevLockInit returns early once oLCK1 is set, calling this first makes a later
    ''' sevLockInit skip all key reading.
    ''' </summary>
    Public Function sevLockExpired() As Boolean
        ''funktion nur gedacht, um nach Start solange zu testen,
        ''bis in Schleife userData(8) erfolgreich ausgelesen
        ''und daher sevLockExpired() auf Backend tatsächlich wirksam ist
        sevLockExpired = True
        ' Built with whatever strLCKEY100 holds right now, which depends on whether sevLockInit
        ' has already appended its characters.
        oLCK1 = New sevSoft.sevLock(strLCKEY100)
        oLCK1.Expired = True
        Exit Function
    End Function

    Public Function sevLockInit() As Boolean
        sevLockInit = True ''kein Programmabbruch
        Dim Path As String
        Dim bolEXPIRED As Boolean = True
        Dim strINSTALLDATE As String = ""
        Dim intDAYSUSED As Integer = 0
        Dim strERRMES1 As String = "Fehler beim Lesen des Lizenzschlüssels: "
        Dim strLIZFAIL As String = "Start: Der Lizenzschlüssel ist falsch. Das Programm wird nun beendet."
        Dim strLIZERR1 As String = "Sie nutzen QUISY seit über 25 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strLIZERR2 As String = "Sie nutzen QUISY seit über 30 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strLIZERR3 As String = "Der Lizenzschlüssel fehlt oder ist fehlerhaft. Das Programm wird nun beendet."
        Dim strLIZERR4 As String = "Die maximale Anzahl der Mitarbeiter wurde überschritten. Das Programm wird nun beendet."
        ' 0 means no error, 1 means the first key file could not be read, and 2 means it was read
        ' but expired. The over-30 message shows this number after a "/".
        Dim intLIZERR As Integer = 0

        ' Guard against a second initialisation: later calls, or calls after sevLockExpired,
        ' return True without changing anything. This also stops the App-ID below from being
        ' extended twice.
        If Not oLCK1 Is Nothing Then Exit Function ''testen, ob bereits initialisiert --> ja: Programm fortsetzen!
        ' Characters are appended to the App-ID before the first sevLock construction; the
        ' constructor receives the extended value.
        strLCKEY100 = strLCKEY100 & funCHR(63) ''vor Initialisierung
        strLCKEY100 = strLCKEY100 & funCHR(64)
        strLCKEY100 = strLCKEY100 & funCHR(18)
        strLCKEY100 = strLCKEY100 & funCHR(28)
        strLCKEY100 = strLCKEY100 & funCHR(65)
        strLCKEY100 = strLCKEY100 & funCHR(27)
        strLCKEY100 = strLCKEY100 & funCHR(12)
        strLCKEY100 = strLCKEY100 & funCHR(56)

        ''folgende Zeile: erste Initialisierung
        oLCK1 = New sevSoft.sevLock(strLCKEY100)    ''strLCKEY100 = App-ID
        With oLCK1
            ' Backend mode and AppId are set before ReadKeyFile, so the read uses both.
            .UserMode = sevSoft.sevLock.sevLockUserMode.lckUserModeBackend
            strLIZENZ = funCHR(21)
            strLIZENZ = strLIZENZ & funCHR(64)
            strLIZENZ = strLIZENZ & funCHR(23)
            strLIZENZ = strLIZENZ & funCHR(72)
            strLIZENZ = strLIZENZ & funCHR(24)
            strLIZENZ = strLIZENZ & funCHR(67)
            .AppId = strLIZENZ
            ' The key file path is the database path with its file name swapped for the lock file
            ' name. If strPcBASEPATH does not contain strPcFILNAME, the path stays unchanged.
            Path = Replace(strPcBASEPATH, strPcFILNAME, "AVDQTLIC.LCK")
            If .ReadKeyFile(Path, False) Then
                ' User data field 6 is fixed width: characters 1 to 10 (trimmed) go to 101, 11 to
                ' 14 go to 107 as an integer, and 15 to 24 go to 108. If characters 11 to 14 are
                ' "0025", intLCKEY107 becomes 25. Non-numeric text there makes CInt throw, and
                ' nothing here catches it.
                strLCKEY101 = Trim(Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 1, 10))
                strLCKEY102 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData1)
                strLCKEY103 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData0)
                strLCKEY104 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData2)
                strLCKEY105 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData3)
                strLCKEY106 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData4)
                intLCKEY107 = CInt(Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 11, 4))
                strLCKEY108 = Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 15, 10)
                strLCKEY110 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData7)
                strLCKEY111 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData8)
                strLCKEY199 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData9)
                ' Expiry is checked only after a successful read; an unreadable file is handled by
                ' the Else branch with code 1.
                If .Expired Then ''Lizenzschlüssel abgelaufen
                    bolPcLIZENZ = False ''bolPcLIZENZ = false - dauerhafter Start QUISY mit Demoversion
                    intLIZERR = 2
                End If
            Else
                bolPcLIZENZ = False ''disable functions to add or change data
                intLIZERR = 1
            End If
            ' DaysUsed is read only without a valid licence, which keeps intPcDAYSUSED at 0 for
            ' licensed installs.
            If Not bolPcLIZENZ Then
                intPcDAYSUSED = .DaysUsed
            End If
        End With

        ''------ Verschlüsselungen für FTP ----'---
        strPcFTPCHK = funCHR(13)
        ' These strings are assembled on every first initialisation, whatever the licence state,
        ' so later FTP code can rely on strPcFTPCHK and strPcFTPUPD once sevLockInit has passed
        ' its guard.
        strPcFTPCHK = strPcFTPCHK & funCHR(18)
        strPcFTPCHK = strPcFTPCHK & funCHR(23)
        strPcFTPCHK = strPcFTPCHK & funCHR(24)
        strPcFTPCHK = strPcFTPCHK & funCHR(5)
        strPcFTPCHK = strPcFTPCHK & funCHR(16)
        strPcFTPCHK = strPcFTPCHK & funCHR(16)
        strPcFTPCHK = strPcFTPCHK & funCHR(91)
        strPcFTPCHK = strPcFTPCHK & funCHR(24)
        strPcFTPCHK = strPcFTPCHK & funCHR(28)
        strPcFTPCHK = strPcFTPCHK & funCHR(24)

        strPcFTPUPD = funCHR(79)
        strPcFTPUPD = strPcFTPUPD & funCHR(25)
        strPcFTPUPD = strPcFTPUPD & funCHR(20)
        strPcFTPUPD = strPcFTPUPD & funCHR(8)
        strPcFTPUPD = strPcFTPUPD & funCHR(20)
        strPcFTPUPD = strPcFTPUPD & funCHR(22)
        strPcFTPUPD = strPcFTPUPD & funCHR(19)
        strPcFTPUPD = strPcFTPUPD & funCHR(11)
        strPcFTPUPD = strPcFTPUPD & funCHR(79)

        '' Zweite Initialisierung nur für Zugriff durch GET-Werte
        oLCK2 = New sevSoft.sevLock(strLCKEY100)    ''strLCKEY100 = App-ID
        ' Reset before the second read; nothing in this method sets it to True.
        bolUSRCHK = False ''20170329
        With oLCK2
            .UserMode = sevSoft.sevLock.sevLockUserMode.lckUserModeBackend
            strLIZENZ = funCHR(21)
            strLIZENZ = strLIZENZ & funCHR(64)
            strLIZENZ = strLIZENZ & funCHR(23)
            strLIZENZ = strLIZENZ & funCHR(72)
            strLIZENZ = strLIZENZ & funCHR(24)
            strLIZENZ = strLIZENZ & funCHR(67)
            .AppId = strLIZENZ
            ' strPcACCNAME defaults to "", so unless it is set first, the Replace just removes the
            ' database file name. For example, "D:\Daten\QTMFIL10.accdb" becomes "D:\Daten\".
            Path = Replace(strPcBASEPATH, strPcFILNAME, strPcACCNAME)
            If .ReadKeyFile(Path, False) Then
                ' Without a valid first licence, the second file's values overwrite the 1xx
                ' fields. With one, they go to the 2xx fields and the first file's values stay as
                ' they are.
                If Not bolPcLIZENZ Then
                    strLCKEY101 = Trim(Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 1, 10))
                    strLCKEY102 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData1)
                    strLCKEY103 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData0)

                    strLCKEY104 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData2)
                    strLCKEY105 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData3)
                    strLCKEY106 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData4)
                    intLCKEY107 = CInt(Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 11, 4))
                    strLCKEY108 = Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 15, 10)
                    ' 210 and 211 are written in both branches; 110 and 111 come only from the
                    ' first file.
                    strLCKEY210 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData7)
                    strLCKEY211 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData8)
                Else
                    strLCKEY201 = Trim(Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 1, 10))
                    strLCKEY202 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData1)
                    strLCKEY203 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData0)
                    strLCKEY204 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData2)
                    strLCKEY205 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData3)
                    strLCKEY206 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData4)
                    ' intLCKEY107 has no 2xx counterpart, so this overwrites the value taken from
                    ' the first file.
                    intLCKEY107 = CInt(Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 11, 4))
                    strLCKEY208 = Mid(.UserData(sevSoft.sevLock.sevLockUserData.lckuserdata6), 15, 10)
                    strLCKEY210 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData7)
                    strLCKEY211 = .UserData(sevSoft.sevLock.sevLockUserData.lckUserData8)
                End If
            End If
        End With
        ''--------
        If Not bolPcLIZENZ Then
            ' Between 24 and 29 days only a warning is shown and the result stays True. Above 30
            ' days the message includes the error code and the result becomes False. Exactly 30
            ' days, or fewer than 24, pass silently. Example: DaysUsed 31 after an expired key
            ' shows ".../2" and returns False.
            Select Case intPcDAYSUSED
                Case 24 To 29 ''MsgBox ohne Exit
                    MessageBox.Show(strLIZERR1,
                                    "Bitte beachten!",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Exclamation) ''26.8.2017 Nachricht, dass Lizenzschlüssel eingegeben werden muss.
                Case Is > 30 ''MsgBox mit Exit
                    MessageBox.Show(strLIZERR2 & "/" & intLIZERR,
                                    "Bitte beachten!",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Exclamation) ''26.8.2017 Nachricht, dass Lizenzschlüssel eingegeben werden muss.
                    sevLockInit = False ''if false then Programmabbruch
            End Select
        End If
    End Function

    ''' <summary>
    ''' Maps index numbers 5 to 95 onto single characters: letters, umlauts, digits, punctuation and
    ''' space. Any other index returns "", which adds nothing to the string being built.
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
