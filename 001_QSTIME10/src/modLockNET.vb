Imports sevSoft
Imports System.Data.OleDb

''' <summary>
''' Checks the program's licence at startup using two read-only key files and, when the first file
''' is valid and unexpired, the licence database. The first key file gives the licence data and the
''' trial state. The second key file fills either the same shared fields or a parallel set, and
''' supplies the database password used for the licence table. While unlicensed, only the days-used
''' warnings apply. While licensed, the stored key, the record's age and the staff count are all
''' checked, and any failure turns the returned value False. The caller must keep the result and
''' must not re-run the checks, because the key objects are kept in module fields and a second call
''' returns True at once.
''' </summary>
Module modLockNET
    'System-Security Declaration
    Public oLCK1 As sevLock
    ''' <summary>
    ''' Reads the second key file with the same key and AppId as oLCK1; it is kept only so the
    ''' function can tell that a check has already run.
    ''' </summary>
    Public oLCK2 As sevLock
    ''' <summary>
    ''' Days used according to the first key file; it is set only when that file is unreadable or
    ''' expired.
    ''' </summary>
    Public intPcDAYSUSED As Integer = 0
    ''' <summary>
    ''' Cleared when the first key file cannot be read or has expired; it decides between the trial
    ''' warnings and the database checks.
    ''' </summary>
    Public bolPcLIZENZ As Boolean = True

    Public Function sevLockInit() As Boolean
        Dim cmdCRE As New OleDbCommand
        Dim dadFILL As New OleDbDataAdapter
        Dim dtbFILL As New DataTable
        Dim rowFILL As DataRow
        Dim cmdLCK As New OleDbCommand
        Dim dadLCK As New OleDbDataAdapter
        Dim dtbLCK As New DataTable
        Dim bolA As Boolean = True
        Dim strAppID As String
        Dim strLCKFILE As String
        Dim bolLCKBRAK As Boolean = True
        Dim strREL As String = ""
        Dim strKEYx As String = ""
        Dim intALTERx As Integer
        Dim datALTERx As Date
        Dim strERR As String
        Dim strStrFehler1 As String = "Fehler beim Lesen des Lizenzschlüssels: "
        Dim strStrFehler2 As String = "Der Lizenzschlüssel ist falsch. Das Programm wird nun beendet."
        Dim strStrWarnung1 As String = "Sie nutzen QUISY seit über 25 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strStrWarnung2 As String = "Sie nutzen QUISY seit über 30 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strStrFehler3 As String = "Der Lizenzschlüssel fehlt oder ist fehlerhaft. Das Programm wird nun beendet."
        Dim strStrFehler4 As String = "Die maximale Anzahl der Mitarbeiter wurde überschritten. Das Programm wird nun beendet."
        Dim strStrFehler5 As String = "Die Nutzungsberechtigung ist abgelaufen. Das Programm wird nun beendet"

        ' Stops a second call from running the checks again and from appending the key pieces a
        ' second time to the shared strLCKEY100.
        If oLCK1 IsNot Nothing Then Return True

        ' Appends to strLCKEY100 the key passed to both sevLock constructors; the result depends
        ' on whatever strLCKEY100 held before.
        strLCKEY100 += funCHR(11)
        strLCKEY100 += funCHR(5)
        strLCKEY100 += funCHR(17)
        strLCKEY100 += funCHR(30)
        strLCKEY100 += funCHR(20)
        strLCKEY100 += funCHR(42)
        strLCKEY100 += funCHR(64)
        strLCKEY100 += funCHR(9)
        strLCKEY100 += funCHR(46)
        strLCKEY100 += funCHR(20)
        strLCKEY100 += funCHR(63)
        strLCKEY100 += funCHR(64)
        strLCKEY100 += funCHR(18)
        strLCKEY100 += funCHR(28)
        strLCKEY100 += funCHR(65)
        strLCKEY100 += funCHR(27)
        strLCKEY100 += funCHR(12)
        strLCKEY100 += funCHR(56)
        intLCKEY107 = 20
        oLCK1 = New sevLock(strLCKEY100)
        With oLCK1
            .UserMode = sevLock.sevLockUserMode.ReadOnly
            strAppID = funCHR(21)
            strAppID += funCHR(64)
            strAppID += funCHR(23)
            strAppID += funCHR(72)
            strAppID += funCHR(24)
            strAppID += funCHR(67)
            .AppId = strAppID
            ' Builds the key file path by replacing the database file name inside the base path;
            ' if that name is missing from the path, Replace returns it unchanged.
            strLCKFILE = Replace(strPcBASEPATH, "QTMFIL10.accdb", "AVDQTLIC.LCK")
            If .ReadKeyFile(strLCKFILE, False) Then
                ' UserData7 is split by position: characters 1–10 (trimmed), 11–14 and 15–24. For
                ' example, "ABCDEFGHIJ0050KLMNOPQRST" gives "ABCDEFGHIJ", a staff limit of 50 and
                ' "KLMNOPQRST".
                strLCKEY101 = Trim(Mid(.UserData(sevLock.sevLockUserData.UserData7), 1, 10))
                strLCKEY102 = .UserData(sevLock.sevLockUserData.UserData2)
                strLCKEY103 = .UserData(sevLock.sevLockUserData.UserData1)
                strLCKEY104 = .UserData(sevLock.sevLockUserData.UserData3)
                strLCKEY105 = .UserData(sevLock.sevLockUserData.UserData4)
                strLCKEY106 = .UserData(sevLock.sevLockUserData.UserData5)
                intLCKEY107 = CInt(Mid(.UserData(sevLock.sevLockUserData.UserData7), 11, 4))
                strLCKEY108 = Mid(.UserData(sevLock.sevLockUserData.UserData7), 15, 10)
                strLCKEY110 = .UserData(sevLock.sevLockUserData.UserData8)
                strLCKEY111 = .UserData(sevLock.sevLockUserData.UserData9)
                strLCKEY199 = .UserData(sevLock.sevLockUserData.UserData10)
                strPcFTPCHK = funCHR(13)
                strPcFTPCHK += funCHR(18)
                strPcFTPCHK += funCHR(23)
                strPcFTPCHK += funCHR(24)
                strPcFTPCHK += funCHR(5)
                strPcFTPCHK += funCHR(16)
                strPcFTPCHK += funCHR(16)
                strPcFTPCHK += funCHR(91)
                strPcFTPCHK += funCHR(24)
                strPcFTPCHK += funCHR(28)
                strPcFTPCHK += funCHR(24)
                strPcFTPUPD = funCHR(79)
                strPcFTPUPD += funCHR(25)
                strPcFTPUPD += funCHR(20)
                strPcFTPUPD += funCHR(8)
                strPcFTPUPD += funCHR(20)
                strPcFTPUPD += funCHR(22)
                strPcFTPUPD += funCHR(19) '//6.0.0.F
                strPcFTPUPD += funCHR(11) '//Neu seit 6.0.10.E
                strPcFTPUPD += funCHR(79) '//Neu seit 6.0.10.E
                ' An expired but readable file still fills the fields above; only the licence flag
                ' is cleared.
                If .Expired Then bolPcLIZENZ = False
            Else
                ' The error code is kept here only; the failed read just clears the licence flag.
                strERR = .ErrCode.ToString
                bolPcLIZENZ = False
            End If
            If Not bolPcLIZENZ Then intPcDAYSUSED = .DaysUsed
        End With

        '//###LOCK300
        oLCK2 = New sevLock(strLCKEY100)
        With oLCK2
            .UserMode = sevLock.sevLockUserMode.ReadOnly
            strAppID = funCHR(21)
            strAppID += funCHR(64)
            strAppID += funCHR(23)
            strAppID += funCHR(72)
            strAppID += funCHR(24)
            strAppID += funCHR(67)
            .AppId = strAppID
            ' The second file path comes from swapping strPcFILNAME for strPcACCNAME in the base
            ' path.
            strLCKFILE = Replace(strPcBASEPATH, strPcFILNAME, strPcACCNAME)
            If .ReadKeyFile(strLCKFILE, False) Then
                ' Without a valid first file, this file fills the 1xx fields but not the staff
                ' limit or strLCKEY199. Otherwise it fills the 2xx fields. Both branches set
                ' strLCKEY210 and strLCKEY211.
                If Not bolPcLIZENZ Then
                    strLCKEY101 = Trim(Mid(.UserData(sevLock.sevLockUserData.UserData7), 1, 10))
                    strLCKEY102 = .UserData(sevLock.sevLockUserData.UserData2)
                    strLCKEY103 = .UserData(sevLock.sevLockUserData.UserData1)
                    strLCKEY104 = .UserData(sevLock.sevLockUserData.UserData3)
                    strLCKEY105 = .UserData(sevLock.sevLockUserData.UserData4)
                    strLCKEY106 = .UserData(sevLock.sevLockUserData.UserData5)
                    strLCKEY108 = Mid(.UserData(sevLock.sevLockUserData.UserData7), 15, 10)
                    strLCKEY210 = .UserData(sevLock.sevLockUserData.UserData8)
                    strLCKEY211 = .UserData(sevLock.sevLockUserData.UserData9)
                Else
                    strLCKEY201 = Trim(Mid(.UserData(sevLock.sevLockUserData.UserData7), 1, 10))
                    strLCKEY202 = .UserData(sevLock.sevLockUserData.UserData2)
                    strLCKEY203 = .UserData(sevLock.sevLockUserData.UserData1)
                    strLCKEY204 = .UserData(sevLock.sevLockUserData.UserData3)
                    strLCKEY205 = .UserData(sevLock.sevLockUserData.UserData4)
                    strLCKEY206 = .UserData(sevLock.sevLockUserData.UserData5)
                    strLCKEY208 = Mid(.UserData(sevLock.sevLockUserData.UserData7), 15, 10)
                    strLCKEY210 = .UserData(sevLock.sevLockUserData.UserData8)
                    strLCKEY211 = .UserData(sevLock.sevLockUserData.UserData9)
                End If
            End If
        End With
        '//###LOCK300

        If Not bolPcLIZENZ Then
            ' Days 24–29 give a warning only. More than 30 days gives a warning and failure.
            ' Exactly 30 days, or fewer than 24, shows nothing. For example, 27 days warns but
            ' returns True.
            Select Case intPcDAYSUSED
                Case 24 To 29
                    MessageBox.Show(strStrWarnung1, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case Is > 30
                    MessageBox.Show(strStrWarnung2, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    bolA = False
            End Select
        Else
            '//Temporärer Schlüssel prüfen....neu seit 6.0.4.B, 24.03.2012
            Dim strCONFIL As String = strPcCONFIL1 & strPcBASEPATH
            ' Appends strLCKEY211 from its 15th character onward. For example, a 20-character
            ' value gives Mid(…, 15, 6), which is characters 15–20. If strLCKEY211 was never set
            ' because the second file failed, the length arithmetic has nothing valid to work on.
            strCONFIL += strPcCONFIL2 & Mid(strLCKEY211, 15, Len(strLCKEY211) - 14) & ";"
            cDB.conFIL_LCK.ConnectionString = strCONFIL
            cDB.conFIL_LCK.Open()
            With cmdCRE
                .Connection = cDB.conFIL_LCK
                .CommandText = "tblLizenz"
                .CommandType = CommandType.TableDirect
            End With
            dadFILL.SelectCommand = cmdCRE
            ' AddWithKey also loads the table's primary key into dtbFILL.
            dadFILL.MissingSchemaAction = MissingSchemaAction.AddWithKey
            dadFILL.Fill(dtbFILL)

            ' Only the first row of tblLizenz is used.
            rowFILL = dtbFILL.Rows(0)
            If rowFILL IsNot Nothing Then
                If rowFILL("LIZENZ") Is DBNull.Value Then
                    strKEYx = ""
                Else
                    strKEYx = CStr(rowFILL("LIZENZ"))
                End If
                If rowFILL("LZDAT") Is DBNull.Value Then
                    intALTERx = 31
                Else
                    datALTERx = CDate(rowFILL("LZDAT"))
                    ' Counts whole days from LZDAT to today. For example, a date 40 days ago gives
                    ' 40, which fails; a date in the future gives a negative value and passes.
                    intALTERx = DateDiff(DateInterval.Day, datALTERx, Today)
                End If
            End If
            cmdCRE.Dispose()
            dadFILL.Dispose()
            dtbFILL.Clear()
            dtbFILL.Dispose()

            ' A null LIZENZ becomes "", so it matches only when strLCKEY199 is also empty.
            If strKEYx <> strLCKEY199 Then
                MessageBox.Show(strStrFehler2, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                bolA = False
            End If

            If intALTERx > 30 Then
                MessageBox.Show(strStrFehler5, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                bolA = False
            End If

            '//6.0.9.H - Mitarbeiteranzahl prüfen
            Dim strLocalKEY As String = "stuvwxyzäöü123ABCDEFGHIJKLMZÄÖÜßabcdefghijklmnopqr4567890!§$%&/()=?NOPQRSTUVWXY*+'#_-:.;,\|"
            Dim cmdMANR As New OleDbCommand
            Dim dadMANR As New OleDbDataAdapter
            Dim dtbMANR As New DataTable
            ' Builds the filter value from five characters of strLocalKEY; staff rows whose PNMANR
            ' equals it are left out of the count.
            Dim strPcMANR As String = strLocalKEY.Substring(24, 1)
            strPcMANR += strLocalKEY.Substring(71, 1)
            strPcMANR += strLocalKEY.Substring(68, 1)
            strPcMANR += strLocalKEY.Substring(67, 1)
            strPcMANR += strLocalKEY.Substring(18, 1)
            strPcSQL = "SELECT tblPersonal.PNID, tblPersonal.PNMANR FROM tblPersonal WHERE (((tblPersonal.PNMANR)<>?));"
            ' The filter value is passed to cDB.CRECOMM_LCK with the SQL for the ? parameter; the
            ' command runs on the connection opened above.
            cmdMANR = cDB.CRECOMM_LCK(strPcSQL, strPcMANR)
            dtbMANR.Clear()
            dadMANR.SelectCommand = cmdMANR
            dadMANR.Fill(dtbMANR)
            intPcGES = dtbMANR.Rows.Count
            ' For example, a limit of 20 and 21 counted rows fails, while exactly 20 rows passes.
            If intPcGES > intLCKEY107 Then
                MessageBox.Show(strStrFehler4, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                bolA = False
            End If
            cDB.conFIL_LCK.Close()
            cDB.conFIL_LCK.Dispose()
        End If

        ' Every check runs even after an earlier one fails, so several messages can appear before
        ' False is returned.
        Return bolA
    End Function
End Module
