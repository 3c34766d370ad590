Imports System
Imports System.Runtime.InteropServices

''' <summary>
''' Shared licence state for the application: sevLockInit fills oLCK1, the licence flag, the
''' used-days count and the key-field globals declared in modREG. The connection test functions
''' stand alone and keep no state between calls.
''' </summary>
Module modLockNET

    '=== EXTERNE FUNKTIONEN =========================================================================================

    Public oLCK1 As sevSoft.sevLock
    Public oLCK2 As sevSoft.sevLock

    ''' <summary>
    ''' Flag bits tested against the value InternetGetConnectedState writes into MyState. Several
    ''' can be set at once; for example, a value of &amp;H42 means both CONFIGURED and LAN.
    ''' </summary>
    Private Const INTERNET_CONNECTION_MODEM = &H1
    Private Const INTERNET_CONNECTION_LAN = &H2
    Private Const INTERNET_CONNECTION_PROXY = &H4
    Private Const INTERNET_CONNECTION_MODEM_BUSY = &H8
    Private Const INTERNET_CONNECTION_OFFLINE = &H20
    Private Const INTERNET_CONNECTION_CONFIGURED = &H40

    ''' <summary>
    ''' This bit (&amp;H10) lies between MODEM_BUSY and OFFLINE, and TestInternet tests it last.
    ''' </summary>
    Private Const INTERNET_RAS_INSTALLED = &H10

    ''' <summary>
    ''' Returns a nonzero value when a connection exists and writes the flag bits into lpdwFlags
    ''' through ByRef. dwReserved is always passed as 0.
    ''' </summary>

    ''' <summary>
    ''' Filled only by sevLockInit, and only when bolPcLIZENZ ends up False; otherwise it stays 0.
    ''' </summary>
    Public intPcDAYSUSED As Integer = 0
    ''' <summary>
    ''' Starts as True, and sevLockInit sets it to False when the key file can't be read or the
    ''' licence has expired. Nothing shown here sets it back to True.
    ''' </summary>
    Public bolPcLIZENZ As Boolean = True
    ''' <summary>
    ''' Two five-character slices of the third user-data field, set by sevLockInit. Both keep
    ''' "00000" when no key file was read.
    ''' </summary>
    Public strPcWVK1 As String = "00000"
    Public strPcWVK2 As String = "00000"

    '=== sevLockInit() ==============================================================================================
    
    ' Zweck:    Prüft und liest die Lizenzdatei
    ' Besonderheiten: -

    '================================================================================================================

    Public Function sevLockInit() As Boolean

        Dim oDBCon As New System.Data.OleDb.OleDbConnection
        Dim oDBCMD As New System.Data.OleDb.OleDbCommand
        Dim oDBDA As New System.Data.OleDb.OleDbDataAdapter
        Dim oDBDT As New System.Data.DataTable

        Dim oDBCMDA As New System.Data.OleDb.OleDbCommand
        Dim oDBDAA As New System.Data.OleDb.OleDbDataAdapter
        Dim oDBDTA As New System.Data.DataTable

        Dim bolOkay As Boolean = True

        Dim bolPRIO As Boolean = True

        Dim strLCKEY207 As String = ""
        Dim strLCKEY209 As String = ""

        Dim strPcTX01 As String = "Fehler beim Lesen des Lizenzschlüssels: "
        Dim strPcTX02 As String = "Der Lizenzschlüssel ist falsch. Das Programm wird nun beendet."
        Dim strPcTX03 As String = "Sie nutzen QUISY seit über 25 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strPcTX04 As String = "Sie nutzen QUISY seit über 30 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strPcTX05 As String = "Der Lizenzschlüssel fehlt oder ist fehlerhaft. Das Programm wird nun beendet."
        Dim strPcTX08 As String = "Die maximale Anzahl der Mitarbeiter wurde überschritten. Das Programm wird nun beendet."
        Dim strPcTX09 As String = "Die Nutzungsberechtigung ist abgelaufen. Das Programm wird nun beendet"

        Dim strLCKEY As String
        Dim strAPP As String

        Dim strLCFILE As String

        ' oLCK1 works as a once-only guard: after the first call creates it, later calls return
        ' True at once without reading the key file again. Fields set by the first call are left
        ' as they are.
        If Not oLCK1 Is Nothing Then
            sevLockInit = True
        Else

            ' Builds the constructor argument for sevLock one character at a time through funCHR.
            ' Each character is appended to the current value of strLCKEY100, so running this
            ' block twice would double the text.
            strLCKEY100 = strLCKEY100 & funCHR(11)
            strLCKEY100 = strLCKEY100 & funCHR(05)
            strLCKEY100 = strLCKEY100 & funCHR(17)
            strLCKEY100 = strLCKEY100 & funCHR(30)
            strLCKEY100 = strLCKEY100 & funCHR(20)
            strLCKEY100 = strLCKEY100 & funCHR(42)
            strLCKEY100 = strLCKEY100 & funCHR(64)
            strLCKEY100 = strLCKEY100 & funCHR(09)
            strLCKEY100 = strLCKEY100 & funCHR(46)
            strLCKEY100 = strLCKEY100 & funCHR(20)
            strLCKEY100 = strLCKEY100 & funCHR(63)
            strLCKEY100 = strLCKEY100 & funCHR(64)
            strLCKEY100 = strLCKEY100 & funCHR(18)
            strLCKEY100 = strLCKEY100 & funCHR(28)
            strLCKEY100 = strLCKEY100 & funCHR(65)
            strLCKEY100 = strLCKEY100 & funCHR(27)
            strLCKEY100 = strLCKEY100 & funCHR(12)
            strLCKEY100 = strLCKEY100 & funCHR(56)

            '--- sev.Lock #1 ------------------------------------------

            oLCK1 = New sevSoft.sevLock(strLCKEY100)

            With oLCK1

                ' The user mode and AppId are set before ReadKeyFile, so the file is read with
                ' this configuration already in place.
                .UserMode = sevSoft.sevLock.sevLockUserMode.umLicense

                ' The application id is assembled the same way, character by character through
                ' funCHR.
                strAPP = funCHR(21)
                strAPP = strAPP & funCHR(64)
                strAPP = strAPP & funCHR(23)
                strAPP = strAPP & funCHR(72)
                strAPP = strAPP & funCHR(24)
                strAPP = strAPP & funCHR(67)

                .AppId = strAPP

                ' Both parts come from modREG globals, so strPcINSTPATH and strPcACCNAME must be
                ' set before this call. For example, Path.Combine("C:\dir", "file") gives
                ' "C:\dir\file".
                strLCFILE = System.IO.Path.Combine(strPcINSTPATH, strPcACCNAME)

                ' When ReadKeyFile returns False, none of the fields below are filled, and only
                ' the licence flag and the days-used count change.
                If .ReadKeyFile(strLCFILE, False) Then

                    ' udUserData3 has a fixed layout read with 1-based Mid. Positions 1–10
                    ' (trimmed) go to strLCKEY101, 11–14 to intLCKEY107 and 15–24 to strLCKEY108.
                    ' From position 25 on, the field holds pipe-separated values.
                    strLCKEY101 = Trim(Mid(.UserData(sevSoft.sevLock.sevLockUserData.udUserData3), 1, 10))
                    strLCKEY102 = .UserData(sevSoft.sevLock.sevLockUserData.udOwner)
                    strLCKEY103 = .UserData(sevSoft.sevLock.sevLockUserData.udDistributor)
                    strLCKEY104 = .UserData(sevSoft.sevLock.sevLockUserData.udSerial)

                    strLCKEY105 = .UserData(sevSoft.sevLock.sevLockUserData.udUserData1)
                    strLCKEY106 = .UserData(sevSoft.sevLock.sevLockUserData.udUserData2)
                    ' If the four characters are not numeric, CInt throws. sevLockInit has no
                    ' handler, so the exception goes to its caller.
                    intLCKEY107 = CInt(Mid(.UserData(sevSoft.sevLock.sevLockUserData.udUserData3), 11, 4))
                    strLCKEY108 = Mid(.UserData(sevSoft.sevLock.sevLockUserData.udUserData3), 15, 10)

                    strLCKEY = .UserData(sevSoft.sevLock.sevLockUserData.udUserData3)

                    ' Substring is zero-based, so these slices are Mid positions 14–18 and 19–23.
                    ' A value shorter than 23 characters throws ArgumentOutOfRangeException.
                    strPcWVK1 = strLCKEY.Substring(13, 5)
                    strPcWVK2 = strLCKEY.Substring(18, 5)

                    ' Splits the rest of the field at the pipes, using the shared intPcANF and
                    ' intPcEND. For example, if the text from position 25 is "AB|CD|EF": the first
                    ' "|" is at 27, giving "AB"; the start moves to 28 and the next "|" at 30
                    ' gives "CD"; the start moves to 31 and the remainder gives "EF". A missing
                    ' pipe makes InStr return 0, so Mid gets a negative length and throws.
                    intPcANF = InStr(25, strLCKEY, "|")
                    strLCKEY112 = Mid(strLCKEY, 25, intPcANF - 25)
                    intPcANF = intPcANF + 1
                    intPcEND = InStr(intPcANF, strLCKEY, "|")
                    strLCKEY113 = Mid(strLCKEY, intPcANF, intPcEND - intPcANF)
                    intPcANF = intPcEND + 1
                    strLCKEY114 = Mid(strLCKEY, intPcANF, Len(strLCKEY) - intPcANF + 1)

                    ' User-data fields 4 to 6 are copied unchanged.
                    strLCKEY110 = .UserData(sevSoft.sevLock.sevLockUserData.udUserData4)
                    strLCKEY111 = .UserData(sevSoft.sevLock.sevLockUserData.udUserData5)
                    strLCKEY199 = .UserData(sevSoft.sevLock.sevLockUserData.udUserData6)

                    ' Both strings are assembled only after a successful read. Otherwise they keep
                    ' their prior value, which is Nothing at startup.
                    strPcFTPCHK = funCHR(13)
                    strPcFTPCHK = strPcFTPCHK & funCHR(18)
                    strPcFTPCHK = strPcFTPCHK & funCHR(23)
                    strPcFTPCHK = strPcFTPCHK & funCHR(24)
                    strPcFTPCHK = strPcFTPCHK & funCHR(05)
                    strPcFTPCHK = strPcFTPCHK & funCHR(16)
                    strPcFTPCHK = strPcFTPCHK & funCHR(16)
                    strPcFTPCHK = strPcFTPCHK & funCHR(91)
                    strPcFTPCHK = strPcFTPCHK & funCHR(24)
                    strPcFTPCHK = strPcFTPCHK & funCHR(28)
                    strPcFTPCHK = strPcFTPCHK & funCHR(24)

                    strPcFTPUPD = funCHR(79)
                    strPcFTPUPD = strPcFTPUPD & funCHR(25)
                    strPcFTPUPD = strPcFTPUPD & funCHR(20)
                    strPcFTPUPD = strPcFTPUPD & funCHR(08)
                    strPcFTPUPD = strPcFTPUPD & funCHR(20)
                    strPcFTPUPD = strPcFTPUPD & funCHR(22)
                    strPcFTPUPD = strPcFTPUPD & funCHR(19)
                    strPcFTPUPD = strPcFTPUPD & funCHR(11)
                    strPcFTPUPD = strPcFTPUPD & funCHR(79)

                    ' Expired is checked only after a successful read, so an expired key still
                    ' fills every field above.
                    If .Expired Then
                        bolPcLIZENZ = False
                    End If

                Else
                    bolPcLIZENZ = False
                End If

            End With

            ' DaysUsed is read only in the unlicensed case, whether the file failed to read or the
            ' licence expired.
            If bolPcLIZENZ = False Then
                intPcDAYSUSED = oLCK1.DaysUsed
            End If

            ' This path always returns True. A failed or expired licence shows only through
            ' bolPcLIZENZ and intPcDAYSUSED, so callers must check those values.
            Return True

        End If

    End Function

    '=== funCHR() ===================================================================================================

    '--- Zweck:    wandelt verschlüsselte Zahle in Buchstabe

    '================================================================================================================

    Public Function funCHR(ByVal strCHR As Integer) As String

        ' Any number outside 5 to 95 matches no Case and adds nothing to the string being built.
        funCHR = ""

        ' The table maps 5–95 in a fixed order: capitals, umlauts, lower case, digits,
        ' punctuation, then a space. For example, 5 gives "A" and 63 gives "0".
        Select Case strCHR
            Case 05 : funCHR = "A"
            Case 06 : funCHR = "B"
            Case 07 : funCHR = "C"
            Case 08 : funCHR = "D"
            Case 09 : funCHR = "E"
            Case 10 : funCHR = "F"
            Case 11 : funCHR = "G"
            Case 12 : funCHR = "H"
            Case 13 : funCHR = "I"
            Case 14 : funCHR = "J"
            Case 15 : funCHR = "K"
            Case 16 : funCHR = "L"
            Case 17 : funCHR = "M"
            Case 18 : funCHR = "N"
            Case 19 : funCHR = "O"
            Case 20 : funCHR = "P"
            Case 21 : funCHR = "Q"
            Case 22 : funCHR = "R"
            Case 23 : funCHR = "S"
            Case 24 : funCHR = "T"
            Case 25 : funCHR = "U"
            Case 26 : funCHR = "V"
            Case 27 : funCHR = "W"
            Case 28 : funCHR = "X"
            Case 29 : funCHR = "Y"
            Case 30 : funCHR = "Z"
            Case 31 : funCHR = "Ä"
            Case 32 : funCHR = "Ü"
            Case 33 : funCHR = "Ö"
            Case 34 : funCHR = "a"
            Case 35 : funCHR = "b"
            Case 36 : funCHR = "c"
            Case 37 : funCHR = "d"
            Case 38 : funCHR = "e"
            Case 39 : funCHR = "f"
            Case 40 : funCHR = "g"
            Case 41 : funCHR = "h"
            Case 42 : funCHR = "i"
            Case 43 : funCHR = "j"
            Case 44 : funCHR = "k"
            Case 45 : funCHR = "l"
            Case 46 : funCHR = "m"
            Case 47 : funCHR = "n"
            Case 48 : funCHR = "o"
            Case 49 : funCHR = "p"
            Case 50 : funCHR = "q"
            Case 51 : funCHR = "r"
            Case 52 : funCHR = "s"
            Case 53 : funCHR = "t"
            Case 54 : funCHR = "u"
            Case 55 : funCHR = "v"
            Case 56 : funCHR = "w"
            Case 57 : funCHR = "x"
            Case 58 : funCHR = "y"
            Case 59 : funCHR = "z"
            Case 60 : funCHR = "ä"
            Case 61 : funCHR = "ü"
            Case 62 : funCHR = "ö"
            Case 63 : funCHR = "0"
            Case 64 : funCHR = "1"
            Case 65 : funCHR = "2"
            Case 66 : funCHR = "3"
            Case 67 : funCHR = "4"
            Case 68 : funCHR = "5"
            Case 69 : funCHR = "6"
            Case 70 : funCHR = "7"
            Case 71 : funCHR = "8"
            Case 72 : funCHR = "9"
            Case 73 : funCHR = "ß"
            Case 74 : funCHR = "!"
            Case 75 : funCHR = "§"
            Case 76 : funCHR = "$"
            Case 77 : funCHR = "%"
            Case 78 : funCHR = "&"
            Case 79 : funCHR = "/"
            Case 80 : funCHR = "("
            Case 81 : funCHR = ")"
            Case 82 : funCHR = "="
            Case 83 : funCHR = "?"
            Case 84 : funCHR = "*"
            Case 85 : funCHR = "+"
            Case 86 : funCHR = "'"
            Case 87 : funCHR = "#"
            Case 88 : funCHR = "_"
            Case 89 : funCHR = "-"
            Case 90 : funCHR = ":"
            Case 91 : funCHR = "."
            Case 92 : funCHR = ";"
            Case 93 : funCHR = ","
            Case 94 : funCHR = "\"
            Case 95 : funCHR = " "
        End Select

    End Function

    '=== TestInternetConn() =========================================================================================

    '--- Stellt fest, ob eine Internetverbindung besteht

    '================================================================================================================

    Public Function TestInternetConn() As String

        ' A public entry point that returns TestInternet's text unchanged.
        TestInternetConn = TestInternet()

    End Function

    '=== TestInternet() =============================================================================================

    '--- Stellt fest, ob eine Internetverbindung besteht

    '================================================================================================================

    Private Function TestInternet() As String
        Dim MyState As Integer

        TestInternet = ""

        ' A return above 0 means connected, and the result is then built sentence by sentence from
        ' the flag bits. Otherwise callers get the exact marker "NO_INTERNET".
        If InternetGetConnectedState(MyState, 0) > 0 Then

            If MyState And INTERNET_CONNECTION_CONFIGURED Then
                TestInternet = TestInternet & "Es ist eine Internetverbindung eingerichtet." & vbCrLf
            End If

            ' The LAN and modem sentences have no closing period. The PROXY test below always
            ' appends either the proxy phrase or ".", so that line is always closed. If neither
            ' bit is set, the line consists only of that ending.
            If MyState And INTERNET_CONNECTION_LAN Then
                TestInternet = TestInternet & "Die Internetverbindung erfolgt über ein Netzwerk"
            End If

            If MyState And INTERNET_CONNECTION_MODEM Then
                TestInternet = TestInternet & "Die Internetverbindung erfolgt über ein Modem"
            End If

            If MyState And INTERNET_CONNECTION_PROXY Then
                TestInternet = TestInternet & " mittels eines Proxy-Servers." & vbCrLf
            Else
                TestInternet = TestInternet & "." & vbCrLf
            End If

            ' These three notes end with a space rather than a line break, so they run together on
            ' one last line.
            If MyState And INTERNET_CONNECTION_OFFLINE Then
                TestInternet = TestInternet & "Es besteht z.Zt. keine Internetverbindung. "
            End If

            If MyState And INTERNET_CONNECTION_MODEM_BUSY Then
                TestInternet = TestInternet & "Das Modem nutzt z.Zt eine andere Verbindung. "
            End If

            If MyState And INTERNET_RAS_INSTALLED Then
                TestInternet = TestInternet & "Ein Remote Access Service (RAS) ist installiert. "
            End If

        Else
            TestInternet = "NO_INTERNET"
        End If

    End Function

End Module
