Imports System.Data.OleDb

Partial Public Class frm40400_Monatsabschluss
    Inherits Form

#Region "Procedure - BUTTON CLICK"

    ''' <summary>
    ''' Handles the month-closing button. After checking that a month is chosen, it empties
    ''' ttmpAnwesendMonat and refills it with one row per employee and day for intJAHR/intMONAT. For
    ''' each employee with bookings in the month it first writes holiday rows, then free-day rows
    ''' from the work-time model, then absence rows from the personnel calendar. It then walks the
    ''' employee's punches in date and time order, writing or updating one row per booked day and
    ''' stamping employee-wide totals onto all of that employee's rows. A final pass fills empty
    ''' AMGESARB values before the report is marked ready.
    ''' </summary>
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        ' intBUCNTDSAM holds the number of punch rows of the current employee and becomes the
        ' maximum of prb02. intBUCNTCDSAM counts the rows processed so far and drives prb02.Value.
        Dim intBUCNTDSAM As Integer         'AnzahlDatensätze - Buchungen
        Dim intBUCNTCDSAM As Integer        'Zähler Arbeitsdatei - Buchungen

        Dim blnDATAFOUND As Boolean         'Datensatz gefunden

        ' Vacation entitlement for the year: annual days plus carried-over rest days from the
        ' personnel record. AMURLVERF is written as this value minus dblGESURL.
        Dim dblURLANSPR As Double           'Urlaubsanspruch Jahresanfang
        ' The MON values count only calendar entries whose month part equals intMONAT. The GES
        ' values count every entry from the first of the year up to the month end. All six are set
        ' back to 0 for each employee before counting.
        Dim dblMONURL As Double             'Urlaubsanspruch Monat
        Dim dblGESURL As Double             'Urlaubsanspruch kumuliert
        Dim dblMONKRA As Double             'Krankheit Monat
        Dim dblGESKRA As Double             'Krankheit kumuliert
        Dim dblMONSON As Double             'Sonderurlaub Monat
        Dim dblGESSON As Double             'Sonderurlaub kumuliert
        ' Running sum of the daily time-account results (net minutes minus target) for the current
        ' employee. It is added to the carry-over intZKTOSUM to give the new balance AMGESZSNMIN.
        Dim intMONNEIN As Integer           'Zeitkonto laufender Monat
        ' Running sum of the daily target minutes of the current employee. It is written as
        ' AMSUSOLL, and as text as AMTXSOLL, onto all of the employee's rows.
        Dim intSUSOLL As Integer            'Summe Sollzeit
        Dim dblAZSTD As Double              'Stunden pro Arbeitstag (Mandant)
        ' Half-day target in minutes: the weekly target sum divided by the work days and by 2,
        ' before funRUNDEN and CInt.
        Dim dblAZTOT As Double              'Umrechnung Stunden
        ' Target minutes for the day being written. It comes either from the half-day calculation
        ' or from the booking head's BKTAZ, and it is subtracted from net minutes to give
        ' AMZEITKTO.
        Dim intBESTZMIN As Integer
        ' Department number and name for the report. They start as "0" and "F E H L T" and are
        ' overwritten only when tAB_FIND finds a non-empty department.
        Dim strBESTZVERG As String = "0"        'Berufsstammnummer
        Dim strBESTZBEZ As String = "F E H L T"   'Berufsstammbezeichnung wie Vertrag
        ' Cost-centre number and name, handled the same way as the department values and written
        ' to AMKSNR and AMKSTX.
        Dim strKST As String = "0"              'Kostenstellennummer
        Dim strKSTBEZ As String = "F E H L T"     'Kostenstellenbezeichnung wie Vertrag
        ' dblAZTAZ and dblAZRES2 split an hours.minutes value into whole hours and the two digits
        ' after the point, which are read as minutes. dblAZRES2 is declared Integer despite its
        ' prefix.
        Dim dblAZTAZ As Double
        Dim dblAZRES2 As Integer

        ' First day of the year as a yyyymmdd number, built by appending "0101" to intJAHR. It is
        ' the lower bound of the year-to-date calendar query.
        Dim intVONDAT As Integer        'Jahresanfang
        ' Both values are filled from tPNZKABDAT. intZKABDAT2 receives its first four characters
        ' (the year part) and intZKABDAT1 characters five and six (the month part).
        Dim intZKABDAT1 As Integer      'Zk. Buchungsjahr
        Dim intZKABDAT2 As Integer      'Zk. Buchungsmonat
        ' Exclusive upper month bound for the carry-over query. It is later set back to 0 and
        ' reused as the sum of target minutes over one occurrence of each weekday number from the
        ' work-time model.
        Dim intZKABMON As Integer      'Monat minus 1
        ' Upper year bound for the carry-over query. It is one less than intJAHR when January is
        ' being closed.
        Dim intZKABJAHR As Integer      'Kalenderjahr minus 1
        Dim strSQLMO As String          'SQL-Satz Monatsabschluss
        Dim strSQLINS As String         'SQL-Satz Einfügen
        ' Time-account carry-over: the sum of MOKTOAZ over earlier closed months, in minutes. It
        ' is written as AMGESZSAMIN and forms the base of the new balance.
        Dim intZKTOSUM As Integer       'Übertrag aus Vormonaten

        ' There is one flag per weekday number, so only the first day in the month carrying each
        ' number adds its target to the weekly sum. bolWF marks that the current day is such a
        ' first occurrence.
        Dim bolSONNABEND As Boolean
        Dim bolSONNTAG As Boolean
        Dim bolMONTAG As Boolean
        Dim bolDIENSTAG As Boolean
        Dim bolMITTWOCH As Boolean
        Dim bolDONNERSTAG As Boolean
        Dim bolFREITAG As Boolean
        Dim bolWF As Boolean
        Dim drVGLBUPF As System.Data.DataRow = Nothing

        ' Without a month the run stops before anything is deleted. showMesForm is asked for
        ' message 5, and a standard MessageBox is shown only when it returns False.
        If cbxMONAT.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                strPcERRTXT = "Eingabe <Monat> fehlt!"
                MessageBox.Show(strPcERRTXT, "QUISY Time Error",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            cbxMONAT.Focus()
            Exit Sub
        End If

        ' Any exception below lands in the Catch at the end, which reports it and resets the
        ' cursor. Rows already written to ttmpAnwesendMonat stay as they are.
        Try
            'alten Inhalt in ttmpAnwesendMonat löschen
            strPcSQL = "DELETE ttmpAnwesendMonat.* FROM ttmpAnwesendMonat;"

            ' The temporary table is emptied at the start of every run, so each run rebuilds it
            ' for the chosen month. cm0 is reused for every statement in this method and disposed
            ' after each execution.
            With cDB.cm0
                .Connection = cDB.conTMP
                .CommandType = CommandType.Text
                .CommandText = strPcSQL
            End With

            ' The connection is opened for this one statement and closed straight after. The same
            ' open, execute, close and dispose sequence follows every write below.
            cDB.conTMP.Open()
            cDB.cm0.ExecuteNonQuery()
            cDB.conTMP.Close()
            cDB.cm0.Dispose()
            cDB.tTMP_EXECUTE()

            'Data Dictionary 'Mandant'
            blnDATAFOUND = False
            ' dblAZSTD stays 1 unless both tPF_OPEN and tPF_FIND return True, in which case it
            ' takes tPFSTDARBTAG.
            dblAZSTD = 1
            If cDB.tPF_OPEN = True Then
                If cDB.tPF_FIND = True Then
                    dblAZSTD = cDB.tPFSTDARBTAG
                End If
            End If

            'Report-Variable Anfangsdatum
            strVONDAT = intJAHR & Format(intMONAT, "00") & "01"
            'Report-Variable Endedatum
            strBISDAT = intJAHR & Format(intMONAT, "00") & "99"

            'Arrayvariable für SQL - Buchungssätze
            lngPcANFDAT = strVONDAT
            ' These bounds use day "99" as the end. They are replaced further down by the same
            ' values built with the real number of days, once intMAXTAG is known.
            lngPcENDDAT = strBISDAT

            'Variablen initialisieren
            'Anzahl Kalendertage ermitteln
            Select Case intMONAT
                ' Number of calendar days in intMONAT. A month value outside 1 to 12 matches no
                ' case and leaves intMAXTAG unchanged.
                Case 1, 3, 5, 7, 8, 10, 12
                    intMAXTAG = 31
                Case 4, 6, 9, 11
                    intMAXTAG = 30
                Case 2
                    ' February follows Date.IsLeapYear: 29 days in leap years, otherwise 28.
                    If Date.IsLeapYear(intJAHR) = True Then
                        intMAXTAG = 29
                    Else
                        intMAXTAG = 28
                    End If
            End Select

            'Report-Variable Anfangsdatum
            strVONDAT = intJAHR & Format(intMONAT, "00") & "01"
            'Report-Variable Endedatum
            strBISDAT = intJAHR & Format(intMONAT, "00") & Format(intMAXTAG, "00")

            'Arrayvariable für SQL - Buchungssätze
            lngPcANFDAT = strVONDAT
            ' These are the final bounds in yyyymmdd form; for month 4 the range runs from day 01
            ' to day 30. lngPcANFDAT and lngPcENDDAT take the same values as numbers and bound the
            ' month calendar and punch queries below.
            lngPcENDDAT = strBISDAT

            'Buchungssätze eines Zeitraumes ermitteln
            strPcSQL = "SELECT DISTINCT tblBuchungenKopfdaten.BKMANR, tblBuchungenKopfdaten.BKSTORT, tblBuchungenKopfdaten.BKPNNR "
            ' Returns one row per employee (BKPNNR) who has at least one booking head with
            ' positions in the month, for the current client and location. DISTINCT removes the
            ' duplicates created by the join to positions, and ordering by personnel number sets
            ' the processing order.
            strPcSQL += "FROM tblBuchungenKopfdaten INNER JOIN tblBuchungenPositionen ON "
            strPcSQL += "tblBuchungenKopfdaten.BKLFDNR = tblBuchungenPositionen.BPBULFD "
            strPcSQL += "WHERE (((tblBuchungenKopfdaten.BKMANR)=?) AND ((tblBuchungenKopfdaten.BKSTORT)=?) AND "
            strPcSQL += "((tblBuchungenKopfdaten.BKDATUM) Between ? And ?)) "
            strPcSQL += "ORDER BY tblBuchungenKopfdaten.BKPNNR;"
            ' CRECOMM receives the values in the order of the ? placeholders: client, location,
            ' range start, range end.
            cDB.cmBUKF = cDB.CRECOMM(strPcSQL,
                                    strPcMANR,
                                    strPcSTORT,
                                    strVONDAT,
                                    strBISDAT)
            ' tBUK_OPEN_SQL loads the employee list into dtBUKF; the loop further down walks its
            ' rows.
            cDB.tBUK_OPEN_SQL()

            ' If no employee has bookings in the month, the run ends here with message 10 before
            ' any per-employee work. The temp table is left empty from the delete above.
            If cDB.dtBUKF.Rows.Count = 0 Then
                If cMES.showMesForm(lngPcOBJNR, 10, "DE") = False Then
                    strPcERRTXT = "Keine Buchungssätze gefunden!"
                    MessageBox.Show(strPcERRTXT, "QUISY Time Error",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                Exit Sub
            End If

            'Feiertage lesen
            If cDB.tBUK_OPEN_SQL = True Then
                ' Holidays for the client and location within a date range, ordered by FTLFDNR,
                ' with FTMANR and FTSTORT compared using LIKE. strPcSQL holds this text when
                ' tFT_OPEN_SQL is called.
                strPcSQL = "SELECT FTDATUM, FTBEZ FROM tblFeiertage WHERE ((FTMANR LIKE ?) And (FTSTORT LIKE ?) And (FTDATLNG Between ? And ?)) ORDER BY FTLFDNR;"
                ' The employee loop runs only when the holiday, month-table, personnel,
                ' cost-centre and department opens all return True. Otherwise blnDATAFOUND stays
                ' False and the run ends with message 6. The non-short-circuit And calls all three
                ' opens in the personnel test even if one fails.
                If cDB.tFT_OPEN_SQL = True Then
                    'Anwesenheit Monat
                    If cDB.tAM_OPEN = True Then
                        'Personalstammdaten
                        If cDB.tPN_OPEN = True And cDB.tKS_OPEN = True And cDB.tAB_OPEN = True Then
                            ' prb01 is scaled to the number of rows in dtPN. intPcZ counts the
                            ' employee rows processed.
                            intPcGES = cDB.dtPN.Rows.Count
                            intPcZ = 0
                            prb01.Maximum = intPcGES

                            'Buchungen
                            For Each drBUKF As System.Data.DataRow In cDB.dtBUKF.Rows
                                ' Each row of dtBUKF is one employee. cDB.drBUKF must point at it,
                                ' because every insert and the employee-wide updates below read
                                ' BKPNNR through cDB.drBUKF.
                                cDB.drBUKF = drBUKF
                                intPcZ += 1
                                prb01.Value = intPcZ
                                prb01.Refresh()

                                ' tPNNR selects the personnel record for tPN_FIND and filters the
                                ' calendar, carry-over and punch queries. The counters below are
                                ' cleared so that nothing carries over from the previous employee.
                                cDB.tPNNR = cDB.drBUKF("BKPNNR")
                                dblMONURL = 0
                                dblGESURL = 0
                                dblMONKRA = 0
                                dblGESKRA = 0
                                dblMONSON = 0
                                dblGESSON = 0
                                dblURLANSPR = 0
                                ' intTOTALMIN is the employee's running total of worked minutes
                                ' across days, written as AMGESARB.
                                intTOTALMIN = 0
                                strBESTZVERG = "0"
                                strBESTZBEZ = "F E H L T"
                                strKST = "0"
                                strKSTBEZ = "F E H L T"

                                'Personalkalender  - Jahreswechselproblematik !!!!!!
                                '_s Personalkalnder: Beginn
                                intVONDAT = intJAHR & "0101"
                                ' Reads personnel calendar entries from the first of the year to
                                ' the month end, which gives year-to-date and month counts of
                                ' vacation, sickness and special leave.
                                strPcSQL = "SELECT tblPersonalKalender.PKMANR, tblPersonalKalender.PKSTORT, tblPersonalKalender.PKPNNR, "
                                strPcSQL += "tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
                                strPcSQL += "FROM tblPersonalKalender "
                                strPcSQL += "WHERE (((tblPersonalKalender.PKMANR)=?) AND "
                                strPcSQL += "((tblPersonalKalender.PKSTORT)=?) AND "
                                strPcSQL += "((tblPersonalKalender.PKPNNR)=?) AND "
                                strPcSQL += "((tblPersonalKalender.PKDATUM) Between ? And ?))"
                                strPcSQL += "ORDER BY tblPersonalKalender.PKDATUM;"
                                ' Placeholder order: client, location, personnel number, year
                                ' start, month end.
                                cDB.cmPKF = cDB.CRECOMM(strPcSQL,
                                                       strPcMANR,
                                                       strPcSTORT,
                                                       cDB.tPNNR,
                                                       intVONDAT,
                                                       lngPcENDDAT)

                                ' If the open fails, this block is skipped and all six counters
                                ' stay at 0.
                                If cDB.tPK_OPEN_SQL = True Then
                                    'Gesamtsumme Urlaub, Krankheit, Sonderurlaub berechnen
                                    For Each drPKF As System.Data.DataRow In cDB.dtPKF.Rows
                                        cDB.drPKF = drPKF

                                        'Urlaub U,H 
                                        Select Case UCase(cDB.drPKF("PKTYP"))
                                            ' Each U entry counts one vacation day and each H half
                                            ' a day; K and S each count one sick or special-leave
                                            ' day, and other types are ignored. The type is
                                            ' compared after UCase, so lower-case codes count too.
                                            ' Example: three U and one H give dblGESURL = 3.5.
                                            Case "U"
                                                dblGESURL += 1
                                            Case "H"
                                                dblGESURL += 0.5
                                            Case "K"
                                                dblGESKRA += 1
                                            Case "S"
                                                dblGESSON += 1
                                        End Select

                                        'Urlaub U,H 
                                        If CInt(CStr(cDB.drPKF("PKDATUM")).Substring(4, 2)) = intMONAT Then
                                            Select Case UCase(cDB.drPKF("PKTYP"))
                                                Case "U"
                                                    dblMONURL += 1
                                                Case "H"
                                                    dblMONURL += 0.5
                                                Case "K"
                                                    dblMONKRA += 1
                                                Case "S"
                                                    dblMONSON += 1
                                            End Select
                                        End If
                                    Next

                                    cDB.tPK_CLOSE_SQL()
                                End If

                                '... VERNACHLÄSSIGN ... Berufsstammdaten Tonumsatz; ... VERNACHLÄSSIGN ...
                                If cDB.tPN_FIND = True And cDB.tPNNR <> "" Then

                                    'ABT lesen für Ausdruck
                                    cDB.tABNR = cDB.tPNABTL
                                    ' tABNR is set from the employee's department field before
                                    ' tAB_FIND. If the find fails or tABNR ends up empty,
                                    ' strBESTZVERG and strBESTZBEZ are left unchanged.
                                    If cDB.tAB_FIND = True And cDB.tABNR <> "" Then
                                        strBESTZVERG = cDB.tABNR
                                        strBESTZBEZ = cDB.tABBEZ
                                    End If

                                    'Kostenstelle lesen für Ausdruck
                                    cDB.tKSNR = cDB.tPNKST
                                    ' The cost centre follows the same pattern: tKSNR comes from
                                    ' tPNKST, and both strings change only when tKS_FIND succeeds
                                    ' with a non-empty number.
                                    If cDB.tKS_FIND = True And cDB.tKSNR <> "" Then
                                        strKST = cDB.tKSNR
                                        strKSTBEZ = cDB.tKSBEZ
                                    End If

                                    'Variablen ...
                                    dblURLANSPR = cDB.tPNURLTAGE
                                    ' Entitlement is annual days plus rest days. For example, 30
                                    ' and 5 give 35, and with 12.5 days taken AMURLVERF becomes
                                    ' 22.5.
                                    dblURLANSPR += cDB.tPNRESTURL

                                    ' tPNZKABDAT is read as text with the year in its first four
                                    ' characters and the month in the next two. A value shorter
                                    ' than six characters makes Substring throw, which the Catch
                                    ' reports.
                                    intZKABDAT2 = CInt(cDB.tPNZKABDAT.ToString.Substring(0, 4))
                                    intZKABDAT1 = CInt(cDB.tPNZKABDAT.ToString.Substring(4, 2))
                                    intZKABMON = intMONAT
                                    intZKABJAHR = intJAHR

                                    ' For January the query must reach back into the previous
                                    ' year, so the exclusive month bound becomes 13 and the year
                                    ' bound intJAHR - 1. In every other month the bound is the
                                    ' closing month itself, so only earlier months are summed.
                                    If intMONAT = 1 Then
                                        intZKABMON = 13
                                        intZKABJAHR = intJAHR - 1
                                    End If

                                    ' Sums MOKTOAZ per year and month over already closed months
                                    ' of this employee. HAVING limits years to the range from the
                                    ' start year to intZKABJAHR, and year and month together to those
                                    ' at or after the start month and before intZKABMON of intZKABJAHR. Example: start month 3
                                    ' and closing month 7 in the same year sum months 3 to 6.
                                    strSQLMO = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNNR, tblMonatsabschluss.MOMONAT, "
                                    strSQLMO += "Sum(tblMonatsabschluss.MOKTOAZ) AS SUMZKTO, tblPersonal.PNZKABDAT "
                                    strSQLMO += "From tblPersonal INNER JOIN tblMonatsabschluss ON (tblPersonal.PNNR = tblMonatsabschluss.MOPNNR) AND "
                                    strSQLMO += "(tblPersonal.PNSTORT = tblMonatsabschluss.MOSTORT) AND (tblPersonal.PNMANR = tblMonatsabschluss.MOMANR) "
                                    strSQLMO += "GROUP BY tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNNR, tblMonatsabschluss.MOJAHR, "
                                    strSQLMO += "tblMonatsabschluss.MOMONAT, tblPersonal.PNZKABDAT "
                                    strSQLMO += "HAVING (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND "
                                    strSQLMO += "((tblPersonal.PNNR)=?) And ((tblMonatsabschluss.MOJAHR) Between ? And ?) And "
                                    strSQLMO += "((tblMonatsabschluss.MOJAHR*100+tblMonatsabschluss.MOMONAT)>=? And (tblMonatsabschluss.MOJAHR*100+tblMonatsabschluss.MOMONAT)<?));"

                                    ' Parameters follow the placeholder order of the HAVING
                                    ' clause: client, location, personnel number, start year, end
                                    ' year, start year and month, end year and month.
                                    cDB.cmMOF = cDB.CRECOMM(strSQLMO,
                                                   strPcMANR,
                                                   strPcSTORT,
                                                   cDB.tPNNR,
                                                   intZKABDAT2,
                                                   intZKABJAHR,
                                                   intZKABDAT2 * 100 + intZKABDAT1,
                                                   intZKABJAHR * 100 + intZKABMON)

                                    'Zeitkonto - Übertrag Vormonate
                                    intZKTOSUM = 0

                                    ' Each result row is one closed month, and NULL sums are
                                    ' skipped. If the open fails, the carry-over stays 0.
                                    If cDB.tMO_OPEN_SQL = True Then
                                        'Zeitkonto - Übertrag Vormonate
                                        For Each drMOF As System.Data.DataRow In cDB.dtMOF.Rows
                                            cDB.drMOF = drMOF
                                            If ((cDB.drMOF("SUMZKTO")) Is System.DBNull.Value) = False Then
                                                intZKTOSUM += CInt(cDB.drMOF("SUMZKTO"))
                                            End If
                                        Next
                                    End If
                                    ' tMOF_CLOSE runs whether or not the open succeeded.
                                    cDB.tMOF_CLOSE()


                                    'Feiertage eintragen
                                    For Each drFTF As System.Data.DataRow In cDB.dtFTF.Rows
                                        ' Holiday rows are written first. The free-day pass below
                                        ' inserts only where no row exists for the day, so a
                                        ' holiday that falls on a free day does not get a second
                                        ' row.
                                        cDB.drFTF = drFTF

                                        'Fügt Datensatz ein
                                        strPcSQL = "SELECT * FROM ttmpAnwesendMonat "
                                        strPcSQL = strPcSQL & "WHERE ttmpAnwesendMonat.AMPNNR = '" _
                                                    & cDB.drBUKF("BKPNNR").ToString

                                        strPcSQL = strPcSQL & "' And ttmpAnwesendMonat.AMTAG = " & CStr(CByte(Format(cDB.drFTF("FTDATUM"), "dd"))) & ";"

                                        ' A holiday row is inserted only when the lookup in
                                        ' ttmpAnwesendMonat returns no rows.
                                        If cDB.tAM_OPEN_SQL() = True Then
                                            If cDB.dtAMF.Rows.Count = 0 Then

                                                'Datensatz einfügen
                                                'Beispieldatensatz beim Start mit Feiertagen ausfüllen
                                                strSQLINS = "INSERT INTO ttmpAnwesendMonat ( AMJAHR, AMMONAT, AMMAND, AMSTORT, AMPNNR, AMPNNAME, AMTAG, "
                                                strSQLINS += "AMBEMERK, AMMONURL, AMGESURL, AMMONKRA, AMGESKRA, AMMONSON, AMGESSON, AMURLANSPR, AMURLVERF ) "
                                                strSQLINS += "Values (@1, @2, @3, @4, @5, @6, @7, @8, @9, @10, @11, @12, @13, @14, @15, @16)"

                                                ' A holiday row carries tPNNACH and tPNVOR joined by
                                                ' ", ", the holiday's day number, the holiday text
                                                ' as its remark and the vacation, sickness and
                                                ' special-leave counts computed above. No time
                                                ' fields are set.
                                                With cDB.cm0
                                                    .Connection = cDB.conTMP
                                                    .CommandType = System.Data.CommandType.Text
                                                    .CommandText = strSQLINS
                                                    ' OleDb binds parameters by position, so the order
                                                    ' of the AddWithValue calls must match the column
                                                    ' list. The @ names play no part in the matching.
                                                    .Parameters.AddWithValue("@1", intJAHR)
                                                    .Parameters.AddWithValue("@2", intMONAT)
                                                    .Parameters.AddWithValue("@3", strPcMANR)
                                                    .Parameters.AddWithValue("@4", strPcSTORT)
                                                    .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                                    .Parameters.AddWithValue("@6", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                                    ' Format with "dd" turns the holiday date into its
                                                    ' two-digit day, and CByte converts that for AMTAG;
                                                    ' the 3rd of a month gives 3.
                                                    .Parameters.AddWithValue("@7", CByte(Format(cDB.drFTF("FTDATUM"), "dd")))
                                                    .Parameters.AddWithValue("@8", CStr(cDB.drFTF("FTBEZ")))
                                                    .Parameters.AddWithValue("@9", dblMONURL)
                                                    .Parameters.AddWithValue("@10", dblGESURL)
                                                    .Parameters.AddWithValue("@11", dblMONKRA)
                                                    .Parameters.AddWithValue("@12", dblGESKRA)
                                                    .Parameters.AddWithValue("@13", dblMONSON)
                                                    .Parameters.AddWithValue("@14", dblGESSON)
                                                    .Parameters.AddWithValue("@15", dblURLANSPR)
                                                    ' Vacation still available is entitlement minus
                                                    ' year-to-date vacation. It is negative when more
                                                    ' days were taken than granted.
                                                    .Parameters.AddWithValue("@16", dblURLANSPR - dblGESURL)

                                                End With

                                                cDB.conTMP.Open()
                                                cDB.cm0.ExecuteNonQuery()
                                                cDB.conTMP.Close()
                                                cDB.cm0.Dispose()
                                            End If
                                        End If
                                    Next

                                    '!l param. freie Tage z.B. Sa, So in Vorleistung eintragen Beginn
                                    'Vorbelegung Sa, So eintragen - IUF erfolgt die Vorbelegung mit Buchungssätzen
                                    intZKABMON = 0
                                    ' intZKABMON is no longer needed for the carry-over query and
                                    ' restarts at 0 as the weekly target sum. The weekday flags
                                    ' are cleared for each employee.
                                    bolSONNABEND = False
                                    bolSONNTAG = False
                                    bolMONTAG = False
                                    bolDIENSTAG = False
                                    bolMITTWOCH = False
                                    bolDONNERSTAG = False
                                    bolFREITAG = False
                                    bolWF = False

                                    ' The work-time model comes from the employee's tPNZMNR.
                                    ' Without open model tables, or without a found, non-empty
                                    ' model, no free-day rows are written and the weekly sum stays
                                    ' 0, which makes every half-day target 0.
                                    If cDB.tZM_OPEN = True And cDB.tZT_OPEN = True Then
                                        cDB.tZMNR = cDB.tPNZMNR
                                        If cDB.tZM_FIND = True And cDB.tZMNR <> "" Then

                                            ' Walks every day of the month from 1 to intMAXTAG.
                                            intTAG = 1
                                            Do While intTAG <= intMAXTAG
                                                ' Builds dd.MM.yyyy text and converts it with CDate,
                                                ' which parses according to the current culture.
                                                ' This reuses strVONDAT, so after the loop it no
                                                ' longer holds the report start bound.
                                                strVONDAT = Format(intTAG, "00") & "." & Format(intMONAT, "00") & "." & intJAHR
                                                datDATUM = CDate(strVONDAT)
                                                ' Weekday with FirstDayOfWeek.System numbers the
                                                ' days 1 to 7, counting from the system's first day
                                                ' of the week. tZTTAG is matched against that
                                                ' number.
                                                intWOTAG = Weekday(datDATUM, FirstDayOfWeek.System)

                                                cDB.tZTZMLFD = cDB.tZMLFDNR
                                                cDB.tZTTAG = intWOTAG

                                                'Datensatz fehlt
                                                If cDB.tZT_FIND = True And cDB.tZTZMLFD <> 0 Then

                                                    'F, C, K, L, B, W = 0 eingetragen
                                                    If cDB.tZTAZ = 0 Then
                                                        'Fügt Datensatz ein
                                                        strPcSQL = "SELECT * FROM ttmpAnwesendMonat "
                                                        ' A target of 0 marks a day without work in the
                                                        ' model. Such a day gets a "freier Tag" row unless a
                                                        ' row for the employee and day already exists.
                                                        strPcSQL = strPcSQL & "WHERE ttmpAnwesendMonat.AMPNNR = '" _
                                                                    & cDB.drBUKF("BKPNNR").ToString

                                                        strPcSQL = strPcSQL & "' And ttmpAnwesendMonat.AMTAG = " & CStr(intTAG) & ";"

                                                        If cDB.tAM_OPEN_SQL() = True Then
                                                            If cDB.dtAMF.Rows.Count = 0 Then

                                                                'Datensatz einfügen
                                                                'Beispieldatensatz beim Start mit Feiertagen ausfüllen
                                                                strSQLINS = "INSERT INTO ttmpAnwesendMonat ( AMJAHR, AMMONAT, AMMAND, AMSTORT, "
                                                                strSQLINS += "AMPNNR, AMPNNAME, AMTAG, AMBEMERK, AMMONURL, AMGESURL, AMMONKRA, AMGESKRA, AMMONSON, "
                                                                strSQLINS += "AMGESSON, AMURLANSPR, AMURLVERF ) "
                                                                strSQLINS += "Values (@1, @2, @3, @4, @5, @6, @7, @8, @9, @10, @11, @12, @13, @14, @15, @16) "

                                                                With cDB.cm0
                                                                    .Connection = cDB.conTMP
                                                                    .CommandType = System.Data.CommandType.Text
                                                                    .CommandText = strSQLINS
                                                                    .Parameters.AddWithValue("@1", intJAHR)
                                                                    .Parameters.AddWithValue("@2", intMONAT)
                                                                    .Parameters.AddWithValue("@3", strPcMANR)
                                                                    .Parameters.AddWithValue("@4", strPcSTORT)
                                                                    .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                                                    .Parameters.AddWithValue("@6", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                                                    ' The day number comes from the loop counter, and
                                                                    ' the remark is the fixed text "freier Tag".
                                                                    .Parameters.AddWithValue("@7", CByte(intTAG))
                                                                    .Parameters.AddWithValue("@8", "freier Tag")
                                                                    .Parameters.AddWithValue("@9", dblMONURL)
                                                                    .Parameters.AddWithValue("@10", dblGESURL)
                                                                    .Parameters.AddWithValue("@11", dblMONKRA)
                                                                    .Parameters.AddWithValue("@12", dblGESKRA)
                                                                    .Parameters.AddWithValue("@13", dblMONSON)
                                                                    .Parameters.AddWithValue("@14", dblGESSON)
                                                                    .Parameters.AddWithValue("@15", dblURLANSPR)
                                                                    .Parameters.AddWithValue("@16", dblURLANSPR - dblGESURL)
                                                                End With

                                                                cDB.conTMP.Open()
                                                                cDB.cm0.ExecuteNonQuery()
                                                                cDB.conTMP.Close()
                                                                cDB.cm0.Dispose()
                                                            End If
                                                        End If
                                                    Else
                                                        ' Days with a non-zero target feed the weekly target
                                                        ' sum instead of getting a row.
                                                        bolWF = False

                                                        ' Only the first day in the month with each weekday
                                                        ' number sets bolWF, so each weekday's target is
                                                        ' counted once and the sum covers a single week.
                                                        Select Case intWOTAG
                                                            Case 1
                                                                If bolSONNTAG = False Then
                                                                    bolSONNTAG = True
                                                                    bolWF = True
                                                                End If
                                                            Case 2
                                                                If bolMONTAG = False Then
                                                                    bolMONTAG = True
                                                                    bolWF = True
                                                                End If
                                                            Case 3
                                                                If bolDIENSTAG = False Then
                                                                    bolDIENSTAG = True
                                                                    bolWF = True
                                                                End If
                                                            Case 4
                                                                If bolMITTWOCH = False Then
                                                                    bolMITTWOCH = True
                                                                    bolWF = True
                                                                End If
                                                            Case 5
                                                                If bolDONNERSTAG = False Then
                                                                    bolDONNERSTAG = True
                                                                    bolWF = True
                                                                End If
                                                            Case 6
                                                                If bolFREITAG = False Then
                                                                    bolFREITAG = True
                                                                    bolWF = True
                                                                End If
                                                            Case 7
                                                                If bolSONNABEND = False Then
                                                                    bolSONNABEND = True
                                                                    bolWF = True
                                                                End If
                                                        End Select

                                                        If bolWF = True Then
                                                            ' tZTAZ is hours.minutes: 8.30 gives 8 whole hours
                                                            ' and 30 minutes, so 8*60 + 30 = 510. Five working
                                                            ' weekdays of 8.00 give a weekly sum of 5*480 = 2400
                                                            ' minutes.
                                                            dblAZTAZ = Int(CDbl(cDB.tZTAZ))
                                                            dblAZRES2 = CInt((cDB.tZTAZ - dblAZTAZ) * 100)
                                                            intZKABMON += (CInt(dblAZTAZ) * 60) + dblAZRES2
                                                            bolWF = False
                                                        End If
                                                    End If
                                                End If

                                                intTAG += 1
                                            Loop

                                        End If

                                        ' Both model tables are closed for each employee and
                                        ' reopened by the next iteration's tZM_OPEN and tZT_OPEN.
                                        cDB.tZM_CLOSE()
                                        cDB.tZT_CLOSE()
                                    End If

                                    ' Reads the calendar entries of the closing month only; each
                                    ' one becomes its own absence row.
                                    strPcSQL = "SELECT tblPersonalKalender.PKMANR, tblPersonalKalender.PKSTORT, tblPersonalKalender.PKPNNR, "
                                    strPcSQL += "tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
                                    strPcSQL += "FROM tblPersonalKalender "
                                    strPcSQL += "WHERE (((tblPersonalKalender.PKMANR)=?) And "
                                    strPcSQL += "((tblPersonalKalender.PKSTORT)=?) And "
                                    strPcSQL += "((tblPersonalKalender.PKPNNR)=?) And "
                                    strPcSQL += "((tblPersonalKalender.PKDATUM) Between ? And ?))"
                                    strPcSQL += "ORDER BY tblPersonalKalender.PKDATUM;"
                                    cDB.cmPKF = cDB.CRECOMM(strPcSQL,
                                                           strPcMANR,
                                                           strPcSTORT,
                                                           cDB.tPNNR,
                                                           lngPcANFDAT,
                                                           lngPcENDDAT)

                                    ' Unlike holidays and free days, each calendar entry is
                                    ' inserted without first looking for an existing row for that
                                    ' day.
                                    If cDB.tPK_OPEN_SQL = True Then
                                        'Fehlzeiten eintragen
                                        For Each drPKF As System.Data.DataRow In cDB.dtPKF.Rows
                                            cDB.drPKF = drPKF

                                            'Datensatz einfügen
                                            strSQLINS = "INSERT INTO ttmpAnwesendMonat ( AMJAHR, AMMONAT, AMMAND, AMSTORT, "
                                            strSQLINS += "AMPNNR, AMPNNAME, AMTAG, AMBEMERK, AMMONURL, AMGESURL, AMMONKRA, AMGESKRA, AMMONSON, "
                                            strSQLINS += "AMGESSON, AMURLANSPR, AMURLVERF ) "
                                            strSQLINS += "Values (@1, @2, @3, @4, @5, @6, @7, @8, @9, @10, @11, @12, @13, @14, @15, @16)"

                                            With cDB.cm0
                                                .Connection = cDB.conTMP
                                                .CommandType = System.Data.CommandType.Text
                                                .CommandText = strSQLINS
                                                .Parameters.AddWithValue("@1", intJAHR)
                                                .Parameters.AddWithValue("@2", intMONAT)
                                                .Parameters.AddWithValue("@3", strPcMANR)
                                                .Parameters.AddWithValue("@4", strPcSTORT)
                                                .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                                .Parameters.AddWithValue("@6", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                                ' The last two characters of PKDATUM are the day, so
                                                ' an entry ending in 15 goes to AMTAG 15.
                                                .Parameters.AddWithValue("@7", CByte(Microsoft.VisualBasic.Strings.Right(CStr(cDB.drPKF("PKDATUM")), 2)))


                                                Dim strPKTEXT As String = ""
                                                ' Turns the entry type into the report remark; types
                                                ' not listed keep an empty remark. The same codes
                                                ' feed the counts above, but only U, H, K and S are
                                                ' counted there.
                                                Select Case UCase(cDB.drPKF("PKTYP"))
                                                    Case "U"
                                                        strPKTEXT = "Urlaub"
                                                    Case "H"
                                                        strPKTEXT = "1/2 Urlaubstag"
                                                    Case "K"
                                                        strPKTEXT = "krank"
                                                    Case "S"
                                                        strPKTEXT = "Sonderurlaub"
                                                    Case "B"
                                                        strPKTEXT = "Fortbildung"
                                                    Case "F"
                                                        strPKTEXT = "Fehlzeit"
                                                    Case "C"
                                                        strPKTEXT = "Kind krank"
                                                    Case "L"
                                                        strPKTEXT = "Berufsschule"
                                                    Case "W"
                                                        strPKTEXT = "Ausgl.Wo.Arb.Zeit"
                                                End Select

                                                .Parameters.AddWithValue("@8", strPKTEXT)
                                                .Parameters.AddWithValue("@9", dblMONURL)
                                                .Parameters.AddWithValue("@10", dblGESURL)
                                                .Parameters.AddWithValue("@11", dblMONKRA)
                                                .Parameters.AddWithValue("@12", dblGESKRA)
                                                .Parameters.AddWithValue("@13", dblMONSON)
                                                .Parameters.AddWithValue("@14", dblGESSON)
                                                .Parameters.AddWithValue("@15", dblURLANSPR)
                                                .Parameters.AddWithValue("@16", dblURLANSPR - dblGESURL)
                                            End With

                                            cDB.conTMP.Open()
                                            cDB.cm0.ExecuteNonQuery()
                                            cDB.conTMP.Close()
                                            cDB.cm0.Dispose()
                                        Next
                                        cDB.tPK_CLOSE_SQL()
                                    End If

                                    'AMGESARB - Gesamtsumme Einträge
                                    intARA = 0
                                    ' Clears the punch times kept for each pair of start and end
                                    ' keys. The key dispatch further down fills each pair.
                                    intARE = 0
                                    intPAA = 0
                                    intPAE = 0
                                    intDGA = 0
                                    intDGE = 0
                                    intFZA = 0
                                    intFZE = 0
                                    intRPA = 0
                                    intRPE = 0
                                    intMTA = 0
                                    intMTE = 0
                                    intURA = 0
                                    intURE = 0
                                    intUAA = 0
                                    intUAE = 0
                                    intKHA = 0
                                    intKHE = 0
                                    intFTA = 0
                                    intFTE = 0
                                    intUUA = 0
                                    intUUE = 0
                                    intKKA = 0
                                    intKKE = 0

                                    ' Joins heads and positions for this employee and month, so
                                    ' each row is one punch with its time BPZEIT and key BPBSKEY.
                                    ' Each row repeats its head's BKTAZ and the three pause slots.
                                    ' Ordering by date, then time, is what the day-change logic
                                    ' and the start-before-end pairing below depend on.
                                    strPcSQL = "SELECT tblBuchungenKopfdaten.BKMANR, tblBuchungenKopfdaten.BKSTORT, tblBuchungenKopfdaten.BKPNNR, "
                                    strPcSQL += "tblBuchungenKopfdaten.BKP1TYP, tblBuchungenKopfdaten.BKP1GES, "
                                    strPcSQL += "tblBuchungenKopfdaten.BKTAZ, "
                                    strPcSQL += "tblBuchungenKopfdaten.BKP2TYP, tblBuchungenKopfdaten.BKP2GES, "
                                    strPcSQL += "tblBuchungenKopfdaten.BKP3TYP, tblBuchungenKopfdaten.BKP3GES, "
                                    strPcSQL += "tblBuchungenKopfdaten.BKDATUM, tblBuchungenPositionen.BPZEIT, "
                                    strPcSQL += "tblBuchungenPositionen.BPBSKEY, tblBuchungenPositionen.BPGPS "
                                    strPcSQL += "FROM tblBuchungenKopfdaten INNER JOIN tblBuchungenPositionen ON "
                                    strPcSQL += "tblBuchungenKopfdaten.BKLFDNR = tblBuchungenPositionen.BPBULFD "
                                    strPcSQL += "WHERE (((tblBuchungenKopfdaten.BKMANR)=?) And "
                                    strPcSQL += "((tblBuchungenKopfdaten.BKSTORT)=?) And "
                                    strPcSQL += "((tblBuchungenKopfdaten.BKPNNR)=?) And "
                                    strPcSQL += "((tblBuchungenKopfdaten.BKDATUM) Between ? And ?)) "
                                    strPcSQL += "ORDER BY tblBuchungenKopfdaten.BKPNNR, tblBuchungenKopfdaten.BKDATUM, "
                                    strPcSQL += "tblBuchungenPositionen.BPZEIT;"

                                    ' Same placeholder order as the other queries: client,
                                    ' location, personnel number, month start, month end.
                                    cDB.cmBUPF = cDB.CRECOMM(strPcSQL,
                                                            strPcMANR,
                                                            strPcSTORT,
                                                            cDB.tPNNR,
                                                            lngPcANFDAT,
                                                            lngPcENDDAT)

                                    ' Per-employee accumulators. lngVGLDAT = 0 sends the first
                                    ' punch into the day-start branch.
                                    intGESMIN = 0
                                    intGESPAUSE = 0
                                    intSUSOLL = 0
                                    lngVGLDAT = 0
                                    intMONNEIN = 0

                                    ' If the employee has no punches, the day-by-day pass is
                                    ' skipped and only the holiday, free-day and absence rows
                                    ' remain.
                                    If cDB.tBUP_OPEN_SQL = True Then
                                        intBUCNTDSAM = cDB.dtBUPF.Rows.Count
                                        intBUCNTCDSAM = 0
                                        prb02.Maximum = intBUCNTDSAM

                                        For Each drBUPF As System.Data.DataRow In cDB.dtBUPF.Rows
                                            ' cDB.drBUPF must follow the loop, because the
                                            ' day-closing code reads the head pause slots and
                                            ' BKTAZ through it.
                                            cDB.drBUPF = drBUPF

                                            intBUCNTCDSAM += 1
                                            prb02.Value = intBUCNTCDSAM
                                            prb02.Refresh()

                                            ' On the first punch of the employee, its date becomes
                                            ' the current day and the break total is seeded from
                                            ' the head pause slots.
                                            If lngVGLDAT = 0 Then
                                                lngVGLDAT = cDB.drBUPF("BKDATUM")
                                                intGESPAUSE = 0
                                                strSTEMPFEHL = ""
                                                blnDATAFOUND = True

                                                ' Each of the three head pause slots adds its
                                                ' minutes BKPnGES to the break total only when its
                                                ' type BKPnTYP is 2; a NULL type skips the slot.
                                                ' Example: type-2 slots of 30 and 15 minutes give
                                                ' intGESPAUSE = 45.
                                                If (cDB.drBUPF("BKP1TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP1TYP")) = 2 Then
                                                        intGESPAUSE += CInt(cDB.drBUPF("BKP1GES"))
                                                    End If
                                                End If

                                                If (cDB.drBUPF("BKP2TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP2TYP")) = 2 Then
                                                        intGESPAUSE += CInt(cDB.drBUPF("BKP2GES"))
                                                    End If
                                                End If

                                                If (cDB.drBUPF("BKP3TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP3TYP")) = 2 Then
                                                        intGESPAUSE += CInt(cDB.drBUPF("BKP3GES"))
                                                    End If
                                                End If
                                            End If

                                            ' A non-empty BPGPS on a punch replaces the day's
                                            ' remark strSTEMPFEHL, so the last such value of the
                                            ' day wins.
                                            If (cDB.drBUPF("BPGPS") Is System.DBNull.Value) = False Then
                                                If cDB.drBUPF("BPGPS").ToString <> "" Then
                                                    strSTEMPFEHL = cDB.drBUPF("BPGPS").ToString
                                                End If
                                            End If

                                            ' A new date closes the previous day. That day's row
                                            ' is written or updated with the values gathered so
                                            ' far, and only then are the accumulators reset for
                                            ' the new date.
                                            If CLng(cDB.drBUPF("BKDATUM")) <> lngVGLDAT Then
                                                'file new
                                                If intGESMIN = 0 Then
                                                    ' On a day with no gross minutes, the remark comes
                                                    ' from a pair whose end time is later than its start
                                                    ' time. The checks run in the order
                                                    ' Überstundenausgleich, Urlaub, Krankheit, so a
                                                    ' later match replaces an earlier one.
                                                    If intUAE > intUAA Then
                                                        strSTEMPFEHL = "Überstundenausgleich"
                                                    End If

                                                    If intURE > intURA Then
                                                        strSTEMPFEHL = "Urlaub"
                                                    End If

                                                    If intKHE > intKHA Then
                                                        strSTEMPFEHL = "Krankheit"
                                                    End If
                                                Else
                                                    ' A day with gross minutes adds gross minus break to
                                                    ' the employee's running total.
                                                    intTOTALMIN += intGESMIN
                                                    intTOTALMIN -= intGESPAUSE
                                                End If

                                                'Fügt Datensatz ein
                                                strPcSQL = "SELECT * FROM ttmpAnwesendMonat "
                                                ' Looks for an existing row for this employee and
                                                ' the finished day; the last two digits of lngVGLDAT
                                                ' are the day.
                                                strPcSQL = strPcSQL & "WHERE ttmpAnwesendMonat.AMJAHR = " & intJAHR & " And ttmpAnwesendMonat.AMMONAT = " & intMONAT
                                                strPcSQL = strPcSQL & " And AMPNNR = '" & cDB.tPNNR & "' AND AMTAG = " & CInt(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)) & ";"
                                                If cDB.tAM_OPEN_SQL = True Then
                                                    ' If a holiday, free-day or absence row already
                                                    ' exists for the day, it is updated rather than
                                                    ' duplicated.
                                                    If cDB.dtAMF.Rows.Count > 0 Then '**********hier z.internen (Kind krank)**********
                                                        strPcSQL = "UPDATE ttmpAnwesendMonat SET "

                                                        ' On such a day, the head pause minutes of the
                                                        ' finished day are taken back out of the break total
                                                        ' and added back to the running total.
                                                        If (drVGLBUPF("BKP1TYP") Is System.DBNull.Value) = False Then
                                                            If CInt(drVGLBUPF("BKP1TYP")) = 2 Then
                                                                intGESPAUSE -= CInt(drVGLBUPF("BKP1GES"))
                                                                intTOTALMIN += CInt(drVGLBUPF("BKP1GES"))
                                                            End If
                                                        End If

                                                        If (drVGLBUPF("BKP2TYP") Is System.DBNull.Value) = False Then
                                                            If CInt(drVGLBUPF("BKP2TYP")) = 2 Then
                                                                intGESPAUSE -= CInt(drVGLBUPF("BKP2GES"))
                                                                intTOTALMIN += CInt(drVGLBUPF("BKP2GES"))
                                                            End If
                                                        End If

                                                        If (drVGLBUPF("BKP3TYP") Is System.DBNull.Value) = False Then
                                                            If CInt(drVGLBUPF("BKP3TYP")) = 2 Then
                                                                intGESPAUSE -= CInt(drVGLBUPF("BKP3GES"))
                                                                intTOTALMIN += CInt(drVGLBUPF("BKP3GES"))
                                                            End If
                                                        End If

                                                        ' The target for an updated day is half an average
                                                        ' day: weekly sum / work days / 2. Example: 2400 / 5
                                                        ' / 2 = 240 minutes. A work-day count of 0 makes the
                                                        ' quotient non-finite.
                                                        dblAZTOT = (intZKABMON / cDB.tPNARBTAG / 2) 'umrechnen minuten in stunden
                                                        dblAZTOT = funRUNDEN(dblAZTOT, 0)
                                                        intBESTZMIN = CInt(dblAZTOT) 'in std/min für Zeitkonto minus/plus*************Zk
                                                        ' AMAZMIN is the net minutes. AMZEITKTO is net minus
                                                        ' target, and that same amount is added to
                                                        ' intMONNEIN. Example: 480 gross, 30 break and a 240
                                                        ' target give 450 and 210.
                                                        strPcSQL += "ttmpAnwesendMonat.AMAZMIN = " _
                                                                        & intGESMIN - intGESPAUSE & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMZEITKTO = " _
                                                                        & intGESMIN - intGESPAUSE - intBESTZMIN & ", " 'Tagesergebnis
                                                        intMONNEIN += intGESMIN - intGESPAUSE - intBESTZMIN 'Übertrag Zeitkonto
                                                        strPcSQL += "ttmpAnwesendMonat.AMPNNAME = ?, "
                                                        ' BPZEIT values are hhmm numbers: Format "0000" pads
                                                        ' 745 to "0745", and the two halves give "07:45". A
                                                        ' day without a start punch shows "00:00".
                                                        strPcSQL += "ttmpAnwesendMonat.AMBEGINN = '" _
                                                                        & Microsoft.VisualBasic.Strings.Left(Format(intARA, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARA, "0000"), 2) & "', "
                                                        strPcSQL += "ttmpAnwesendMonat.AMPAUSE = " & intGESPAUSE & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMENDE = '" _
                                                                        & Microsoft.VisualBasic.Strings.Left(Format(intARE, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARE, "0000"), 2) & "', "
                                                        strPcSQL += "ttmpAnwesendMonat.AMARBZEIT = '" _
                                                                        & funMinutesToTime(intGESMIN - intGESPAUSE, 1) & "', "
                                                        strPcSQL += "ttmpAnwesendMonat.AMGESARB = '" _
                                                                        & funMinutesToTime(CInt(intTOTALMIN), 1) & "', "

                                                        'mindtens kommen direkt von Personalstammdaten creator
                                                        dblAZTAZ = Int(CDbl(cDB.drBUPF("BKTAZ")))
                                                        ' BKTAZ is hours.minutes as well, so 7.30 gives 7*60
                                                        ' + 30 = 450. This value, not the half-day target
                                                        ' used for AMZEITKTO above, goes into AMAZSOLL and
                                                        ' intSUSOLL.
                                                        dblAZRES2 = CInt((CDbl(cDB.drBUPF("BKTAZ")) - dblAZTAZ) * 100)
                                                        intBESTZMIN = (CInt(dblAZTAZ) * 60) + dblAZRES2   '****'Berufsstammsoll in std/min*****************Zeitkonto
                                                        strPcSQL += "ttmpAnwesendMonat.AMAZSOLL = " _
                                                                        & intBESTZMIN & ", "
                                                        intSUSOLL += intBESTZMIN
                                                        ' The leave counts and entitlement are embedded in
                                                        ' the SQL text through funDEZIPUNKT rather than
                                                        ' bound as parameters.
                                                        strPcSQL += "ttmpAnwesendMonat.AMMONURL = " _
                                                                        & funDEZIPUNKT(dblMONURL) & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMGESURL = " _
                                                                        & funDEZIPUNKT(dblGESURL) & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMMONKRA = " _
                                                                        & funDEZIPUNKT(dblMONKRA) & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMGESKRA = " _
                                                                        & funDEZIPUNKT(dblGESKRA) & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMMONSON = " _
                                                                        & funDEZIPUNKT(dblMONSON) & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMGESSON = " _
                                                                        & funDEZIPUNKT(dblGESSON) & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMURLANSPR = " _
                                                                        & funDEZIPUNKT(dblURLANSPR) & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMURLVERF = " _
                                                                        & funDEZIPUNKT(dblURLANSPR - dblGESURL) & " "
                                                        ' The WHERE clause repeats the lookup's year, month
                                                        ' and day, and binds the personnel number as the
                                                        ' last placeholder.
                                                        strPcSQL = strPcSQL & "WHERE ttmpAnwesendMonat.AMJAHR = " & intJAHR & " And ttmpAnwesendMonat.AMMONAT = " & intMONAT
                                                        strPcSQL = strPcSQL & " And AMPNNR = ? AND AMTAG = " & CInt(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)) & ";"

                                                        With cDB.cm0
                                                            .Connection = cDB.conTMP
                                                            .CommandType = System.Data.CommandType.Text
                                                            .CommandText = strPcSQL
                                                            ' Two placeholders remain in the UPDATE text,
                                                            ' AMPNNAME first and AMPNNR second. OleDb binds them
                                                            ' in the order they are added.
                                                            .Parameters.AddWithValue("@1", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                                            .Parameters.AddWithValue("@2", cDB.tPNNR)
                                                        End With
                                                    Else
                                                        ' With no row yet for the day, a full row is
                                                        ' inserted with times, net minutes, target and
                                                        ' time-account result.
                                                        strSQLINS = "INSERT INTO ttmpAnwesendMonat ( AMJAHR, AMMONAT, AMMAND, AMSTORT, "
                                                        strSQLINS += "AMPNNR, AMPNNAME, AMTAG, AMBEMERK, AMGESARB, "
                                                        strSQLINS += "AMAZMIN, AMZEITKTO, AMBEGINN, AMPAUSE, AMENDE, AMARBZEIT, "
                                                        strSQLINS += "AMAZSOLL, AMMONURL, AMGESURL, AMMONKRA, "
                                                        strSQLINS += "AMGESKRA, AMMONSON, AMGESSON, AMURLANSPR, AMURLVERF ) "
                                                        strSQLINS += "Values (@1, @2, @3, @4, @5, @6, @7, @8, @9, @10, @11, @12, @13, @14, @15, @16, @17, @18, @19, @20, @21, @22, @23, @24)"

                                                        With cDB.cm0
                                                            .Connection = cDB.conTMP
                                                            .CommandType = System.Data.CommandType.Text
                                                            .CommandText = strSQLINS

                                                            'Berufsstammdaten - Arbeitszeit Tag, Monat, Jahr
                                                            'mindtens kommen direkt von Personalstammdaten creator
                                                            dblAZTAZ = Int(CDbl(drVGLBUPF("BKTAZ")))
                                                            dblAZRES2 = CInt((CDbl(drVGLBUPF("BKTAZ")) - dblAZTAZ) * 100)
                                                            ' The target for a newly inserted day comes straight
                                                            ' from BKTAZ. The same value is added to intSUSOLL
                                                            ' and subtracted in AMZEITKTO.
                                                            intBESTZMIN = (CInt(dblAZTAZ) * 60) + dblAZRES2
                                                            intSUSOLL += intBESTZMIN

                                                            .Parameters.AddWithValue("@1", intJAHR)
                                                            .Parameters.AddWithValue("@2", intMONAT)
                                                            .Parameters.AddWithValue("@3", strPcMANR)
                                                            .Parameters.AddWithValue("@4", strPcSTORT)
                                                            .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                                            .Parameters.AddWithValue("@6", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                                            ' The day number is the last two digits of the
                                                            ' finished day's date held in lngVGLDAT.
                                                            .Parameters.AddWithValue("@7", CByte(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)))
                                                            ' The remark is cut to its first 50 characters.
                                                            .Parameters.AddWithValue("@8", Microsoft.VisualBasic.Strings.Left(strSTEMPFEHL, 50))
                                                            ' AMGESARB holds the running total up to and
                                                            ' including this day.
                                                            .Parameters.AddWithValue("@9", funMinutesToTime(intTOTALMIN, 1))
                                                            .Parameters.AddWithValue("@10", intGESMIN - intGESPAUSE)
                                                            .Parameters.AddWithValue("@11", intGESMIN - intGESPAUSE - intBESTZMIN)

                                                            ' This day's account result is added to the month
                                                            ' sum that feeds the new balance.
                                                            intMONNEIN += intGESMIN - intGESPAUSE - intBESTZMIN     'Übertrag Zeitkonto
                                                            .Parameters.AddWithValue("@12", Microsoft.VisualBasic.Strings.Left(Format(intARA, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARA, "0000"), 2))
                                                            .Parameters.AddWithValue("@13", intGESPAUSE)
                                                            .Parameters.AddWithValue("@14", Microsoft.VisualBasic.Strings.Left(Format(intARE, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARE, "0000"), 2))
                                                            .Parameters.AddWithValue("@15", funMinutesToTime(intGESMIN - intGESPAUSE, 1))
                                                            .Parameters.AddWithValue("@16", intBESTZMIN)
                                                            .Parameters.AddWithValue("@17", dblMONURL)
                                                            .Parameters.AddWithValue("@18", dblGESURL)
                                                            .Parameters.AddWithValue("@19", dblMONKRA)
                                                            .Parameters.AddWithValue("@20", dblGESKRA)
                                                            .Parameters.AddWithValue("@21", dblMONSON)
                                                            .Parameters.AddWithValue("@22", dblGESSON)
                                                            .Parameters.AddWithValue("@23", dblURLANSPR)
                                                            .Parameters.AddWithValue("@24", dblURLANSPR - dblGESURL)

                                                        End With
                                                    End If
                                                    ' One open, execute and close cycle runs whichever
                                                    ' UPDATE or INSERT was prepared in cm0.
                                                    cDB.conTMP.Open()
                                                    cDB.cm0.ExecuteNonQuery()
                                                    cDB.conTMP.Close()
                                                    cDB.cm0.Dispose()

                                                    'UPDATE für GESARB über alle Tage Beginn
                                                    strPcSQL = "UPDATE ttmpAnwesendMonat SET "
                                                    ' After every day is written, all rows of this
                                                    ' employee get the current totals: running total,
                                                    ' target sum, carry-over, new balance, department
                                                    ' and cost centre. Because this repeats for each
                                                    ' day, the rows end up holding the values as of the
                                                    ' employee's last written day.
                                                    strPcSQL += "ttmpAnwesendMonat.AMGESARB = '" _
                                                                    & funMinutesToTime(CInt(intTOTALMIN), 1) & "', "
                                                    strPcSQL += "ttmpAnwesendMonat.AMSUSOLL = " & intSUSOLL & ", ttmpAnwesendMonat.AMTXSOLL = '"
                                                    strPcSQL += funMinutesToTime(intSUSOLL, 1) & "', "
                                                    strPcSQL += "ttmpAnwesendMonat.AMGESZSAMIN = " & intZKTOSUM & ", "
                                                    strPcSQL += "ttmpAnwesendMonat.AMGESZSATX = '" & funMinutesToTime(intZKTOSUM, 1) & "', "
                                                    ' Only when tPNZKTO is set does the new balance show
                                                    ' carry-over plus this month's results. Otherwise it
                                                    ' is written as 0 and "0:00".
                                                    If cDB.tPNZKTO Then
                                                        strPcSQL += "ttmpAnwesendMonat.AMGESZSNMIN = " & (intZKTOSUM + intMONNEIN) & ", "
                                                        strPcSQL += "ttmpAnwesendMonat.AMGESZSNTX = '" & funMinutesToTime(intZKTOSUM + intMONNEIN, 1) & "', "
                                                    Else
                                                        strPcSQL += "ttmpAnwesendMonat.AMGESZSNMIN = 0, "
                                                        strPcSQL += "ttmpAnwesendMonat.AMGESZSNTX = '0:00', "
                                                    End If
                                                    strPcSQL += "ttmpAnwesendMonat.AMABTLNR = ?, "
                                                    strPcSQL += "ttmpAnwesendMonat.AMABTLTX = ?, "
                                                    strPcSQL += "ttmpAnwesendMonat.AMKSNR = ?, "
                                                    strPcSQL += "ttmpAnwesendMonat.AMKSTX = ? "

                                                    'Demodaten umgehen!
                                                    strPcSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"

                                                    ' Parameters bind in the order of the four SET
                                                    ' placeholders, followed by the WHERE placeholder.
                                                    With cDB.cm0
                                                        .Connection = cDB.conTMP
                                                        .CommandType = System.Data.CommandType.Text
                                                        .CommandText = strPcSQL
                                                        .Parameters.AddWithValue("@1", strBESTZVERG)
                                                        .Parameters.AddWithValue("@2", strBESTZBEZ)
                                                        .Parameters.AddWithValue("@3", strKST)
                                                        .Parameters.AddWithValue("@4", strKSTBEZ)
                                                        .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                                    End With

                                                    cDB.conTMP.Open()
                                                    cDB.cm0.ExecuteNonQuery()
                                                    cDB.conTMP.Close()
                                                    cDB.cm0.Dispose()
                                                    'UPDATE für GESARB über alle Tage Ende

                                                End If

                                                ' Starts the new day: takes its date, clears gross
                                                ' and break minutes and seeds the break total from
                                                ' this row's head pause slots, as for the first
                                                ' punch.
                                                lngVGLDAT = cDB.drBUPF("BKDATUM")
                                                intGESMIN = 0
                                                intGESPAUSE = 0

                                                If (cDB.drBUPF("BKP1TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP1TYP")) = 2 Then
                                                        intGESPAUSE += CInt(cDB.drBUPF("BKP1GES"))
                                                    End If
                                                End If

                                                If (cDB.drBUPF("BKP2TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP2TYP")) = 2 Then
                                                        intGESPAUSE += CInt(cDB.drBUPF("BKP2GES"))
                                                    End If
                                                End If

                                                If (cDB.drBUPF("BKP3TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP3TYP")) = 2 Then
                                                        intGESPAUSE += CInt(cDB.drBUPF("BKP3GES"))
                                                    End If
                                                End If

                                                ' Remark and punch times are cleared so that no pair
                                                ' or remark of the previous day carries into the new
                                                ' one.
                                                strSTEMPFEHL = ""
                                                intARA = 0
                                                intARE = 0
                                                intPAA = 0
                                                intPAE = 0
                                                intDGA = 0
                                                intDGE = 0
                                                intFZA = 0
                                                intFZE = 0
                                                intRPA = 0
                                                intRPE = 0
                                                intMTA = 0
                                                intMTE = 0
                                                intURA = 0
                                                intURE = 0
                                                intUAA = 0
                                                intUAE = 0
                                                intKHA = 0
                                                intKHE = 0
                                                intFTA = 0
                                                intFTE = 0
                                                intUUA = 0
                                                intUUE = 0
                                                intKKA = 0
                                                intKKE = 0

                                                ' blnDATAFOUND is set on an employee's first punch
                                                ' and again here. A run in which no employee has
                                                ' any punches ends
                                                ' with message 6 further down.
                                                blnDATAFOUND = True
                                            End If

                                            ' Each punch key either stores a start time or, as an
                                            ' end key, completes a pair. Work end adds the span
                                            ' from work start, and pause end adds to the break.
                                            ' The ends of training, unpaid leave and child-sick
                                            ' spans subtract from gross minutes. The other keys
                                            ' only store their times, and no total in this method
                                            ' reads them.
                                            Select Case CInt(cDB.drBUPF("BPBSKEY"))
                                                Case 1000 'Arbeitsbeginn
                                                    intARA = cDB.drBUPF("BPZEIT")
                                                Case 2000 'Arbeitsende
                                                    intARE = cDB.drBUPF("BPZEIT")
                                                    ' funDIFFMIN receives the start punch, the end punch
                                                    ' and a text naming the pair, and its result is
                                                    ' added to the day's gross minutes. Several work
                                                    ' pairs on one day add up.
                                                    intGESMIN += funDIFFMIN(intARA, intARE, "Stempelfehler Arbeitszeit ")
                                                Case 1050 'Pause_Ende
                                                    intPAE = cDB.drBUPF("BPZEIT")
                                                    ' A pause pair's result adds to the break total for
                                                    ' the day.
                                                    intGESPAUSE += funDIFFMIN(intPAA, intPAE, "Stempelfehler Pause ")
                                                Case 2050 'Pause_Beginn
                                                    intPAA = cDB.drBUPF("BPZEIT")
                                                Case 2100 'Dienstgang_Beginn
                                                    intDGA = cDB.drBUPF("BPZEIT")
                                                Case 1100 'Dienstgang_Ende
                                                    intDGE = cDB.drBUPF("BPZEIT")
                                                Case 1150 'Fehlzeit_Ende
                                                    intFZA = cDB.drBUPF("BPZEIT")
                                                Case 2150 'Fehlzeit_Beginn
                                                    intFZE = cDB.drBUPF("BPZEIT")
                                                Case 1200 'Rand_Ende
                                                    intRPE = cDB.drBUPF("BPZEIT")
                                                Case 2200 'Rand_Beginn
                                                    intRPA = cDB.drBUPF("BPZEIT")
                                                Case 1250 'Mittag_Ende
                                                    intMTE = cDB.drBUPF("BPZEIT")
                                                Case 2250 'Mittag_Beginn
                                                    intMTA = cDB.drBUPF("BPZEIT")
                                                Case 2300 'Urlaub_Beginn
                                                    intURA = cDB.drBUPF("BPZEIT")
                                                Case 1300 'Urlaub_Ende
                                                    intURE = cDB.drBUPF("BPZEIT")
                                                Case 2350 'Ueberstundenausgleich_Beginn
                                                    intUAA = cDB.drBUPF("BPZEIT")
                                                Case 1350 'Ueberstundenausgleich_Ende
                                                    intUAE = cDB.drBUPF("BPZEIT")
                                                Case 2400  'Krank_Beginn
                                                    intKHA = cDB.drBUPF("BPZEIT")
                                                Case 1400  'Krank_Ende
                                                    intKHE = cDB.drBUPF("BPZEIT")
                                                Case 2450 'Fortbildung_Beginn
                                                    intFTA = cDB.drBUPF("BPZEIT")
                                                Case 1450 'Fortbildung_Ende
                                                    intFTE = cDB.drBUPF("BPZEIT")
                                                    ' The training span between its start and end
                                                    ' punches is subtracted from gross minutes.
                                                    intGESMIN -= funDIFFMIN(intFTA, intFTE, "Stempelfehler Fehlzeit ")
                                                Case 2550 'unbez.U_Beginn
                                                    intUUA = cDB.drBUPF("BPZEIT")
                                                Case 1550 'unbez.U_Ende
                                                    intUUE = cDB.drBUPF("BPZEIT")
                                                    ' Unpaid leave and child-sick spans are subtracted
                                                    ' the same way.
                                                    intGESMIN -= funDIFFMIN(intUUA, intUUE, "Stempelfehler unbez. Urlaub ")
                                                Case 2650 'Kind krank Beginn
                                                    intKKA = cDB.drBUPF("BPZEIT")
                                                Case 1650 'Kind krank Ende
                                                    intKKE = cDB.drBUPF("BPZEIT")
                                                    intGESMIN -= funDIFFMIN(intKKA, intKKE, "Stempelfehler Kind krank ")

                                            End Select
                                            drVGLBUPF = drBUPF
                                        Next

                                        cDB.tBUP_CLOSE_SQL()

                                        'Datensatz letztes Buchung
                                        'file new
                                        If intGESMIN = 0 Then
                                            ' The employee's last day never meets a date change,
                                            ' so it is closed here with the same logic used inside
                                            ' the loop.
                                            If intUAE > intUAA Then
                                                strSTEMPFEHL = "Überstundenausgleich"
                                            End If

                                            If intURE > intURA Then
                                                strSTEMPFEHL = "Urlaub"
                                            End If

                                            If intKHE > intKHA Then
                                                strSTEMPFEHL = "Krankheit"
                                            End If
                                        Else
                                            intTOTALMIN += intGESMIN
                                            intTOTALMIN -= intGESPAUSE
                                        End If

                                        strPcSQL = "SELECT * FROM ttmpAnwesendMonat "
                                        ' Looks up the row for the employee's last booked day.
                                        strPcSQL = strPcSQL & "WHERE ttmpAnwesendMonat.AMJAHR = " & intJAHR & " And ttmpAnwesendMonat.AMMONAT = " & intMONAT
                                        strPcSQL = strPcSQL & " And AMPNNR = '" & cDB.tPNNR & "' AND AMTAG = " & CInt(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)) & ";"
                                        If cDB.tAM_OPEN_SQL = True Then
                                            ' An existing row for the last day is updated with the
                                            ' half-day target and returned pause minutes, as
                                            ' inside the loop.
                                            If cDB.dtAMF.Rows.Count > 0 Then '****************hier keine z.intern (Kind krank)***************
                                                strPcSQL = "UPDATE ttmpAnwesendMonat SET "

                                                If (cDB.drBUPF("BKP1TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP1TYP")) = 2 Then
                                                        intGESPAUSE -= CInt(cDB.drBUPF("BKP1GES"))
                                                        intTOTALMIN += CInt(cDB.drBUPF("BKP1GES"))
                                                    End If
                                                End If

                                                If (cDB.drBUPF("BKP2TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP2TYP")) = 2 Then
                                                        intGESPAUSE -= CInt(cDB.drBUPF("BKP2GES"))
                                                        intTOTALMIN += CInt(cDB.drBUPF("BKP2GES"))
                                                    End If
                                                End If

                                                If (cDB.drBUPF("BKP3TYP") Is System.DBNull.Value) = False Then
                                                    If CInt(cDB.drBUPF("BKP3TYP")) = 2 Then
                                                        intGESPAUSE -= CInt(cDB.drBUPF("BKP3GES"))
                                                        intTOTALMIN += CInt(cDB.drBUPF("BKP3GES"))
                                                    End If
                                                End If

                                                ' Same half-day target as inside the loop: weekly
                                                ' sum / work days / 2.
                                                dblAZTOT = (intZKABMON / cDB.tPNARBTAG / 2) 'umrechnen minuten in stunden
                                                dblAZTOT = funRUNDEN(dblAZTOT, 0)
                                                intBESTZMIN = CInt(dblAZTOT) '********'Berufsstammsoll in std/min für Zeitkonto**************Zk
                                                strPcSQL += "ttmpAnwesendMonat.AMAZMIN = " _
                                                                & intGESMIN - intGESPAUSE & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMZEITKTO = " _
                                                                & intGESMIN - intGESPAUSE - intBESTZMIN & ", "
                                                ' The last day's account result completes intMONNEIN
                                                ' for the new balance.
                                                intMONNEIN += intGESMIN - intGESPAUSE - intBESTZMIN
                                                strPcSQL += "ttmpAnwesendMonat.AMPNNAME = ?, "
                                                strPcSQL += "ttmpAnwesendMonat.AMBEGINN = '" _
                                                                & Microsoft.VisualBasic.Strings.Left(Format(intARA, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARA, "0000"), 2) & "', "
                                                strPcSQL += "ttmpAnwesendMonat.AMPAUSE = " & intGESPAUSE & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMENDE = '" _
                                                                & Microsoft.VisualBasic.Strings.Left(Format(intARE, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARE, "0000"), 2) & "', "
                                                strPcSQL += "ttmpAnwesendMonat.AMARBZEIT = '" _
                                                                & funMinutesToTime(intGESMIN - intGESPAUSE, 1) & "', "
                                                strPcSQL += "ttmpAnwesendMonat.AMGESARB = '" _
                                                                & funMinutesToTime(CInt(intTOTALMIN), 1) & "', "
                                                strPcSQL += "ttmpAnwesendMonat.AMAZSOLL = " _
                                                                & intBESTZMIN & ", "
                                                intSUSOLL += intBESTZMIN
                                                strPcSQL += "ttmpAnwesendMonat.AMMONURL = " _
                                                                & funDEZIPUNKT(dblMONURL) & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMGESURL = " _
                                                                & funDEZIPUNKT(dblGESURL) & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMMONKRA = " _
                                                                & funDEZIPUNKT(dblMONKRA) & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMGESKRA = " _
                                                                & funDEZIPUNKT(dblGESKRA) & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMMONSON = " _
                                                                & funDEZIPUNKT(dblMONSON) & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMGESSON = " _
                                                                & funDEZIPUNKT(dblGESSON) & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMURLANSPR = " _
                                                                & funDEZIPUNKT(dblURLANSPR) & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMURLVERF = " _
                                                                & funDEZIPUNKT(dblURLANSPR - dblGESURL) & " "
                                                strPcSQL = strPcSQL & "WHERE ttmpAnwesendMonat.AMJAHR = " & intJAHR & " And ttmpAnwesendMonat.AMMONAT = " & intMONAT
                                                strPcSQL = strPcSQL & " And AMPNNR = ? AND AMTAG = " & CInt(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)) & ";"
                                                With cDB.cm0
                                                    .Connection = cDB.conTMP
                                                    .CommandType = System.Data.CommandType.Text
                                                    .CommandText = strPcSQL
                                                    .Parameters.AddWithValue("@1", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                                    .Parameters.AddWithValue("@2", cDB.tPNNR)
                                                End With
                                            Else
                                                ' With no row yet for the last day, a full row is
                                                ' inserted using BKTAZ as its target.
                                                strSQLINS = "INSERT INTO ttmpAnwesendMonat ( AMJAHR, AMMONAT, AMMAND, AMSTORT, "
                                                strSQLINS += "AMPNNR, AMPNNAME, AMTAG, AMBEMERK, AMGESARB, "
                                                strSQLINS += "AMAZMIN, AMZEITKTO, AMBEGINN, AMPAUSE, AMENDE, AMARBZEIT, "
                                                strSQLINS += "AMAZSOLL, AMMONURL, AMGESURL, AMMONKRA, "
                                                strSQLINS += "AMGESKRA, AMMONSON, AMGESSON, AMURLANSPR, AMURLVERF ) "
                                                strSQLINS += "Values (@1, @2, @3, @4, @5, @6, @7, @8, @9, @10, @11, @12, @13, @14, @15, @16, @17, @18, @19, @20, @21, @22, @23, @24)"

                                                With cDB.cm0
                                                    .Connection = cDB.conTMP
                                                    .CommandType = System.Data.CommandType.Text
                                                    .CommandText = strSQLINS

                                                    'Berufsstammdaten - Arbeitszeit Tag, Monat, Jahr
                                                    'mindtens kommen direkt von Personalstammdaten creator
                                                    dblAZTAZ = Int(CDbl(cDB.drBUPF("BKTAZ")))
                                                    dblAZRES2 = CInt((CDbl(cDB.drBUPF("BKTAZ")) - dblAZTAZ) * 100)
                                                    intBESTZMIN = (CInt(dblAZTAZ) * 60) + dblAZRES2 '********'Berufsstammsoll in std/min******************************Zeitkonto
                                                    intSUSOLL += intBESTZMIN

                                                    .Parameters.AddWithValue("@1", intJAHR)
                                                    .Parameters.AddWithValue("@2", intMONAT)
                                                    .Parameters.AddWithValue("@3", strPcMANR)
                                                    .Parameters.AddWithValue("@4", strPcSTORT)
                                                    .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                                    .Parameters.AddWithValue("@6", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                                    .Parameters.AddWithValue("@7", CByte(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)))
                                                    .Parameters.AddWithValue("@8", Microsoft.VisualBasic.Strings.Left(strSTEMPFEHL, 50))
                                                    .Parameters.AddWithValue("@9", funMinutesToTime(intTOTALMIN, 1))
                                                    .Parameters.AddWithValue("@10", intGESMIN - intGESPAUSE)
                                                    .Parameters.AddWithValue("@11", intGESMIN - intGESPAUSE - intBESTZMIN)
                                                    intMONNEIN += intGESMIN - intGESPAUSE - intBESTZMIN
                                                    .Parameters.AddWithValue("@12", Microsoft.VisualBasic.Strings.Left(Format(intARA, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARA, "0000"), 2))
                                                    .Parameters.AddWithValue("@13", intGESPAUSE)
                                                    .Parameters.AddWithValue("@14", Microsoft.VisualBasic.Strings.Left(Format(intARE, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARE, "0000"), 2))
                                                    .Parameters.AddWithValue("@15", funMinutesToTime(intGESMIN - intGESPAUSE, 1))
                                                    .Parameters.AddWithValue("@16", intBESTZMIN)
                                                    .Parameters.AddWithValue("@17", dblMONURL)
                                                    .Parameters.AddWithValue("@18", dblGESURL)
                                                    .Parameters.AddWithValue("@19", dblMONKRA)
                                                    .Parameters.AddWithValue("@20", dblGESKRA)
                                                    .Parameters.AddWithValue("@21", dblMONSON)
                                                    .Parameters.AddWithValue("@22", dblGESSON)
                                                    .Parameters.AddWithValue("@23", dblURLANSPR)
                                                    .Parameters.AddWithValue("@24", dblURLANSPR - dblGESURL)
                                                End With
                                            End If
                                            cDB.conTMP.Open()
                                            cDB.cm0.ExecuteNonQuery()
                                            cDB.conTMP.Close()
                                            cDB.cm0.Dispose()

                                            'UPDATE für GESARB über alle Tage Beginn
                                            strPcSQL = "UPDATE ttmpAnwesendMonat SET "
                                            ' Final employee-wide totals, which now include the
                                            ' employee's last day.
                                            strPcSQL += "ttmpAnwesendMonat.AMGESARB = '" _
                                                            & funMinutesToTime(CInt(intTOTALMIN), 1) & "', "
                                            strPcSQL += "ttmpAnwesendMonat.AMSUSOLL = " & intSUSOLL & ", ttmpAnwesendMonat.AMTXSOLL = '"
                                            strPcSQL += funMinutesToTime(intSUSOLL, 1) & "', "
                                            strPcSQL += "ttmpAnwesendMonat.AMGESZSAMIN = " & intZKTOSUM & ", "
                                            strPcSQL += "ttmpAnwesendMonat.AMGESZSATX = '" & funMinutesToTime(intZKTOSUM, 1) & "', "
                                            ' The new balance is shown only for employees with
                                            ' tPNZKTO set.
                                            If cDB.tPNZKTO Then
                                                strPcSQL += "ttmpAnwesendMonat.AMGESZSNMIN = " & (intZKTOSUM + intMONNEIN) & ", "
                                                strPcSQL += "ttmpAnwesendMonat.AMGESZSNTX = '" & funMinutesToTime(intZKTOSUM + intMONNEIN, 1) & "', "
                                            Else
                                                strPcSQL += "ttmpAnwesendMonat.AMGESZSNMIN = 0, "
                                                strPcSQL += "ttmpAnwesendMonat.AMGESZSNTX = '0:00', "
                                            End If
                                            strPcSQL += "ttmpAnwesendMonat.AMABTLNR = ?, "
                                            strPcSQL += "ttmpAnwesendMonat.AMABTLTX = ?, "
                                            strPcSQL += "ttmpAnwesendMonat.AMKSNR = ?, "
                                            strPcSQL += "ttmpAnwesendMonat.AMKSTX = ? "

                                            'Demodaten umgehen!
                                            strPcSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"

                                            ' Department, cost centre and personnel number bind in
                                            ' placeholder order.
                                            With cDB.cm0
                                                .Connection = cDB.conTMP
                                                .CommandType = System.Data.CommandType.Text
                                                .CommandText = strPcSQL
                                                .Parameters.AddWithValue("@1", strBESTZVERG)
                                                .Parameters.AddWithValue("@2", strBESTZBEZ)
                                                .Parameters.AddWithValue("@3", strKST)
                                                .Parameters.AddWithValue("@4", strKSTBEZ)
                                                .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                            End With

                                            cDB.conTMP.Open()
                                            cDB.cm0.ExecuteNonQuery()
                                            cDB.conTMP.Close()
                                            cDB.cm0.Dispose()
                                            'UPDATE für GESARB über alle Tage Ende
                                        End If
                                        lngVGLDAT = 0
                                        intGESMIN = 0
                                        intGESPAUSE = 0
                                    End If
                                End If
                            Next

                            ' All employees are done, so both progress bars are set back to empty.
                            prb01.Maximum = 0
                            prb01.Value = 0
                            prb02.Maximum = 0
                            prb02.Value = 0
                            intTOTALMIN += intGESMIN
                            intTOTALMIN -= intGESPAUSE

                            'AMGESARB - Gesamtsumme Einträge in letzten Zeitsatz setzen
                            'Datensatz letztes Buchung
                            'Fügt Datensatz ein
                            strPcSQL = "SELECT * FROM ttmpAnwesendMonat "
                            ' Revisits a day still left open in lngVGLDAT, using tPNNR
                            ' and lngVGLDAT as the loops left them and drBUPF as the last punch
                            ' read; each employee's own last day is written inside the loop.
                            strPcSQL = strPcSQL & "WHERE ttmpAnwesendMonat.AMJAHR = " & intJAHR & " And ttmpAnwesendMonat.AMMONAT = " & intMONAT
                            strPcSQL = strPcSQL & " And AMPNNR = '" & cDB.tPNNR & "' AND AMTAG = " & CInt(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)) & ";"
                            If lngVGLDAT <> 0 AndAlso cDB.tAM_OPEN_SQL = True Then
                                If cDB.dtAMF.Rows.Count > 0 Then
                                    strPcSQL = "UPDATE ttmpAnwesendMonat SET "

                                    intBESTZMIN = 0
                                    ' The found row is kept in cDB.drAMF so its remark can be
                                    ' checked.
                                    cDB.drAMF = cDB.dtAMF.Rows(0)

                                    ' A "1/2 Urlaubstag" row gets the half-day target and has its
                                    ' head pause minutes given back. Any other remark uses BKTAZ
                                    ' as the target.
                                    If cDB.drAMF("AMBEMERK").ToString = "1/2 Urlaubstag" Then
                                        If (cDB.drBUPF("BKP1TYP") Is System.DBNull.Value) = False Then
                                            If CInt(cDB.drBUPF("BKP1TYP")) = 2 Then
                                                intGESPAUSE -= CInt(cDB.drBUPF("BKP1GES"))
                                                intTOTALMIN += CInt(cDB.drBUPF("BKP1GES"))
                                            End If
                                        End If

                                        If (cDB.drBUPF("BKP2TYP") Is System.DBNull.Value) = False Then
                                            If CInt(cDB.drBUPF("BKP2TYP")) = 2 Then
                                                intGESPAUSE -= CInt(cDB.drBUPF("BKP2GES"))
                                                intTOTALMIN += CInt(cDB.drBUPF("BKP2GES"))
                                            End If
                                        End If

                                        If (cDB.drBUPF("BKP3TYP") Is System.DBNull.Value) = False Then
                                            If CInt(cDB.drBUPF("BKP3TYP")) = 2 Then
                                                intGESPAUSE -= CInt(cDB.drBUPF("BKP3GES"))
                                                intTOTALMIN += CInt(cDB.drBUPF("BKP3GES"))
                                            End If
                                        End If

                                        ' Example: a weekly sum of 2400 and 5 work days give a
                                        ' target of 240 minutes.
                                        dblAZTOT = (intZKABMON / cDB.tPNARBTAG / 2) 'umrechnen minuten in stunden
                                        dblAZTOT = funRUNDEN(dblAZTOT, 0)
                                        intBESTZMIN = CInt(dblAZTOT)
                                    Else
                                        'mindtens kommen direkt von Personalstammdaten creator
                                        dblAZTAZ = Int(CDbl(cDB.drBUPF("BKTAZ")))
                                        ' Hours.minutes split of BKTAZ, e.g. 7.30 gives 450
                                        ' minutes.
                                        dblAZRES2 = CInt((CDbl(cDB.drBUPF("BKTAZ")) - dblAZTAZ) * 100)
                                        intBESTZMIN = (CInt(dblAZTAZ) * 60) + dblAZRES2
                                    End If

                                    ' Net minutes and the account result use the target chosen
                                    ' just above.
                                    strPcSQL += "ttmpAnwesendMonat.AMAZMIN = " _
                                                    & intGESMIN - intGESPAUSE & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMZEITKTO = " _
                                                    & intGESMIN - intGESPAUSE - intBESTZMIN & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMPNNAME = ?, "
                                    strPcSQL += "ttmpAnwesendMonat.AMBEGINN = '" _
                                                    & Microsoft.VisualBasic.Strings.Left(Format(intARA, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARA, "0000"), 2) & "', "
                                    strPcSQL += "ttmpAnwesendMonat.AMPAUSE = " & intGESPAUSE & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMENDE = '" _
                                                    & Microsoft.VisualBasic.Strings.Left(Format(intARE, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARE, "0000"), 2) & "', "
                                    strPcSQL += "ttmpAnwesendMonat.AMARBZEIT = '" _
                                                    & funMinutesToTime(intGESMIN - intGESPAUSE, 1) & "', "
                                    strPcSQL += "ttmpAnwesendMonat.AMGESARB = '" _
                                                    & funMinutesToTime(CInt(intTOTALMIN), 1) & "', "
                                    strPcSQL += "ttmpAnwesendMonat.AMAZSOLL = " _
                                                    & intBESTZMIN & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMMONURL = " _
                                                    & funDEZIPUNKT(dblMONURL) & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMGESURL = " _
                                                    & funDEZIPUNKT(dblGESURL) & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMMONKRA = " _
                                                    & funDEZIPUNKT(dblMONKRA) & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMGESKRA = " _
                                                    & funDEZIPUNKT(dblGESKRA) & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMMONSON = " _
                                                    & funDEZIPUNKT(dblMONSON) & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMGESSON = " _
                                                    & funDEZIPUNKT(dblGESSON) & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMURLANSPR = " _
                                                    & funDEZIPUNKT(dblURLANSPR) & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMURLVERF = " _
                                                    & funDEZIPUNKT(dblURLANSPR - dblGESURL) & " "
                                    strPcSQL = strPcSQL & "WHERE ttmpAnwesendMonat.AMJAHR = " & intJAHR & " And ttmpAnwesendMonat.AMMONAT = " & intMONAT
                                    strPcSQL = strPcSQL & " And AMPNNR = ? AND AMTAG = " & CInt(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)) & ";"
                                    With cDB.cm0
                                        .Connection = cDB.conTMP
                                        .CommandType = System.Data.CommandType.Text
                                        .CommandText = strPcSQL
                                        .Parameters.AddWithValue("@1", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                        .Parameters.AddWithValue("@2", cDB.tPNNR)
                                    End With
                                Else
                                    ' With no row found, the day is inserted as a full row with
                                    ' BKTAZ as its target.
                                    strSQLINS = "INSERT INTO ttmpAnwesendMonat ( AMJAHR, AMMONAT, AMMAND, AMSTORT, "
                                    strSQLINS += "AMPNNR, AMPNNAME, AMTAG, AMBEMERK, AMGESARB, "
                                    strSQLINS += "AMAZMIN, AMZEITKTO, AMBEGINN, AMPAUSE, AMENDE, AMARBZEIT, "
                                    strSQLINS += "AMAZSOLL, AMMONURL, AMGESURL, AMMONKRA, "
                                    strSQLINS += "AMGESKRA, AMMONSON, AMGESSON, AMURLANSPR, AMURLVERF ) "
                                    strSQLINS += "Values (@1, @2, @3, @4, @5, @6, @7, @8, @9, @10, @11, @12, @13, @14, @15, @16, @17, @18, @19, @20, @21, @22, @23, @24)"

                                    With cDB.cm0
                                        .Connection = cDB.conTMP
                                        .CommandType = System.Data.CommandType.Text
                                        .CommandText = strSQLINS

                                        'Berufsstammdaten - Arbeitszeit Tag, Monat, Jahr
                                        'mindtens kommen direkt von Personalstammdaten creator
                                        dblAZTAZ = Int(CDbl(cDB.drBUPF("BKTAZ")))
                                        dblAZRES2 = CInt((CDbl(cDB.drBUPF("BKTAZ")) - dblAZTAZ) * 100)
                                        intBESTZMIN = (CInt(dblAZTAZ) * 60) + dblAZRES2

                                        .Parameters.AddWithValue("@1", intJAHR)
                                        .Parameters.AddWithValue("@2", intMONAT)
                                        .Parameters.AddWithValue("@3", strPcMANR)
                                        .Parameters.AddWithValue("@4", strPcSTORT)
                                        .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                        .Parameters.AddWithValue("@6", cDB.tPNNACH & ", " & cDB.tPNVOR)
                                        .Parameters.AddWithValue("@7", CByte(Microsoft.VisualBasic.Strings.Right(lngVGLDAT, 2)))
                                        .Parameters.AddWithValue("@8", Microsoft.VisualBasic.Strings.Left(strSTEMPFEHL, 50))
                                        .Parameters.AddWithValue("@9", funMinutesToTime(intTOTALMIN, 1))
                                        .Parameters.AddWithValue("@10", intGESMIN - intGESPAUSE)
                                        .Parameters.AddWithValue("@11", intGESMIN - intGESPAUSE - intBESTZMIN)
                                        .Parameters.AddWithValue("@12", Microsoft.VisualBasic.Strings.Left(Format(intARA, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARA, "0000"), 2))
                                        .Parameters.AddWithValue("@13", intGESPAUSE)
                                        .Parameters.AddWithValue("@14", Microsoft.VisualBasic.Strings.Left(Format(intARE, "0000"), 2) & ":" & Microsoft.VisualBasic.Strings.Right(Format(intARE, "0000"), 2))
                                        .Parameters.AddWithValue("@15", funMinutesToTime(intGESMIN - intGESPAUSE, 1))
                                        .Parameters.AddWithValue("@16", intBESTZMIN)
                                        .Parameters.AddWithValue("@17", dblMONURL)
                                        .Parameters.AddWithValue("@18", dblGESURL)
                                        .Parameters.AddWithValue("@19", dblMONKRA)
                                        .Parameters.AddWithValue("@20", dblGESKRA)
                                        .Parameters.AddWithValue("@21", dblMONSON)
                                        .Parameters.AddWithValue("@22", dblGESSON)
                                        .Parameters.AddWithValue("@23", dblURLANSPR)
                                        .Parameters.AddWithValue("@24", dblURLANSPR - dblGESURL)
                                    End With
                                End If

                                ' Runs whichever UPDATE or INSERT was prepared for this final day.
                                cDB.conTMP.Open()
                                cDB.cm0.ExecuteNonQuery()
                                cDB.conTMP.Close()
                                cDB.cm0.Dispose()

                                'UPDATE für GESARB über alle Tage Beginn
                                strPcSQL = "UPDATE ttmpAnwesendMonat SET "
                                ' Stamps the totals once more onto every row of that employee.
                                strPcSQL += "ttmpAnwesendMonat.AMGESARB = '" _
                                                & funMinutesToTime(CInt(intTOTALMIN), 1) & "', "
                                strPcSQL += "ttmpAnwesendMonat.AMSUSOLL = " & intSUSOLL & ", ttmpAnwesendMonat.AMTXSOLL = '"
                                strPcSQL += funMinutesToTime(intSUSOLL, 1) & "', "
                                strPcSQL += "ttmpAnwesendMonat.AMGESZSAMIN = " & intZKTOSUM & ", "
                                strPcSQL += "ttmpAnwesendMonat.AMGESZSATX = '" & funMinutesToTime(intZKTOSUM, 1) & "', "
                                If cDB.tPNZKTO Then
                                    strPcSQL += "ttmpAnwesendMonat.AMGESZSNMIN = " & (intZKTOSUM + intMONNEIN) & ", "
                                    strPcSQL += "ttmpAnwesendMonat.AMGESZSNTX = '" & funMinutesToTime(intZKTOSUM + intMONNEIN, 1) & "', "
                                Else
                                    strPcSQL += "ttmpAnwesendMonat.AMGESZSNMIN = 0, "
                                    strPcSQL += "ttmpAnwesendMonat.AMGESZSNTX = '0:00', "
                                End If
                                strPcSQL += "ttmpAnwesendMonat.AMABTLNR = ?, "
                                strPcSQL += "ttmpAnwesendMonat.AMABTLTX = ?, "
                                strPcSQL += "ttmpAnwesendMonat.AMKSNR = ?, "
                                strPcSQL += "ttmpAnwesendMonat.AMKSTX = ? "

                                'Demodaten umgehen!
                                strPcSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"

                                ' Department, cost centre and personnel number again bind in
                                ' placeholder order.
                                With cDB.cm0
                                    .Connection = cDB.conTMP
                                    .CommandType = System.Data.CommandType.Text
                                    .CommandText = strPcSQL
                                    .Parameters.AddWithValue("@1", strBESTZVERG)
                                    .Parameters.AddWithValue("@2", strBESTZBEZ)
                                    .Parameters.AddWithValue("@3", strKST)
                                    .Parameters.AddWithValue("@4", strKSTBEZ)
                                    .Parameters.AddWithValue("@5", CStr(cDB.drBUKF("BKPNNR")))
                                End With

                                cDB.conTMP.Open()
                                cDB.cm0.ExecuteNonQuery()
                                cDB.conTMP.Close()
                                cDB.cm0.Dispose()
                                'UPDATE für GESARB über alle Tage Ende
                            End If

                            ' Resets the day and punch accumulators after the final write.
                            lngVGLDAT = 0
                            intGESMIN = 0
                            intGESPAUSE = 0
                            intMONNEIN = 0
                            intSUSOLL = 0

                            intARA = 0
                            intARE = 0
                            intPAA = 0
                            intPAE = 0
                            intDGA = 0
                            intDGE = 0
                            intFZA = 0
                            intFZE = 0
                            intRPA = 0
                            intRPE = 0
                            intMTA = 0
                            intMTE = 0
                            intURA = 0
                            intURE = 0
                            intUAA = 0
                            intUAE = 0
                            intKHA = 0
                            intKHE = 0
                            intFTA = 0
                            intFTE = 0
                            intUUA = 0
                            intUUE = 0
                            intKKA = 0
                            intKKE = 0
                        End If
                    End If

                    ' tAM_CLOSE runs only when tAM_UPDATE returns True. This check sits inside the
                    ' booking and holiday branches, so it runs even when tAM_OPEN failed.
                    If cDB.tAM_UPDATE = True Then
                        cDB.tAM_CLOSE()
                    End If
                End If
            End If

            ' Reached when no employee had any punches. It shows message 6 and skips the
            ' report preparation, leaving whatever rows were written in ttmpAnwesendMonat.
            If blnDATAFOUND = False Then
                If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                    strPcERRTXT = "Keine übereinstimmende Datensätze gefunden!"
                    MessageBox.Show(strPcERRTXT, "QUISY Time Error",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                Exit Sub
            End If

            bolPcREPDESIGN = False
            ' The report opens in design mode only when intPcDEV is 1 and chkDEV is checked; that
            ' case is logged through funPROTOKOLL.
            If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
                bolPcREPDESIGN = True
                strPcERRTXT = "+ + +   Report 40200 im Designmodus geöffnet.   + + +"
                cMES.funPROTOKOLL(strPcERRTXT)
            End If

            ' The cmEPF, daEPF and dtEPF objects of cDB are disposed and dtEPF is cleared before
            ' the report rows are read.
            cDB.cmEPF.Dispose()
            cDB.daEPF.Dispose()
            cDB.dtEPF.Clear()
            cDB.dtEPF.Dispose()

            'SQL-Satz Report
            strPcSQL = "SELECT ttmpAnwesendMonat.AMLFDNR, ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMPNNAME, ttmpAnwesendMonat.AMTAG, ttmpAnwesendMonat.AMBEGINN, "
            strPcSQL += "ttmpAnwesendMonat.AMPAUSE, ttmpAnwesendMonat.AMENDE, ttmpAnwesendMonat.AMARBZEIT, "
            strPcSQL += "ttmpAnwesendMonat.AMFEHLT, ttmpAnwesendMonat.AMBEMERK, ttmpAnwesendMonat.AMGESARB "
            strPcSQL += "FROM ttmpAnwesendMonat "
            strPcSQL += "ORDER BY ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMTAG;"

            'leere Gesamtarbeitszeit mit dem vorherigen Wert auffüllen
            Dim strARBZEIT As String = "00:00"

            ' Rows whose AMGESARB is NULL or "00:00" receive the last other value seen before
            ' them, so each day shows the cumulative worked time up to that day. strARBZEIT starts
            ' at "00:00" once for the whole table, and rows before any booked day keep "00:00".
            With cDB
                If .tAM_OPEN_SQL() = True Then
                    For Each drAMF As System.Data.DataRow In .dtAMF.Rows
                        .drAMF = drAMF
                        'wenn nicht 0 oder leer
                        If (.drAMF("AMGESARB") Is System.DBNull.Value) = False And .drAMF("AMGESARB").ToString <> "00:00" Then
                            ' A real running total becomes the value carried forward.
                            strARBZEIT = .drAMF("AMGESARB").ToString
                        Else
                            ' An empty or zero total is overwritten in the DataRow, which marks
                            ' that row as Modified.
                            .drAMF("AMGESARB") = strARBZEIT
                        End If
                    Next

                    ' Saving through tAMF_UPDATE runs only when at least one row of dtAMF
                    ' was changed in the loop.
                    If .dtAMF.GetChanges(DataRowState.Modified) IsNot Nothing Then
                        .tAMF_UPDATE()
                    End If

                    .tAM_CLOSE_SQL()
                End If
            End With

            'Label & Cursor
            strBUG = ""
            ' strBUG is cleared here; the Catch appends it to the error text.
            Label3.Text = strBUG
            Label3.Refresh()
            Cursor.Current = Cursors.Default

            'Hinweisfenster ausgeben
            lblSTATUS.Visible = True
            ' As the last steps of a completed run, lblSTATUS is shown and Timer1 is enabled.
            Timer1.Enabled = True


        Catch ex As Exception
            ' The error text combines the exception message, the last 50 characters of the stack
            ' trace (twice) and strBUG.
            strPcERRMES = ex.Message & vbLf & "Reason: " _
                        & Microsoft.VisualBasic.Strings.Right(ex.StackTrace, 50) & vbLf _
                        & " Source: " & Microsoft.VisualBasic.Strings.Right(ex.StackTrace, 50) _
                        & "/" & strBUG
            ' Asks showMesForm for message 2; only if that returns False is strPcERRMES shown in a
            ' MessageBox.
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Fehler beim Erstellen Arbeitsdatei: " _
                            & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error",
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            If cDB.conTMP.State <> System.Data.ConnectionState.Closed Then
                cDB.conTMP.Close()
            End If
            ' The cursor is reset on the error path as on the success path.
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region  'Procedure - BUTTON CLICK

End Class
