Partial Public Class frm40400_Monatsabschluss
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Result of the last funDIFFMIN call. It is reset to 0 at the start of every call.
    ''' </summary>
    Private intMIN As Integer
    ''' <summary>
    ''' Start time as an "HH:mm" string, built by funDIFFMIN and passed to funTimeDiff.
    ''' </summary>
    Private strZEIT1 As String
    Private strZEIT2 As String
    ''' <summary>
    ''' Error text that grows with every failed funDIFFMIN call. Nothing here clears it, so it holds
    ''' the messages of all calls until other code resets it.
    ''' </summary>
    Private strSTEMPFEHL As String

    Friend WithEvents lblSTATUS As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Runs the year-end closing. It checks permission and confirmation, then goes through every
    ''' employee of the current client and site. For each one it rewrites the remaining vacation
    ''' days and, if the employee has a working-time account, the carried-forward balance. All rows
    ''' are written back to the database in one update at the end.
    ''' </summary>
    Private Sub BUTH05_Click(sender As System.Object, e As System.EventArgs) Handles BUTH05.Click

        ' lngPcOBJNR is set before the permission check so that cDB and cMES know which form is
        ' asking. On denial it is set back to 10100 before leaving.
        lngPcOBJNR = 40400 'Monatsabschluss
        ' The run stops here only when tAC_READ succeeds and tACOFF is False. The fallback text is
        ' shown only if showMesForm returns False.
        If cDB.tAC_READ Then
            If cDB.tACOFF = False Then
                If cMES.showMesForm(100, 1, "DE") = False Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100 'zurück ins MANU
                Exit Sub
            End If
        End If

        ' The prompt's buttons map to DialogResult, so Yes converts to 6. Any other answer,
        ' including the default No button, leaves before any data is read or changed.
        If Not cMES.showMesForm(40400, 11, "DE") Then
            strPcERRTXT = "ACHTUNG! Der Jahresabschluss kann NICHT wiederholt werden. Soll der Jahresabschluss jetzt ausgeführt werden?"
            intRESP = CInt(MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2))
        End If
        If intRESP <> vbYes Then
            Exit Sub
        End If

        ' Loads every employee of the current client (strPcMANR) and site (strPcSTORT), ordered by
        ' PNNR. The ? placeholders are positional OleDb parameters and are filled in the order of
        ' the object array given to CRECOMM.
        strPcSQL = "SELECT tblPersonal.PNID, tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNNR, tblPersonal.PNZKABDAT, tblPersonal.PNZKSALDO, "
        strPcSQL += "tblPersonal.PNZKTO, tblPersonal.PNZKANF, tblPersonal.PNZMNR, tblPersonal.PNURLTAGE, tblPersonal.PNURLANF, tblPersonal.PNRESTURL, "
        strPcSQL += "tblPersonal.PNUEAUS01, tblPersonal.PNUEAUS02, tblPersonal.PNUEAUS03, tblPersonal.PNUEAUS04, tblPersonal.PNUEAUS05, tblPersonal.PNUEAUS06, "
        strPcSQL += "tblPersonal.PNUEAUS07, tblPersonal.PNUEAUS08, tblPersonal.PNUEAUS09, tblPersonal.PNUEAUS10, tblPersonal.PNUEAUS11, tblPersonal.PNUEAUS12 "
        strPcSQL += "FROM tblPersonal "
        strPcSQL += "WHERE (((tblPersonal.PNMANR)=?) And ((tblPersonal.PNSTORT)=?)) "
        strPcSQL += "ORDER BY tblPersonal.PNNR;"

        Dim dblUABTRAG As Double = 0.0
        Dim dblUANSP As Double = 0.0
        ' The month and year come from the combo boxes as text, and CInt throws if either is empty
        ' or not a number. intSELMONAT is read again later as intENDMONAT.
        Dim intSELMONAT As Integer = CInt(cbxMONAT.Text)
        Dim intSELJAHR As Integer = CInt(cbxJAHR.Text)
        Dim intURLAB As Integer
        Dim intURLANF As Integer
        Dim dblURLANSP As Double = 0.0
        Dim intZKTO As Integer = 0
        Dim intABMONAT As Integer
        Dim intABJAHR As Integer
        Dim intENDMONAT As Integer
        Dim intENDJAHR As Integer

        Dim cmd As New OleDb.OleDbCommand
        Dim adapt As New OleDb.OleDbDataAdapter
        Dim dtblNEW As New DataTable
        Dim drwROW As DataRow

        With cDB

            ' The table is closed before cmPN is swapped and then filled from it, so dtPN holds the
            ' rows of this query (this client and site only; tPN_OPEN would read the whole table).
            ' .drPN is then used as the loop variable, so every cDB member that reads drPN sees the
            ' current employee.
            .tPN_CLOSE()
            .cmPN = .CRECOMM(strPcSQL, New Object() {strPcMANR, strPcSTORT})
            .daPN.SelectCommand = .cmPN
            .daPN.Fill(.dtPN)

            'Beachte Urlaub einfügen
            If .dtPN.Rows.Count > 0 Then
                ' PNURLANF must be text whose first six characters are a year and a month
                ' (yyyymm). Substring throws on shorter values, and CInt throws on non-digits.
                For Each .drPN In .dtPN.Rows

                    ' Basis Jahr
                    intURLAB = CInt(.drPN("PNURLANF").ToString.Substring(0, 4))

                    ' Monat des Eintrittes
                    intURLANF = CInt(.drPN("PNURLANF").ToString.Substring(4, 2))

                    ' Urlaubsanspruch ermitteln
                    intMONAT = 12
                    ' Months of entitlement default to 12. In the year the employee starts, it
                    ' becomes 13 minus the start month, so March gives 10. A June start gives 6
                    ' rather than 7.
                    If intSELJAHR = CInt(intURLAB) Then
                        'Mitarbeiter hat in diesem Jahr eingetreten
                        If intURLANF = 6 Then
                            intMONAT = 6
                        Else
                            intMONAT = 13 - CInt(intURLANF)
                        End If
                    End If

                    ' The annual days are spread over 12 months and scaled by the months counted.
                    ' VB's / divides as floating point, so 30 days with a March start gives 30 /
                    ' 12 * 10 = 25.0.
                    dblURLANSP = (CInt(.drPN("PNURLTAGE")) / 12) * intMONAT
                    dblUANSP = 0

                    'Monatsabschluss nach bereits verrechnetem Urlaub scannen
                    dtblNEW.Clear()
                    strPcSQL = "SELECT Sum(tblMonatsabschluss.MOURLTG) AS SUMURLTG "
                    strPcSQL += "From tblMonatsabschluss "
                    strPcSQL += "WHERE (((tblMonatsabschluss.MOMANR)=?) AND ((tblMonatsabschluss.MOSTORT)=?) AND "
                    strPcSQL += "((tblMonatsabschluss.MOPNNR)=?) AND ((tblMonatsabschluss.MOJAHR)=?));"
                    ' Sums the vacation days already booked in the monthly closings for this
                    ' employee and the year in intJAHR. A year without closings yields one row
                    ' with a DBNull sum, which is skipped, so dblUANSP stays 0.
                    cmd = cDB.CRECOMM(strPcSQL, New Object() {strPcMANR, strPcSTORT, .drPN("PNNR").ToString, intJAHR})
                    adapt.SelectCommand = cmd
                    adapt.Fill(dtblNEW)
                    For Each drwROW In dtblNEW.Rows
                        If Not drwROW("SUMURLTG") Is DBNull.Value Then
                            dblUANSP = dblUANSP + CDbl(drwROW("SUMURLTG"))
                        End If
                    Next
                    cmd.Dispose()
                    adapt.Dispose()
                    dtblNEW.Clear()
                    dtblNEW.Dispose()

                    ' New remaining vacation = old remainder + this year's entitlement − days
                    ' taken. For example, 3 + 25 − 20 = 8. The result is stored back in PNRESTURL
                    ' for the coming year.
                    dblUABTRAG = (CDbl(.drPN("PNRESTURL")) + dblURLANSP) - dblUANSP
                    .drPN("PNRESTURL") = dblUABTRAG

                    ' The working-time account carry-forward runs only for employees whose PNZKTO
                    ' flag is true. For everyone else, only the vacation remainder changes.
                    If CBool(.drPN("PNZKTO")) Then
                        intPNZKVORTRAG = CInt(.drPN("PNZKANF"))

                        ' Basis Jahr
                        intABJAHR = CInt(.drPN("PNZKABDAT").ToString.Substring(0, 4))

                        ' Monat des Eintrittes
                        intABMONAT = CInt(.drPN("PNZKABDAT").ToString.Substring(4, 2))

                        ' Auswertungmonat
                        intENDMONAT = CInt(cbxMONAT.Text)
                        intENDJAHR = CInt(cbxJAHR.Text)

                        ' If the account started in an earlier year, the whole year from January
                        ' is counted. If it started in the selected year, counting begins at its
                        ' start month. For example, a start of 201907 closed in 2020 counts months
                        ' 1 to 12, while 202007 counts 7 to 12.
                        If intABJAHR < intENDJAHR Then
                            intABMONAT = 1
                        End If

                        ' Missing monthly payouts are set to 0 first, because CDbl on a DBNull
                        ' value throws. These zeros also go into the row that is saved.
                        If .drPN("PNUEAUS01") Is DBNull.Value Then
                            .drPN("PNUEAUS01") = 0
                        End If
                        If .drPN("PNUEAUS02") Is DBNull.Value Then
                            .drPN("PNUEAUS02") = 0
                        End If
                        If .drPN("PNUEAUS03") Is DBNull.Value Then
                            .drPN("PNUEAUS03") = 0
                        End If
                        If .drPN("PNUEAUS04") Is DBNull.Value Then
                            .drPN("PNUEAUS04") = 0
                        End If
                        If .drPN("PNUEAUS05") Is DBNull.Value Then
                            .drPN("PNUEAUS05") = 0
                        End If
                        If .drPN("PNUEAUS06") Is DBNull.Value Then
                            .drPN("PNUEAUS06") = 0
                        End If
                        If .drPN("PNUEAUS07") Is DBNull.Value Then
                            .drPN("PNUEAUS07") = 0
                        End If
                        If .drPN("PNUEAUS08") Is DBNull.Value Then
                            .drPN("PNUEAUS08") = 0
                        End If
                        If .drPN("PNUEAUS09") Is DBNull.Value Then
                            .drPN("PNUEAUS09") = 0
                        End If
                        If .drPN("PNUEAUS10") Is DBNull.Value Then
                            .drPN("PNUEAUS10") = 0
                        End If
                        If .drPN("PNUEAUS11") Is DBNull.Value Then
                            .drPN("PNUEAUS11") = 0
                        End If
                        If .drPN("PNUEAUS12") Is DBNull.Value Then
                            .drPN("PNUEAUS12") = 0
                        End If
                        ' Each monthly payout from intABMONAT through the selected month is
                        ' converted by funDezToMinute and subtracted from the running minute
                        ' balance. For example, a payout of 2.5 subtracts 150 if funDezToMinute
                        ' returns minutes for decimal hours. If the start month is after the end
                        ' month, the loop runs zero times.
                        For n = intABMONAT To intENDMONAT
                            Select Case n
                                Case 1 'Januar
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS01")))
                                Case 2
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS02")))
                                Case 3
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS03")))
                                Case 4
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS04")))
                                Case 5
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS05")))
                                Case 6 'Juni
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS06")))
                                Case 7
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS07")))
                                Case 8
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS08")))
                                Case 9
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS09")))
                                Case 10
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS10")))
                                Case 11
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS11")))
                                Case 12 'Dezember
                                    intPNZKVORTRAG -= funDezToMinute(CDbl(.drPN("PNUEAUS12")))
                            End Select
                        Next

                        intZKTO = 0
                        dtblNEW.Clear()
                        strPcSQL = "SELECT Sum(tblMonatsabschluss.MOKTOAZ) AS SUMZKTO "
                        strPcSQL += "From tblMonatsabschluss "
                        strPcSQL += "WHERE (((tblMonatsabschluss.MOMANR)=?) AND ((tblMonatsabschluss.MOSTORT)=?) AND "
                        strPcSQL += "((tblMonatsabschluss.MOPNNR)=?) AND ((tblMonatsabschluss.MOJAHR)=?) AND ((tblMonatsabschluss.MOMONAT) Between ? and ?));"
                        ' Adds the account postings (MOKTOAZ) from the monthly closings for the
                        ' same month range. The carried-forward start value becomes the opening
                        ' balance, minus payouts, plus postings. For example, 600 − 150 + 420 =
                        ' 870 minutes.
                        cmd = cDB.CRECOMM(strPcSQL, New Object() {strPcMANR, strPcSTORT, .drPN("PNNR").ToString, intJAHR, intABMONAT, intENDMONAT})
                        adapt.SelectCommand = cmd
                        adapt.Fill(dtblNEW)
                        For Each drwROW In dtblNEW.Rows
                            If Not drwROW("SUMZKTO") Is DBNull.Value Then
                                intZKTO += CInt(drwROW("SUMZKTO"))
                            End If
                        Next
                        cmd.Dispose()
                        adapt.Dispose()
                        dtblNEW.Clear()
                        dtblNEW.Dispose()

                        'Saldo übertrag --> B03C Eigene Rechnung Stunden!!!
                        .drPN("PNZKANF") = intPNZKVORTRAG + intZKTO
                        ' After the carry-forward is stored in PNZKANF, the running balance and
                        ' all twelve monthly payouts are cleared, so the new year starts with only
                        ' the opening value. Because of this the closing cannot be repeated: a
                        ' second run would start from the already carried-forward balance.
                        .drPN("PNZKSALDO") = 0
                        .drPN("PNUEAUS01") = 0
                        .drPN("PNUEAUS02") = 0
                        .drPN("PNUEAUS03") = 0
                        .drPN("PNUEAUS04") = 0
                        .drPN("PNUEAUS05") = 0
                        .drPN("PNUEAUS06") = 0
                        .drPN("PNUEAUS07") = 0
                        .drPN("PNUEAUS08") = 0
                        .drPN("PNUEAUS09") = 0
                        .drPN("PNUEAUS10") = 0
                        .drPN("PNUEAUS11") = 0
                        .drPN("PNUEAUS12") = 0
                    End If
                Next

                ' A single update writes all changed employee rows. Nothing is saved if the loop
                ' throws before reaching this line.
                .tPN_UPDATE()
            End If

        End With

        ' This confirmation appears even when no employee matched the query.
        strPcERRTXT = "Der Jahresabschluss wurde durchgeführt."
        intRESP = CInt(MessageBox.Show(strPcERRTXT, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Information))
    End Sub

    ''' <summary>
    ''' Writes the payroll import text file. The file has a parameter block, then record-type
    ''' descriptions (types 1 to 5), then one line per record. Each record line starts with its type
    ''' number and gives fields in the declared order, separated by semicolons. Text values are
    ''' wrapped in single quotes, as the Stringbegrenzer line declares. Any exception ends the
    ''' export in the Catch block.
    ''' </summary>
    Private Sub subEXPDATEV()

        Dim strFNAME As String
        Dim strWRITE As String
        Dim strDVPID As String = "000"
        Dim dblDEZMIN As Double

        Try
            With cDB
                ' The export runs only if both the client table and the country table open.
                ' Otherwise it silently does nothing.
                If (.tMA_OPEN = True And _
                    .tLD_OPEN = True) Then

                    .tMANR = strPcMANR
                    If .tMA_FIND = True Then

                        ' Beraternummer
                        If .drMA("MABERATER") Is DBNull.Value Then
                            If cMES.showMesForm(lngPcOBJNR, 8, "DE") = False Then
                                strPcERRTXT = "Die Beraternummer muss unbedingt in der Mandantenverwaltung erfasst werden!"
                                MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                Exit Sub
                            End If
                        End If

                        ' Datev-Mandant
                        If .drMA("MAMANDANT") Is DBNull.Value Then
                            If cMES.showMesForm(lngPcOBJNR, 9, "DE") = False Then
                                strPcERRTXT = "Die Datev-Mandantennummer muss unbedingt in der Mandantenverwaltung erfasst werden!"
                                MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                Exit Sub
                            End If
                        End If

                        ' The target folder is MADAVORD when it has text. Otherwise it is the
                        ' program path with the executable name removed.
                        If Len(.drMA("MADAVORD")) > 0 Then
                            strFNAME = .drMA("MADAVORD").ToString
                        Else
                            strFNAME = Replace(strPcPROGPATH, "QSTIME10.EXE", "")
                        End If
                        ' The file name ends with the combo box texts as shown. For example, year
                        ' 2023 and month 12 give a name ending in _202312.TXT.
                        strFNAME = System.IO.Path.Combine(strFNAME, "NORDEVIK_DATEV_" & cbxJAHR.Text & cbxMONAT.Text & ".TXT")

                        ' Any older file of the same name is deleted first. The writer opens in
                        ' append mode, so without the delete a second export would be added after
                        ' the first.
                        If System.IO.File.Exists(strFNAME) = True Then
                            System.IO.File.Delete(strFNAME)
                        End If

                        ' LODAS reads the file in the Windows code page 1252, so umlauts in
                        ' names are stored as single bytes.
                        Dim sw As New System.IO.StreamWriter(strFNAME, True, System.Text.Encoding.GetEncoding(1252))

                        ' PARAMETER
                        strWRITE = "[Allgemein]"
                        sw.WriteLine(strWRITE)

                        strWRITE = "Ziel=LODAS"
                        sw.WriteLine(strWRITE)

                        strWRITE = "BeraterNr=" & .drMA("MABERATER").ToString
                        sw.WriteLine(strWRITE)

                        strWRITE = "MandantenNr=" & .drMA("MAMANDANT").ToString
                        sw.WriteLine(strWRITE)

                        ' Every date written below uses the "dd.MM.yyyy" format to match this
                        ' declared format.
                        strWRITE = "Datumsformat=TT.MM.JJJJ"
                        sw.WriteLine(strWRITE)

                        strWRITE = "Stringbegrenzer='"
                        sw.WriteLine(strWRITE)

                        strWRITE = "BetrieblichePNrVerwenden=Ja"
                        sw.WriteLine(strWRITE)

                        strWRITE = " "
                        sw.WriteLine(strWRITE)

                        ' SATZBESCHREIBUNG
                        strWRITE = "[Satzbeschreibung]"
                        sw.WriteLine(strWRITE)

                        ' Record type 1 describes the employee master data. Each line under
                        ' [Stammdaten] starting with "1;" must give exactly these twelve fields in
                        ' this order.
                        strWRITE = "1;u_lod_psd_mitarbeiter;"
                        strWRITE += "pnr_betriebliche#psd;"
                        strWRITE += "duevo_familienname#psd;"
                        strWRITE += "gebname#psd;"
                        strWRITE += "duevo_vorname#psd;"
                        strWRITE += "adresse_strassenname#psd;"
                        strWRITE += "adresse_strasse_nr#psd;"
                        strWRITE += "adresse_ort#psd;"
                        strWRITE += "adresse_plz#psd;"
                        strWRITE += "staatsangehoerigkeit#psd;"
                        strWRITE += "familienstand#psd;"
                        strWRITE += "geburtsdatum_ttmmjj#psd;"
                        strWRITE += "geschlecht#psd;"
                        sw.WriteLine(strWRITE)

                        strWRITE = "2;u_lod_psd_beschaeftigung;"
                        strWRITE += "pnr_betriebliche#psd;"
                        strWRITE += "eintrittdatum#psd;"
                        strWRITE += "austrittdatum#psd;"
                        sw.WriteLine(strWRITE)

                        ' Types 3 and 5 name the same table but list their fields in different
                        ' orders. Each data line below follows the order of its own type.
                        strWRITE = "3;u_lod_bwd_buchung_standard;"
                        strWRITE += "pnr_betriebliche#psd;"
                        strWRITE += "abrechnung_zeitraum#bwd;"
                        strWRITE += "bs_nr#bwd;"
                        strWRITE += "bs_wert_butab#bwd;"
                        strWRITE += "kostenstelle#bwd;"
                        strWRITE += "kostentraeger#bwd;"
                        sw.WriteLine(strWRITE)

                        strWRITE = "4;u_lod_psd_buchung_standard;"
                        strWRITE += "pnr_betriebliche#psd;"
                        strWRITE += "urlaubsanspr_pro_jahr#psd;"
                        sw.WriteLine(strWRITE)

                        strWRITE = "5;u_lod_bwd_buchung_standard;"
                        strWRITE += "pnr_betriebliche#psd;"
                        strWRITE += "abrechnung_zeitraum#bwd;"
                        strWRITE += "bs_wert_butab#bwd;"
                        strWRITE += "bs_nr#bwd;"
                        strWRITE += "la_eigene#bwd;"
                        strWRITE += "kostenstelle#bwd;"
                        strWRITE += "kostentraeger#bwd;"
                        strWRITE += "bemerkung#bwd;"
                        sw.WriteLine(strWRITE)

                        strWRITE = " "
                        sw.WriteLine(strWRITE)

                        ' STAMMDATEN
                        strWRITE = "[Stammdaten]"
                        sw.WriteLine(strWRITE)

                        ' Loops over the employee rows that tPN_OPEN loads (the whole table), writing
                        ' one type 1 line per employee of this client and site. A type 2 line follows
                        ' only when the employee has a first entry date.
                        If .tPN_OPEN Then
                            For Each .drPN In .dtPN.Rows
                                If .drPN("PNMANR").ToString <> strPcMANR Or .drPN("PNSTORT").ToString <> strPcSTORT Then Continue For

                                strWRITE = "1;"

                                ' Personalnummer
                                strWRITE += "'" & .drPN("PNNR").ToString & "';"

                                ' Nachname
                                strWRITE += "'" & .drPN("PNNACH").ToString & "';"

                                ' Geburtsname
                                If Not .drPN("PNGEBNAME") Is DBNull.Value Then
                                    strWRITE += "'" & .drPN("PNGEBNAME").ToString & "';"
                                Else
                                    strWRITE += "'" & "';"
                                End If

                                ' Vorname
                                strWRITE += "'" & .drPN("PNVOR").ToString & "';"

                                ' Strasse
                                strWRITE += "'" & .drPN("PNSTRASSE").ToString & "';"

                                ' Hausnummer
                                If Not .drPN("PNHAUSNR") Is DBNull.Value Then
                                    strWRITE += "'" & .drPN("PNHAUSNR").ToString & "';"
                                Else
                                    strWRITE += "'" & "';"
                                End If

                                ' Ort
                                strWRITE += "'" & .drPN("PNORT").ToString & "';"

                                ' PLZ
                                strWRITE += "'" & .drPN("PNPLZ").ToString & "';"

                                ' Nationalität
                                strDVPID = "000"
                                ' The nationality code defaults to "000". It is replaced by the
                                ' country's tLDDATEV code only when the PNNAT value, passed
                                ' through strPcLDKURZ, is found by tLD_FIND and that country has a
                                ' non-empty tLDLAND.
                                If .drPN("PNNAT") IsNot DBNull.Value Then
                                    strPcLDKURZ = .drPN("PNNAT").ToString
                                    If .tLD_FIND Then
                                        If .tLDLAND <> "" Then
                                            strDVPID = .tLDDATEV
                                        End If
                                    End If
                                End If
                                strWRITE += strDVPID & ";"

                                ' Familienstand
                                strWRITE += .drPN("PNFAMSTA").ToString & ";"

                                ' Geburtsdatum
                                strWRITE += Format(.drPN("PNGEBURT"), "dd.MM.yyyy") & ";"

                                ' Geschlecht
                                If UCase(.drPN("PNGESCHLECHT").ToString) = "M" Then
                                    strWRITE += "0;"
                                Else
                                    strWRITE += "1;"
                                End If

                                sw.WriteLine(strWRITE)

                                If Not .drPN("PNEIN1") Is DBNull.Value Then

                                    strWRITE = "2;"

                                    ' Personalnummer
                                    strWRITE += "'" & .drPN("PNNR").ToString & "';"

                                    ' Eintritt
                                    strWRITE += Format(.drPN("PNEIN1"), "dd.MM.yyyy") & ";"

                                    ' Austritt
                                    If Not .drPN("PNAUS1") Is DBNull.Value Then
                                        strWRITE += Format(.drPN("PNAUS1"), "dd.MM.yyyy") & ";"
                                    Else
                                        strWRITE += ";"
                                    End If
                                    sw.WriteLine(strWRITE)
                                End If

                            Next
                        End If

                        ' BEWEGUNGSDATEN
                        strPcSQL = "SELECT DISTINCT ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMMONAT, ttmpAnwesendMonat.AMJAHR, "
                        strPcSQL += "Sum(ttmpAnwesendMonat.AMAZMIN) AS SUMAZMIN, ttmpAnwesendMonat.AMKSNR FROM ttmpAnwesendMonat "
                        strPcSQL += "GROUP BY ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMMONAT, ttmpAnwesendMonat.AMJAHR, ttmpAnwesendMonat.AMKSNR;"

                        ' The [Bewegungsdaten] header is written only if this query opens. The
                        ' vacation lines written later then have no header of their own.
                        If .tAM_OPEN_SQL Then
                            strWRITE = " "
                            sw.WriteLine(strWRITE)

                            strWRITE = "[Bewegungsdaten]"
                            sw.WriteLine(strWRITE)

                            For Each .drAMF In .dtAMF.Rows

                                ' Groups with no minutes or a zero total are left out of the file.
                                If (Not .drAMF("SUMAZMIN") Is DBNull.Value _
                                    AndAlso CDbl(.drAMF("SUMAZMIN")) <> 0) Then

                                    strWRITE = "3;"

                                    ' Personalnummer
                                    strWRITE += "'" & .drAMF("AMPNNR").ToString & "';"

                                    ' Abrechnungszeitraum 01.MM.JJJJ!!!
                                    strWRITE += "01." & Format(CInt(.drAMF("AMMONAT")), "00") & "." & .drAMF("AMJAHR").ToString & ";"

                                    ' Basis BS pnr
                                    strWRITE += "1;"

                                    ' BS Wert - Minuten im Dezimalformat
                                    dblDEZMIN = CDbl(.drAMF("SUMAZMIN")) / 60
                                    dblDEZMIN = funRUNDEN(dblDEZMIN, 2)
                                    strWRITE += dblDEZMIN.ToString & ";"

                                    ' Kostenstelle
                                    strWRITE += .drAMF("AMKSNR").ToString & ";"

                                    ' Unstellbar nach LODAS
                                    strWRITE += ";"

                                    sw.WriteLine(strWRITE)

                                End If
                            Next
                            ' Both tables are closed here so that the next tPN_OPEN and
                            ' tAM_OPEN_SQL reload fresh data instead of finding them still open.
                            .tPN_CLOSE()
                            .tAM_CLOSE_SQL()
                        End If

                        ' URLAUBSANSPRUCH
                        If .tPN_OPEN Then
                            For Each .drPN In .dtPN.Rows
                                If .drPN("PNMANR").ToString <> strPcMANR Or .drPN("PNSTORT").ToString <> strPcSTORT Then Continue For

                                strWRITE = "4;"

                                ' Personalnummer
                                strWRITE += "'" & .drPN("PNNR").ToString & "';"

                                ' Urlaubsanspruch
                                strWRITE += .drPN("PNURLTAGE").ToString & ";"

                                sw.WriteLine(strWRITE)
                            Next
                        End If

                        ' URLAUB
                        strPcSQL = "SELECT DISTINCT ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMMONAT, ttmpAnwesendMonat.AMJAHR, "
                        strPcSQL += "ttmpAnwesendMonat.AMMONURL, ttmpAnwesendMonat.AMKSNR FROM ttmpAnwesendMonat "
                        strPcSQL += "GROUP BY ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMMONAT, ttmpAnwesendMonat.AMJAHR, ttmpAnwesendMonat.AMMONURL, ttmpAnwesendMonat.AMKSNR;"

                        If .tAM_OPEN_SQL Then
                            For Each .drAMF In .dtAMF.Rows

                                ' Normalfall - wenn das OEM-Feld leer
                                If .drAMF("AMMONURL").ToString <> "0" Then

                                    ' By position against the type 5 description, the line holds:
                                    ' staff number, period, vacation days as the amount, 71 as the
                                    ' type number, an empty la_eigene field, the cost centre, and
                                    ' an empty cost unit.
                                    strWRITE = "5;"

                                    ' Personalnummer
                                    strWRITE += "'" & .drAMF("AMPNNR").ToString & "';"

                                    ' Abrechnungszeitraum 01.MM.JJJJ!!!
                                    strWRITE += "01." & Format(CInt(.drAMF("AMMONAT")), "00") & "." & .drAMF("AMJAHR").ToString & ";"

                                    ' Urlaubstage
                                    strWRITE += .drAMF("AMMONURL").ToString & ";"

                                    ' Basis BS pnr
                                    strWRITE += "71;"

                                    ' Kostentäger
                                    strWRITE += ";"

                                    ' Eigene Kostenstelle
                                    strWRITE += .drAMF("AMKSNR").ToString & ";"

                                    ' Bemerkung
                                    strWRITE += ";"

                                    sw.WriteLine(strWRITE)

                                End If
                            Next


                        End If

                        ' The file is closed only on this path. If an exception occurs earlier,
                        ' the Catch block does not close the writer.
                        sw.Close()
                    End If
                End If

            End With

        Catch ex As Exception
            ' The error text keeps only the last 50 characters of the stack trace. A message box
            ' appears only if showMesForm returns False.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)

            If cMES.showMesForm(lngPcOBJNR, 7, "DE") = False Then
                strPcERRTXT = "Fehler beim Export Datev: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Hides the status label and disables the timer, so each time the timer is started it fires
    ''' only once.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        lblSTATUS.Visible = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the minutes from sTime1 to sTime2, treating a later start as crossing midnight. Both
    ''' values are parsed by TimeSpan.Parse, which throws on unparsable text. Only Hours and Minutes
    ''' are used, so any day part and the seconds are ignored.
    ''' </summary>
    Public Function funTimeDiff(ByVal sTime1 As String, ByVal sTime2 As String) As Integer

        Dim time1 As TimeSpan = TimeSpan.Parse(sTime1)
        Dim time2 As TimeSpan = TimeSpan.Parse(sTime2)
        Dim diff As TimeSpan
        Dim diffInMin As Integer = 0

        diff = time2.Subtract(time1)
        diffInMin = diff.Hours * 60 + diff.Minutes
        ' A negative difference is wrapped into the next day. For example, 22:00 to 06:00 gives
        ' −960, and −960 + 1440 = 480.
        If (diffInMin >= 0) Then
            Return diffInMin
        Else
            Return diffInMin + 1440
        End If
    End Function

    ''' <summary>
    ''' Turns two integer clock times in hhmm form into minutes. For example, 730 and 1615 become
    ''' "07:30" and "16:15", which gives 525. It writes its intermediate values to the form's shared
    ''' fields.
    ''' </summary>
    Public Function funDIFFMIN(iANFZEIT As Integer, iENDZEIT As Integer, sFEHLER As String) As Integer
        intMIN = 0
        ' An end time of 0, or one not after the start, counts as an error. The caller's text is
        ' added to strSTEMPFEHL and the function returns 0. Because of this check, the midnight
        ' wrap in funTimeDiff is never reached from here.
        If iENDZEIT = 0 Or iENDZEIT <= iANFZEIT Then
            strSTEMPFEHL += sFEHLER
        Else
            ' Format pads to four digits before the hour and minute are split, so 5 becomes
            ' "00:05".
            If iANFZEIT = 0 Then
                strZEIT1 = "00:00"
            Else
                strZEIT1 = Strings.Left(Format(iANFZEIT, "0000"), 2) & ":" & Strings.Right(Format(iANFZEIT, "0000"), 2)
            End If
            strZEIT2 = Strings.Left(Format(iENDZEIT, "0000"), 2) & ":" & Strings.Right(Format(iENDZEIT, "0000"), 2)
            intMIN = funTimeDiff(strZEIT1, strZEIT2)
        End If
        Return intMIN
    End Function

End Class
