Imports System.Data.OleDb

Partial Public Class frm40400_Monatsabschluss
    Inherits Form

#Region "Modul- und Klassenvariablen"
    '**************************************************************************************************
    '* Klassenvariablen der Datenbankabfragen
    '**************************************************************************************************

    ''' <summary>
    ''' Clock times here and in the fields below are integers of the form HHMM, as read from BPZEIT
    ''' (730 stands for 07:30).
    ''' </summary>
    Private intARA As Integer           ' Arbeitsbeginn aus Tabelle tblBuchungenKopfdaten
    Private intARE As Integer           ' Arbeitsende aus Tabelle tblBuchungenKopfdaten
    Private intARAERST As Integer       ' Arbeitsbeginn erster Stempelvorgang pro Tag
    Private intARELETZT As Integer      ' Arbeitsende letzter Stempelvorgang pro Tag
    Private intPAA As Integer           ' Pausenbeginn aus Tabelle tblBuchungenPositionen
    Private intPAE As Integer           ' Pausenende aus Tabelle tblBuchungenPositionen
    Private intDGA As Integer           ' Dienstgang-Anfang aus Tabelle tblBuchungenPositionen
    Private intDGE As Integer           ' Dienstgang-Ende aus Tabelle tblBuchungenPositionen
    Private intFZA As Integer           ' Fahrzeit-Anfang aus Tabelle tblBuchungenPositionen
    Private intFZE As Integer           ' Fahrzeit-Ende aus Tabelle tblBuchungenPositionen
    Private intRPA As Integer           ' Raucher-Pause-Anfang aus Tabelle tblBuchungenPositionen
    Private intRPE As Integer           ' Raucher-Pause-Ende aus Tabelle tblBuchungenPositionen
    Private intMTA As Integer           ' Umziehen-Anfang aus Tabelle tblBuchungenPositionen
    Private intMTE As Integer           ' Umziehen-Ende aus Tabelle tblBuchungenPositionen
    Private intURA As Integer           ' Urlaub-Anfang aus Tabelle tblBuchungenPositionen
    Private intURE As Integer           ' Urlaub-Ende aus Tabelle tblBuchungenPositionen
    Private intUAA As Integer           ' Überstundenausgleich-Anfang aus Tabelle tblBuchungenPositionen
    Private intUAE As Integer           ' Überstundenausgleich-Ende aus Tabelle tblBuchungenPositionen
    Private intKHA As Integer           ' Krankheit-Anfang aus Tabelle tblBuchungenPositionen
    Private intKHE As Integer           ' Krankheit-Ende aus Tabelle tblBuchungenPositionen
    Private intFTA As Integer           ' Fehlzeit-Anfang aus Tabelle tblBuchungenPositionen
    Private intFTE As Integer           ' Fehlzeit-Ende aus Tabelle tblBuchungenPositionen
    Private intUUA As Integer           ' unbez. Urlaub-Anfang aus Tabelle tblBuchungenPositionen
    Private intUUE As Integer           ' unbez. Urlaub-Ende aus Tabelle tblBuchungenPositionen
    Private intKKA As Integer           ' Kind krank-Anfang aus Tabelle tblBuchungenPositionen
    Private intKKE As Integer           ' Kind krank-Ende aus Tabelle tblBuchungenPositionen

    ''' <summary>
    ''' Working minutes of the day being processed: reset when a new day starts, raised by each
    ''' clock-out and lowered by grace deductions and by absences booked inside the day.
    ''' </summary>
    Private intGESMIN As Integer        ' Arbeitszeit in Minuten pro Tag
    ''' <summary>
    ''' Starts each day with the time model's statutory break for that weekday, and every booked
    ''' break (end minus begin) is added to it, so the net day time is intGESMIN minus this value.
    ''' </summary>
    Private intGESPAUSE As Integer      ' gesetzliche Pausen

    ''' <summary>
    ''' Both arrays are indexed by weekday position 1 to 7 (index 0 unused), and subZEITMODELL
    ''' clears 8 elements, so they must be allocated with at least 8 elements before it runs.
    ''' </summary>
    Private intZMPAUSE(8) As Integer     ' 7-Tage-Feld mit gesetzlichen Pausen aus Zeitmodell pro Wochentag
#End Region

#Region "Programm-Subroutinen"

    ''' <summary>
    ''' Reads the employee's bookings for the period, groups them by day, writes each day's figures
    ''' into its existing ttmpAnwesendMonat row, then writes the month totals and balance. Before
    ''' the call, subZEITMODELL must have filled the time-model arrays and the employee fields must
    ''' be set; the rows are only updated, never inserted.
    ''' </summary>
    Private Sub subBUCHUNGEN()

        ' VB names are not case-sensitive, so this is the same variable as intVONDAT below; 0
        ' means no day has been started yet.
        Dim intVonDat As Integer = 0
        Dim intSOLL As Integer = 0
        Dim intZMTAGPOS As Integer = 0
        Dim bolFREI As Boolean
        Dim datVONDAT As Date

        '**************************************************************************************************
        '* Daten aus Tabelle tblBuchungenKopfdaten, tblBuchungenPositionen lesen
        '**************************************************************************************************
        Using conLOCAL As New OleDbConnection(strPcCONFIL)
            ' BKDATUM is also returned under the alias BUDAT; both hold a date string of the form
            ' yyyyMMdd, read by position further down.
            Dim strSQL As String = "SELECT tblBuchungenKopfdaten.*, tblBuchungenPositionen.*, tblBuchungenKopfdaten.BKMANR, "
            strSQL &= "tblBuchungenKopfdaten.BKSTORT, tblBuchungenKopfdaten.BKDATUM AS BUDAT, tblBuchungenKopfdaten.BKPNNR, tblBuchungenPositionen.BPLFDNR "
            strSQL &= "From tblBuchungenKopfdaten INNER JOIN tblBuchungenPositionen ON tblBuchungenKopfdaten.BKLFDNR = tblBuchungenPositionen.BPBULFD "
            strSQL &= "WHERE (((tblBuchungenKopfdaten.BKMANR)=?) AND ((tblBuchungenKopfdaten.BKSTORT)=?) "
            strSQL &= "And ((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) And ((tblBuchungenKopfdaten.BKPNNR)=?)) "
            ' Sorting by date and then by time is what the day grouping relies on: all rows of one
            ' day arrive together, and a begin booking arrives before the matching end booking.
            strSQL &= "ORDER BY tblBuchungenKopfdaten.BKDATUM, tblBuchungenPositionen.BPZEIT;"

            Using comLOCAL As New OleDbCommand(strSQL, conLOCAL)
                ' OLE DB binds parameters by position, not by name, so these five must be added in
                ' the order of the ? marks: client, location, start date, end date, personnel
                ' number.
                comLOCAL.Parameters.AddWithValue("@p1", strPcMANR)
                comLOCAL.Parameters.AddWithValue("@p2", strPcSTORT)
                comLOCAL.Parameters.AddWithValue("@p3", lngPcANFDAT)
                comLOCAL.Parameters.AddWithValue("@p4", lngPcENDDAT)
                comLOCAL.Parameters.AddWithValue("@p5", strPNNR)
                conLOCAL.Open()

                Dim OLEreadZeitLOCAL As OleDbDataReader = comLOCAL.ExecuteReader

                '**************************************************************************************************
                '* Beginn Anzeigen von Zeitstempel pro Dienstleistung
                '**************************************************************************************************
                While OLEreadZeitLOCAL.Read

                    ' Characters 6 and 7 of the yyyyMMdd value are the day of month; a different
                    ' value from the current day means the previous day is complete. Because the
                    ' query spans one month, the day number alone tells days apart.
                    If Not intVONDAT = CInt(OLEreadZeitLOCAL!BUDAT.ToString.Substring(6, 2)) Then

                        '**************************************************************************************************
                        '* die Arbeitszeit in Minuten in Tabelle ttmpAnwesendMonat je Datum schreiben
                        '**************************************************************************************************
                        If intVONDAT > 0 Then
                            ' The finished day's net minutes are added to the month total once.
                            If intGESMIN <> 0 Then intTOTALMIN += intGESMIN - intGESPAUSE
                            Using conLOCAL3 As New OleDbConnection(strPcCONTMP)
                                Dim strTMPSQL As String = "UPDATE ttmpAnwesendMonat SET "
                                ' Net minutes of the day: working minutes less the statutory and
                                ' booked breaks. Example: 540 minutes worked and 45 minutes of
                                ' breaks give 495.
                                strTMPSQL &= "ttmpAnwesendMonat.AMAZMIN = " & (intGESMIN - intGESPAUSE) & ", "
                                If bolPNFLEX = True And bolPNZKTO = False Then
                                    strTMPSQL &= "ttmpAnwesendMonat.AMZEITKTO = 0, "
                                Else
                                    ' Daily account balance is net minutes minus the weekday
                                    ' target from the time model; with 495 net and a target of 480
                                    ' it is +15.
                                    strTMPSQL &= "ttmpAnwesendMonat.AMZEITKTO = " & (intGESMIN - intGESPAUSE - intZMSOLLAZ(intZMTAGPOS)) & ", "
                                End If
                                strTMPSQL &= "ttmpAnwesendMonat.AMPNNAME = ?, "
                                ' Format pads the HHMM integer to four digits and the parts are
                                ' split with a colon, so 730 becomes "0730" and then "07:30".
                                strTMPSQL &= "ttmpAnwesendMonat.AMBEGINN = '" & Strings.Left(Format(intARAERST, "0000"), 2) & ":" & Strings.Right(Format(intARAERST, "0000"), 2) & "', "
                                strTMPSQL &= "ttmpAnwesendMonat.AMPAUSE = " & intGESPAUSE & ", "
                                strTMPSQL &= "ttmpAnwesendMonat.AMENDE = '" & Strings.Left(Format(intARE, "0000"), 2) & ":" & Strings.Right(Format(intARE, "0000"), 2) & "', "
                                strTMPSQL &= "ttmpAnwesendMonat.AMARBZEIT = '" & funMinutesToTime(intGESMIN - intGESPAUSE, 1) & "', "
                                strTMPSQL &= "ttmpAnwesendMonat.AMGESARB = '" & funMinutesToTime(intTOTALMIN, 1) & "', "
                                strTMPSQL &= "ttmpAnwesendMonat.AMBEMERK = '" & strSTEMPFEHL & "', "
                                If bolFREI = True Then
                                    strTMPSQL &= "ttmpAnwesendMonat.AMAZSOLL = 0 "
                                Else
                                    If bolPNFLEX = True Then
                                        ' Flexible target is weekly minutes spread over working
                                        ' days and rounded; 2400 weekly minutes over 5.0 days give
                                        ' 480.
                                        strTMPSQL &= "ttmpAnwesendMonat.AMAZSOLL = " & CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)) & " "
                                    Else
                                        strTMPSQL &= "ttmpAnwesendMonat.AMAZSOLL = " & intZMSOLLAZ(intZMTAGPOS) & " "
                                    End If
                                End If
                                strTMPSQL &= "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                                strTMPSQL &= " And AMPNNR = ? AND AMTAG = ? ;"

                                Using comLOCAL4 As New OleDbCommand(strTMPSQL, conLOCAL3)
                                    With comLOCAL4
                                        ' The name parameter comes first because its ? in the SET
                                        ' part precedes the four ? marks of the WHERE clause.
                                        .Parameters.AddWithValue("@0", If(strPNNAME, ""))
                                        .Parameters.AddWithValue("@1", intJAHR)
                                        .Parameters.AddWithValue("@2", intMONAT)
                                        .Parameters.AddWithValue("@3", strPNNR)
                                        .Parameters.AddWithValue("@4", intVONDAT)
                                    End With
                                    conLOCAL3.Open()
                                    comLOCAL4.ExecuteNonQuery()
                                    conLOCAL3.Close()
                                    conLOCAL3.Dispose()
                                End Using
                                If bolFREI = True Then
                                    ' A free day adds no target, matching the zero written above.
                                ElseIf bolPNFLEX = True Then
                                    ' The month target grows by one daily target for each non-free
                                    ' day that has at least one booking, using the same rule
                                    ' (flexible or time model) as above.
                                    intSOLL = intSOLL + CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0))
                                Else
                                    intSOLL = intSOLL + intZMSOLLAZ(intZMTAGPOS)
                                End If
                            End Using
                        End If

                        ' Same yyyyMMdd value as BUDAT; the day number is taken again and the full
                        ' date is rebuilt from positions 6–7, 4–5 and 0–3.
                        intVONDAT = CInt(OLEreadZeitLOCAL!BKDATUM.ToString.Substring(6, 2))
                        strVONDAT = CInt(OLEreadZeitLOCAL!BKDATUM.ToString.Substring(6, 2)) & "." & CInt(OLEreadZeitLOCAL!BKDATUM.ToString.Substring(4, 2)) & "." & CInt(OLEreadZeitLOCAL!BKDATUM.ToString.Substring(0, 4))
                        datVONDAT = CDate(strVONDAT)
                        ' The weekday number is counted from Monday, matching the 1 = Monday
                        ' mapping used for the arrays and the cases below.
                        intZMTAGPOS = Weekday(datVONDAT, FirstDayOfWeek.Monday) ' Position Zeitmodell-Tage: 1=Montag, 7=Sonntag
                        bolFREI = False
                        Select Case intZMTAGPOS
                            Case 1 ' Montag
                                If bolFREIMO = True Then bolFREI = True
                            Case 2 ' Dienstag
                                If bolFREIDI = True Then bolFREI = True
                            Case 3 ' Mittwoch
                                If bolFREIMI = True Then bolFREI = True
                            Case 4 ' Donnerstag
                                If bolFREIDO = True Then bolFREI = True
                            Case 5 ' Freitag
                                If bolFREIFR = True Then bolFREI = True
                            Case 6 ' Samstag
                                If bolFREISA = True Then bolFREI = True
                            Case 7 ' Sonntag
                                If bolFREISO = True Then bolFREI = True
                        End Select

                        strSTEMPFEHL = ""
                        ' Every begin and end time of the previous day is cleared so that a begin
                        ' value from yesterday cannot pair with an end booking of today.
                        intARA = 0 : intARAERST = 0 : intARE = 0 : intARELETZT = 0 : intPAA = 0 : intPAE = 0 : intDGA = 0 : intDGE = 0
                        intFZA = 0 : intFZE = 0 : intRPA = 0 : intRPE = 0 : intMTA = 0 : intMTE = 0 : intURA = 0 : intURE = 0
                        intUAA = 0 : intUAE = 0 : intKHA = 0 : intKHE = 0 : intFTA = 0 : intFTE = 0 : intUUA = 0 : intUUE = 0
                        intKKA = 0 : intKKE = 0
                        ' The day starts with the statutory break from the time model for this
                        ' weekday, even before any break is booked.
                        intGESPAUSE = intZMPAUSE(intZMTAGPOS)
                        intGESMIN = 0
                    End If

                    '**************************************************************************************************
                    '* Arbeitszeit berechnen
                    '**************************************************************************************************
                    Select Case CInt(OLEreadZeitLOCAL!BPBSKEY)
                        ' BPBSKEY selects what the booking means; BPZEIT holds its clock time as
                        ' HHMM.
                        Case 1000 '**** Arbeit beginnen
                            intARA = OLEreadZeitLOCAL!BPZEIT
                            If intARAERST = 0 Then intARAERST = intARA

                        ' A clock-out closes a work segment begun by the last 1000 booking;
                        ' several segments in one day are summed into intGESMIN.
                        Case 2000 '**** Arbeit beenden
                            intARE = OLEreadZeitLOCAL!BPZEIT
                            ' Minutes inside the grace windows around the model's start (BKZAANF)
                            ' and end (BKZAEND) are collected here and deducted from the segment
                            ' below.
                            Dim intKARENZVOR As Integer = 0
                            If Not OLEreadZeitLOCAL!BKZKARANF Is DBNull.Value Then
                                If CInt(OLEreadZeitLOCAL!BKZKARANF) > 0 Then
                                    ' Earliest start still counted inside the grace window, from
                                    ' the model start and the grace length BKZKARANF.
                                    Dim intKARENZ1 As Integer = funDIFFZEIT(OLEreadZeitLOCAL!BKZAANF, OLEreadZeitLOCAL!BKZKARANF, "-")
                                    ' A clock-in between that earliest point and the model start
                                    ' deducts the minutes up to the start; a clock-in even earlier
                                    ' deducts only the whole window. The third argument is a label
                                    ' passed to funDIFFMIN.
                                    If intARA >= intKARENZ1 And intARA <= CInt(OLEreadZeitLOCAL!BKZAANF) Then
                                        intKARENZVOR = intKARENZVOR + funDIFFMIN(intARA, OLEreadZeitLOCAL!BKZAANF, "Stempelfehler Karenz")
                                    ElseIf intARA < intKARENZ1 Then
                                        intKARENZVOR = intKARENZVOR + funDIFFMIN(intKARENZ1, OLEreadZeitLOCAL!BKZAANF, "Stempelfehler Karenz Anfang")
                                    End If
                                End If
                            End If
                            If Not OLEreadZeitLOCAL!BKZKAREND Is DBNull.Value Then
                                If CInt(OLEreadZeitLOCAL!BKZKAREND) > 0 Then
                                    ' Latest end still inside the grace window after the model end
                                    ' BKZAEND.
                                    Dim intKARENZ2 As Integer = funDIFFZEIT(OLEreadZeitLOCAL!BKZAEND, OLEreadZeitLOCAL!BKZKAREND, "+")
                                    ' A clock-out between the model end and that point deducts the
                                    ' minutes after the end; a later clock-out deducts only the
                                    ' whole window.
                                    If intARE >= CInt(OLEreadZeitLOCAL!BKZAEND) And intARE <= intKARENZ2 Then
                                        intKARENZVOR = intKARENZVOR + funDIFFMIN(OLEreadZeitLOCAL!BKZAEND, intARE, "")
                                    ElseIf intARE > intKARENZ2 Then
                                        intKARENZVOR = intKARENZVOR + funDIFFMIN(OLEreadZeitLOCAL!BKZAEND, intKARENZ2, "Stempelfehler Karenz Ende")
                                    End If
                                End If
                            End If
                            ' The segment length from clock-in to clock-out is added and the grace
                            ' minutes are then taken off, so a segment wholly inside a window
                            ' contributes nothing extra.
                            intGESMIN += funDIFFMIN(intARA, intARE, "Stempelfehler Arbeitszeit ")
                            intGESMIN -= intKARENZVOR
                        Case 1050 '**** Pause beenden
                            intPAE = OLEreadZeitLOCAL!BPZEIT
                            ' A break end pairs with the last break begin (2050) of the day, which
                            ' the time sort guarantees came first, and adds the booked length to
                            ' the statutory break.
                            intGESPAUSE += funDIFFMIN(intPAA, intPAE, "Stempelfehler Pause ")
                        Case 2050 '**** Pause beginnen
                            intPAA = OLEreadZeitLOCAL!BPZEIT
                        Case 2100 '**** Dienstgang beginnen
                            intDGA = OLEreadZeitLOCAL!BPZEIT
                        Case 1100 '**** Dienstgang beenden
                            ' Trips, travel time, smoking breaks and changing clothes are recorded
                            ' but change neither working minutes nor breaks.
                            intDGE = OLEreadZeitLOCAL!BPZEIT
                            ' keine Berücksichtigung Dienstgang
                        Case 1150 '**** Fahrzeit beginnen
                            intFZA = OLEreadZeitLOCAL!BPZEIT
                        Case 2150 '**** Fahrzeit beenden
                            intFZE = OLEreadZeitLOCAL!BPZEIT
                            ' keine Berücksichtigung Fahrzeit
                        Case 1200 '**** Raucherpause beenden
                            intRPE = OLEreadZeitLOCAL!BPZEIT
                            ' keine Berücksichtigung Raucherpause
                        Case 2200 '**** Raucherpause beginnen
                            intRPA = OLEreadZeitLOCAL!BPZEIT
                        Case 1250 '**** Umziehen beenden
                            intMTE = OLEreadZeitLOCAL!BPZEIT
                            ' keine Berücksichtigung Umziehen
                        Case 2250 '**** Umziehen beginnen
                            intMTA = OLEreadZeitLOCAL!BPZEIT
                        ' Vacation, overtime compensation and sickness only store times; they are
                        ' used below to name the day when it has no working minutes.
                        Case 2300 '**** Urlaub beginnen
                            intURA = OLEreadZeitLOCAL!BPZEIT
                        Case 1300 '**** Urlaub beenden
                            intURE = OLEreadZeitLOCAL!BPZEIT
                        Case 2350 '**** Überstundenausgleich beginnen
                            intUAA = OLEreadZeitLOCAL!BPZEIT
                        Case 1350 '**** Überstundenausgleich beenden
                            intUAE = OLEreadZeitLOCAL!BPZEIT
                        Case 2400 '**** Krankheit beginnen
                            intKHA = OLEreadZeitLOCAL!BPZEIT
                        Case 1400 '**** Krankheit beenden
                            intKHE = OLEreadZeitLOCAL!BPZEIT
                        Case 2450 '**** Fehlzeit beginnen
                            intFTA = OLEreadZeitLOCAL!BPZEIT
                        Case 1450 '**** Fehlzeit beenden
                            intFTE = OLEreadZeitLOCAL!BPZEIT
                            ' Absence, unpaid leave and child sick leave booked within the day are
                            ' subtracted from the day's working minutes.
                            intGESMIN -= funDIFFMIN(intFTA, intFTE, "Stempelfehler Fehlzeit ")
                        Case 2550 '**** unbez. Urlaub beginnen
                            intUUA = OLEreadZeitLOCAL!BPZEIT
                        Case 1550 '**** unbez. Urlaub beenden
                            intUUE = OLEreadZeitLOCAL!BPZEIT
                            intGESMIN -= funDIFFMIN(intUUA, intUUE, "Stempelfehler unbez. Urlaub ")
                        Case 2650 '**** Kind krank beginnen
                            intKKA = OLEreadZeitLOCAL!BPZEIT
                        Case 1650 '**** Kind krank beenden
                            intKKE = OLEreadZeitLOCAL!BPZEIT
                            intGESMIN -= funDIFFMIN(intKKA, intKKE, "Stempelfehler Kind krank ")
                    End Select ' Ende Select Case OLEreadZeitLokal!BPBSKEY

                    ' A day without working minutes gets an absence remark when an end time lies
                    ' after its begin; the later checks overwrite earlier ones, so sickness wins
                    ' over vacation, and vacation over overtime compensation.
                    If intGESMIN = 0 Then
                        If intUAE > intUAA Then strSTEMPFEHL = "Überstundenausgleich"
                        If intURE > intURA Then strSTEMPFEHL = "Urlaub"
                        If intKHE > intKHA Then strSTEMPFEHL = "Krankheit"
                    End If

                End While '**************************************************************************************************
                '* Ende Anzeigen von Buchungsdaten pro Dienstleistung
                '**************************************************************************************************

                '**************************************************************************************************
                '* fehlende Daten
                '**************************************************************************************************
                ' die Arbeitszeit in Minuten für den letzten Buchungstag in Tabelle ttmpAnwesendMonat schreiben
                If intVONDAT > 0 And intGESMIN <> 0 Then intTOTALMIN += intGESMIN - intGESPAUSE
                Using conLOCAL2 As New OleDbConnection(strPcCONTMP)
                    ' The loop writes a day only when the next day begins, so the last day is
                    ' written here. With no bookings at all, intVONDAT stays 0, this update
                    ' targets AMTAG 0 and reads index 0 of the time-model arrays.
                    Dim strTMPSQL2 As String = "UPDATE ttmpAnwesendMonat SET "
                    ' Same figures as the in-loop update, computed from the state the last booking
                    ' left behind.
                    strTMPSQL2 &= "ttmpAnwesendMonat.AMAZMIN = " & (intGESMIN - intGESPAUSE) & ", "
                    If bolPNFLEX = True And bolPNZKTO = False Then
                        strTMPSQL2 &= "ttmpAnwesendMonat.AMZEITKTO = 0, "
                    Else
                        strTMPSQL2 &= "ttmpAnwesendMonat.AMZEITKTO = " & (intGESMIN - intGESPAUSE - intZMSOLLAZ(intZMTAGPOS)) & ", "
                    End If
                    strTMPSQL2 &= "ttmpAnwesendMonat.AMPNNAME = ?, "
                    strTMPSQL2 &= "ttmpAnwesendMonat.AMBEGINN = '" & Strings.Left(Format(intARAERST, "0000"), 2) & ":" & Strings.Right(Format(intARAERST, "0000"), 2) & "', "
                    strTMPSQL2 &= "ttmpAnwesendMonat.AMPAUSE = " & intGESPAUSE & ", "
                    strTMPSQL2 &= "ttmpAnwesendMonat.AMENDE = '" & Strings.Left(Format(intARE, "0000"), 2) & ":" & Strings.Right(Format(intARE, "0000"), 2) & "', "
                    strTMPSQL2 &= "ttmpAnwesendMonat.AMARBZEIT = '" & funMinutesToTime(intGESMIN - intGESPAUSE, 1) & "', "
                    strTMPSQL2 &= "ttmpAnwesendMonat.AMGESARB = '" & funMinutesToTime(intTOTALMIN, 1) & "', "
                    strTMPSQL2 &= "ttmpAnwesendMonat.AMBEMERK = '" & strSTEMPFEHL & "', "
                    If bolFREI = True Then
                        strTMPSQL2 &= "ttmpAnwesendMonat.AMAZSOLL = 0 "
                    Else
                        If bolPNFLEX = True Then
                            strTMPSQL2 &= "ttmpAnwesendMonat.AMAZSOLL = " & CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)) & " "
                        Else
                            strTMPSQL2 &= "ttmpAnwesendMonat.AMAZSOLL = " & intZMSOLLAZ(intZMTAGPOS) & " "
                        End If
                    End If
                    strTMPSQL2 &= "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                    strTMPSQL2 &= " And AMPNNR = ? AND AMTAG = ? ;"

                    Using comLOCAL5 As New OleDbCommand(strTMPSQL2, conLOCAL2)
                        With comLOCAL5
                            .Parameters.AddWithValue("@0", If(strPNNAME, ""))
                            .Parameters.AddWithValue("@1", intJAHR)
                            .Parameters.AddWithValue("@2", intMONAT)
                            .Parameters.AddWithValue("@3", strPNNR)
                            .Parameters.AddWithValue("@4", intVONDAT)
                        End With
                        conLOCAL2.Open()
                        comLOCAL5.ExecuteNonQuery()
                        conLOCAL2.Close()
                        conLOCAL2.Dispose()
                        ' The last day's target is counted into the month target just as in the
                        ' loop.
                        If bolFREI = True Then
                            ' freier Tag: kein Soll
                        ElseIf bolPNFLEX = True Then ' Wochen-Sollarbeitszeit in Minuten laut Personalstamm speicher
                            intSOLL = intSOLL + CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0))
                        Else
                            intSOLL = intSOLL + intZMSOLLAZ(intZMTAGPOS)
                        End If
                    End Using
                End Using

            End Using ' Ende Using comLOCAL
        End Using ' Ende Using conLOCAL

        ' Without a time account only the month target and the month total are written, to every
        ' row of the employee for this month; the carryover is written as the opening balance and
        ' the closing balance is fixed at zero.
        If bolPNZKTO = False Then
            '**************************************************************************************************
            '* Sollarbeitszeit in Std. schreiben
            '**************************************************************************************************
            Using conLOCAL5 As New OleDbConnection(strPcCONTMP)
                Dim strTMPSQL5 As String = "UPDATE ttmpAnwesendMonat SET "
                ' AMSUSOLL holds the month target in minutes and AMTXSOLL the same value as text.
                strTMPSQL5 &= "ttmpAnwesendMonat.AMSUSOLL = " & intSOLL & ", "
                strTMPSQL5 &= "ttmpAnwesendMonat.AMTXSOLL = '" & funMinutesToTime(intSOLL, 1) & "', "
                strTMPSQL5 &= "ttmpAnwesendMonat.AMGESARB = '" & funMinutesToTime(intTOTALMIN, 1) & "', "
                strTMPSQL5 &= "ttmpAnwesendMonat.AMGESZSAMIN = " & intPNZKVORTRAG & ", "
                strTMPSQL5 &= "ttmpAnwesendMonat.AMGESZSATX = '" & funMinutesToTime(intPNZKVORTRAG, 1) & "', "
                strTMPSQL5 &= "ttmpAnwesendMonat.AMGESZSNMIN = 0, "
                strTMPSQL5 &= "ttmpAnwesendMonat.AMGESZSNTX = '0:00' "
                strTMPSQL5 &= "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                strTMPSQL5 &= " And AMPNNR = ? ;"
                Using comLOCAL6 As New OleDbCommand(strTMPSQL5, conLOCAL5)
                    With comLOCAL6
                        .Parameters.AddWithValue("@1", intJAHR)
                        .Parameters.AddWithValue("@2", intMONAT)
                        .Parameters.AddWithValue("@3", strPNNR)
                    End With
                    conLOCAL5.Open()
                    comLOCAL6.ExecuteNonQuery()
                    conLOCAL5.Close()
                    conLOCAL5.Dispose()
                End Using
            End Using
        Else ' bolPNZKTO ist True
            '**************************************************************************************************
            '* Zeitkonto bzw. Zeitkontosaldo berechnen
            '**************************************************************************************************
            '***************************************************************************************************
            '* Saldo Arbeitszeitkonto bilden
            '***************************************************************************************************
            Dim intZKAKT As Integer = 0 ' aktueller Saldo Zeitkonto

            Using conLOCAL2 As New OleDbConnection(strPcCONTMP)
                ' The sum covers every row for this personnel number in ttmpAnwesendMonat,
                ' whatever AMJAHR and AMMONAT say, so it is the month's balance only when the
                ' table holds just this month for the employee.
                Dim strTMPSQL2 As String = "SELECT ttmpAnwesendMonat.AMPNNR, Sum(ttmpAnwesendMonat.AMZEITKTO) AS SUMZEITKTO "
                strTMPSQL2 &= "From ttmpAnwesendMonat GROUP BY ttmpAnwesendMonat.AMPNNR "
                strTMPSQL2 &= "HAVING (((ttmpAnwesendMonat.AMPNNR)=?));"
                Using comLOCAL2 As New OleDbCommand(strTMPSQL2, conLOCAL2)
                    comLOCAL2.Parameters.AddWithValue("@p1", strPNNR)
                    conLOCAL2.Open()
                    Dim OLEreadZeitLOCAL2 As OleDbDataReader = comLOCAL2.ExecuteReader
                    While OLEreadZeitLOCAL2.Read
                        ' Grouping by AMPNNR yields at most one row; if there is none, the balance
                        ' stays 0.
                        intZKAKT = OLEreadZeitLOCAL2("SUMZEITKTO")
                    End While
                    comLOCAL2.Dispose()
                    conLOCAL2.Close()
                    conLOCAL2.Dispose()
                End Using
            End Using

            Using conLOCAL3 As New OleDbConnection(strPcCONTMP)
                Dim strTMPSQL3 As String = "UPDATE ttmpAnwesendMonat SET "
                strTMPSQL3 &= "ttmpAnwesendMonat.AMGESARB = '" & funMinutesToTime(intTOTALMIN, 1) & "', "
                strTMPSQL3 &= "ttmpAnwesendMonat.AMGESZSAMIN = " & intPNZKVORTRAG & ", "
                strTMPSQL3 &= "ttmpAnwesendMonat.AMGESZSATX = '" & funMinutesToTime(intPNZKVORTRAG, 1) & "', "
                ' Closing balance is carryover plus the month's sum; a carryover of 120 and a
                ' month sum of -30 give 90 minutes.
                strTMPSQL3 &= "ttmpAnwesendMonat.AMGESZSNMIN = " & (intPNZKVORTRAG + intZKAKT) & ", "
                strTMPSQL3 &= "ttmpAnwesendMonat.AMGESZSNTX = '" & funMinutesToTime(intPNZKVORTRAG + intZKAKT, 1) & "' "
                strTMPSQL3 &= "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                strTMPSQL3 &= " And AMPNNR = ? ;"
                Using comLOCAL3 As New OleDbCommand(strTMPSQL3, conLOCAL3)
                    With comLOCAL3
                        .Parameters.AddWithValue("@1", intJAHR)
                        .Parameters.AddWithValue("@2", intMONAT)
                        .Parameters.AddWithValue("@3", strPNNR)
                    End With
                    conLOCAL3.Open()
                    comLOCAL3.ExecuteNonQuery()
                    conLOCAL3.Close()
                    conLOCAL3.Dispose()
                End Using
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Loads the employee's time model (strPNZMNR): statutory breaks and target minutes per
    ''' weekday, plus the number of working days and the weekly target. It must run before
    ''' subBUCHUNGEN, which reads intZMPAUSE and intZMSOLLAZ by weekday position.
    ''' </summary>
    Private Sub subZEITMODELL()

        '**************************************************************************************************
        '* Zeitmodell lesen
        '**************************************************************************************************
        Using conLOCAL As New OleDbConnection(strPcCONFIL)
            Dim strSQL As String = "SELECT ZMMANR, ZMSTORT, ZMNR, ZTTAG, ZTAZ, ZTAANF, ZTAEND, ZTP1TYP, ZTP1GES, ZTP2TYP, ZTP2GES, ZTP3TYP, ZTP3GES "
            strSQL &= "FROM tblZeitmodell INNER JOIN tblZeitmodellTag ON tblZeitmodell.ZMLFDNR = tblZeitmodellTag.ZTZMLFD "
            ' One row is returned per model day; ZTTAG is that day's position and is used directly
            ' as the array index.
            strSQL &= "WHERE (((ZMMANR)=?) AND ((ZMSTORT)=?) AND ((ZMNR)=?));"

            Using comLOCAL As New OleDbCommand(strSQL, conLOCAL)
                comLOCAL.Parameters.AddWithValue("@p1", strPcMANR)
                comLOCAL.Parameters.AddWithValue("@p2", strPcSTORT)
                comLOCAL.Parameters.AddWithValue("@p3", strPNZMNR)

                conLOCAL.Open()
                Dim OLEreadZeitLOCAL As OleDbDataReader = comLOCAL.ExecuteReader

                ' Clearing first means weekdays missing from the model keep a break and target of
                ' 0, and values from a previously loaded model do not remain.
                Array.Clear(intZMPAUSE, 0, 8)
                Array.Clear(intZMSOLLAZ, 0, 8)
                intZMTAG = 0
                intZMARBZEIT = 0

                While OLEreadZeitLOCAL.Read

                    ' Only break slots of type 2 count as statutory; up to three slots add up, so
                    ' slot 1 with 30 minutes and slot 3 with 15 minutes, both type 2, give 45.
                    If CInt(OLEreadZeitLOCAL!ZTP1TYP) = 2 Then
                        intZMPAUSE(OLEreadZeitLOCAL!ZTTAG) += CInt(OLEreadZeitLOCAL!ZTP1GES)
                    End If
                    If CInt(OLEreadZeitLOCAL!ZTP2TYP) = 2 Then
                        intZMPAUSE(OLEreadZeitLOCAL!ZTTAG) += CInt(OLEreadZeitLOCAL!ZTP2GES)
                    End If
                    If CInt(OLEreadZeitLOCAL!ZTP3TYP) = 2 Then
                        intZMPAUSE(OLEreadZeitLOCAL!ZTTAG) += CInt(OLEreadZeitLOCAL!ZTP3GES)
                    End If

                    ' Only days with hours above zero get a target and count as working days;
                    ' funDoubleToMinutes converts the stored hours into minutes for the day and
                    ' for the weekly sum.
                    If CDbl(OLEreadZeitLOCAL!ZTAZ) > 0 Then
                        intZMSOLLAZ(OLEreadZeitLOCAL!ZTTAG) = funDoubleToMinutes(OLEreadZeitLOCAL!ZTAZ)
                        intZMARBZEIT += funDoubleToMinutes(OLEreadZeitLOCAL!ZTAZ)
                        intZMTAG += 1
                    End If

                End While ' Ende Read

                comLOCAL.Dispose()
                conLOCAL.Close()
                conLOCAL.Dispose()

            End Using ' Ende Using comLOCAL
        End Using ' Ende Using conLOCAL

    End Sub

#End Region

End Class
