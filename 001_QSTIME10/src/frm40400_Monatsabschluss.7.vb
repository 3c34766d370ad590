Imports System.Data.OleDb

Partial Public Class frm40400_Monatsabschluss
    Inherits System.Windows.Forms.Form


    Private Sub subURLAUBSTAGE()

        ' MON counters take only entries in intMONAT, while GES counters take every entry from the
        ' first of January to lngPcENDDAT.
        Dim dblMONURL As Double = 0

        Dim dblGESURL As Double = 0
        Dim dblMONKRA As Double = 0
        Dim dblGESKRA As Double = 0
        Dim dblMONSON As Double = 0
        Dim dblGESSON As Double = 0
        Dim dblMONKIK As Double = 0
        Dim dblGESKIK As Double = 0
        Dim dblMONBIL As Double = 0
        Dim dblGESBIL As Double = 0

        Dim intAZ As Integer = 0
        Dim intAMZEITKTO As Integer = 0
        Dim intAMTAGTYP As Integer = 0

        Dim strDATUM As String = ""
        Dim dtmDATUM As Date

        Using xConTMP As New OleDbConnection(strPcCONFIL)
            ' Appends "0101" to the year digits, giving the first of January in the same yyyymmdd
            ' integer form that PKDATUM uses.
            Dim intSUCHDAT As Integer = CInt(CStr(intJAHR) & "0101")
            Dim xSqlStr As String = "SELECT tblPersonalKalender.PKMANR, tblPersonalKalender.PKSTORT, tblPersonalKalender.PKPNNR, "
            xSqlStr += "tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
            xSqlStr += "FROM tblPersonalKalender "
            xSqlStr += "WHERE (((tblPersonalKalender.PKMANR)=?) AND "
            xSqlStr += "((tblPersonalKalender.PKSTORT)=?) AND "
            xSqlStr += "((tblPersonalKalender.PKPNNR)=?) AND "
            xSqlStr += "((tblPersonalKalender.PKDATUM) Between ? And ?))"
            xSqlStr += "ORDER BY tblPersonalKalender.PKDATUM;"
            ' OleDb binds the ? placeholders by position and ignores the parameter names, so the
            ' AddWithValue calls must keep the placeholder order.
            Using xCmdTMP As New OleDbCommand(xSqlStr, xConTMP)
                xCmdTMP.Parameters.AddWithValue("@p1", strPcMANR)
                xCmdTMP.Parameters.AddWithValue("@p2", strPcSTORT)
                xCmdTMP.Parameters.AddWithValue("@p3", strPNNR)
                xCmdTMP.Parameters.AddWithValue("@p4", intSUCHDAT)
                xCmdTMP.Parameters.AddWithValue("@p5", lngPcENDDAT)
                xConTMP.Open()
                Dim xReadTMP As OleDbDataReader = xCmdTMP.ExecuteReader
                While xReadTMP.Read
                    ' Reset for each row, so a type with no case below leaves zero minutes.
                    intAZ = 0
                    ' "H" adds 0.5, so two half days count as one vacation day; "Z", "L" and
                    ' unknown types add to no total.
                    Select Case UCase(xReadTMP.Item("PKTYP").ToString)
                        Case "U"
                            dblGESURL += 1
                        Case "H"
                            dblGESURL += 0.5
                        Case "K"
                            dblGESKRA += 1
                        Case "C"
                            dblGESKIK += 1
                        Case "S"
                            dblGESSON += 1
                        Case "B"
                            dblGESBIL += 1
                    End Select
                    Dim strANWEMERK As String = ""
                    ' Characters 5 and 6 of the yyyymmdd text are the month; for example, "…0315"
                    ' gives 3. PKDATUM must therefore render as eight digits.
                    If (CInt(xReadTMP.Item("PKDATUM").ToString.Substring(4, 2)) = intMONAT) Then
                        intAMZEITKTO = 0
                        ' Builds "d.m.yyyy" for CDate, which parses it with the current culture,
                        ' so the date is read correctly only where that culture expects
                        ' day.month.year.
                        strDATUM = CInt(xReadTMP.Item("PKDATUM").ToString.Substring(6, 2)) & "." &
                            CInt(xReadTMP.Item("PKDATUM").ToString.Substring(4, 2)) & "." &
                            CInt(xReadTMP.Item("PKDATUM").ToString.Substring(0, 4))
                        dtmDATUM = CDate(strDATUM)
                        ' With FirstDayOfWeek.System, the value 1 is the system's first day of the
                        ' week, so what each intZMSOLLAZ slot means follows that setting.
                        intWOTAG = Weekday(dtmDATUM, FirstDayOfWeek.System)
                        Select Case UCase(xReadTMP.Item("PKTYP").ToString)
                            Case "U"
                                dblMONURL += 1
                                ' A positive intZMARBZEIT takes the weekday minutes from
                                ' intZMSOLLAZ; otherwise intPNZWURL is used. Every case except "Z"
                                ' repeats this choice.
                                If (intZMARBZEIT > 0) Then
                                    intAZ = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAZ = intPNZWURL
                                End If
                                strANWEMERK = "Urlaub"
                                intAMTAGTYP = 21
                            Case "B"
                                dblMONBIL += 1
                                If (intZMARBZEIT > 0) Then
                                    intAZ = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAZ = intPNZWURL
                                End If
                                strANWEMERK = "Fortbildung"
                                intAMTAGTYP = 15
                            Case "H"
                                dblMONURL += 0.5
                                If (intZMARBZEIT > 0) Then
                                    intAZ = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAZ = intPNZWURL
                                End If
                                ' Half the day's minutes; 480 becomes 240, and an odd value such
                                ' as 465 gives 232.5, which funRUNDEN brings to zero decimals
                                ' before CInt.
                                intAZ = CInt(funRUNDEN(intAZ / 2, 0))
                                strANWEMERK = "1/2 Tag Urlaub"
                                intAMTAGTYP = 23
                            Case "K"
                                dblMONKRA += 1
                                If (intZMARBZEIT > 0) Then
                                    intAZ = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAZ = intPNZWURL
                                End If
                                strANWEMERK = "krank"
                                intAMTAGTYP = 12
                            Case "C"
                                dblMONKIK += 1
                                If (intZMARBZEIT > 0) Then
                                    intAZ = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAZ = intPNZWURL
                                End If
                                strANWEMERK = "Kind krank"
                                intAMTAGTYP = 13
                            Case "S"
                                dblMONSON += 1
                                If (intZMARBZEIT > 0) Then
                                    intAZ = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAZ = intPNZWURL
                                End If
                                strANWEMERK = "Sonderurlaub"
                                intAMTAGTYP = 22
                            ' Time-off-in-lieu always uses intPNZWURL, whatever intZMARBZEIT is.
                            Case "Z"
                                intAMZEITKTO += intPNZWURL
                                intAZ = intPNZWURL
                                strANWEMERK = "Zeitausgleich"
                                intAMTAGTYP = 51
                            Case "L"
                                If (intZMARBZEIT > 0) Then
                                    intAZ = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAZ = intPNZWURL
                                End If
                                strANWEMERK = "Berufsschule"
                                intAMTAGTYP = 14
                        End Select
                        ' Refresh repaints the label at once, because this loop runs without
                        ' yielding to the message loop.
                        lblSTAT.Text = "Urlaubstag Pers.-Nr. " & strPNNR & ": " & xReadTMP.Item("PKDATUM").ToString
                        lblSTAT.Refresh()
                        ' A separate connection is opened and closed for each month entry while
                        ' the reader still holds xConTMP open.
                        Using xConUPD As New OleDbConnection(strPcCONTMP)
                            xSqlStr = "UPDATE ttmpAnwesendMonat SET AMBEMERK = ?, AMZEITKTO = ?, AMARBZEIT = ?, AMTAGTYP = ? "
                            xSqlStr += "WHERE (((ttmpAnwesendMonat.AMTAG)=?) AND ((ttmpAnwesendMonat.AMPNNR)=?));"
                            Using xCmdUPD As New OleDbCommand(xSqlStr, xConUPD)
                                With xCmdUPD
                                    .Parameters.AddWithValue("@1", strANWEMERK)
                                    ' Type 51 writes the minutes negated into AMZEITKTO and zero
                                    ' working time; for example, intPNZWURL 480 gives -480. Every
                                    ' other type writes zero to AMZEITKTO and the minutes as time
                                    ' into AMARBZEIT.
                                    If (intAMTAGTYP <> 51) Then
                                        .Parameters.AddWithValue("@2", 0)
                                        .Parameters.AddWithValue("@3", funMinutesToTime(intAZ, 1))
                                    Else
                                        .Parameters.AddWithValue("@2", intAZ * -1)
                                        .Parameters.AddWithValue("@3", funMinutesToTime(0, 1))
                                    End If
                                    .Parameters.AddWithValue("@4", intAMTAGTYP)
                                    ' The day of the month, together with AMPNNR, selects the
                                    ' single day row to update.
                                    .Parameters.AddWithValue("@5", CByte(xReadTMP.Item("PKDATUM").ToString.Substring(6, 2)))
                                    .Parameters.AddWithValue("@6", strPNNR)
                                End With
                                xConUPD.Open()
                                xCmdUPD.ExecuteNonQuery()
                                xConUPD.Close()
                                xConUPD.Dispose()
                            End Using
                        End Using
                    End If
                End While
                xCmdTMP.Dispose()
                xConTMP.Close()
                xConTMP.Dispose()
            End Using
        End Using

        '## Urlaubsrückstellung aktualisieren
        Using xConLauf As New OleDbConnection(strPcCONTMP)
            ' Runs after the loop so the counts are complete; the WHERE clause has no day filter,
            ' so every row of the employee receives the same totals.
            Dim xSqlStr As String = "UPDATE ttmpAnwesendMonat SET AMMONURL = ?, AMMONKRA = ?, AMMONSON = ?, AMMONKIK = ?, AMMONBIL = ?, "
            xSqlStr += "AMGESURL = ?, AMGESKRA = ?, AMGESSON = ?, AMGESKIK = ?, AMGESBIL = ?, AMURLANSPR = ?,  AMURLVERF = ? "
            xSqlStr += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
            Using xCmdLau As New OleDbCommand(xSqlStr, xConLauf)
                With xCmdLau
                    .Parameters.AddWithValue("@1", dblMONURL)
                    .Parameters.AddWithValue("@2", dblMONKRA)
                    .Parameters.AddWithValue("@3", dblMONSON)
                    .Parameters.AddWithValue("@4", dblMONKIK)
                    .Parameters.AddWithValue("@5", dblMONBIL)
                    .Parameters.AddWithValue("@6", dblGESURL)
                    .Parameters.AddWithValue("@7", dblGESKRA)
                    .Parameters.AddWithValue("@8", dblGESSON)
                    .Parameters.AddWithValue("@9", dblGESKIK)
                    .Parameters.AddWithValue("@10", dblGESBIL)
                    ' Example: 30 entitlement days plus 2.5 carried over and 12.5 year vacation
                    ' days give AMURLANSPR 32.5 and AMURLVERF 20.
                    .Parameters.AddWithValue("@11", (dblPNURLTAGE + dblPNRESTURL))
                    .Parameters.AddWithValue("@12", (dblPNURLTAGE + dblPNRESTURL - dblGESURL))
                    .Parameters.AddWithValue("@13", strPNNR)
                End With
                xConLauf.Open()
                xCmdLau.ExecuteNonQuery()
                xConLauf.Close()
                xConLauf.Dispose()
            End Using
        End Using

        ' Clears the progress text once both updates are done.
        lblSTAT.Text = ""
        lblSTAT.Refresh()

    End Sub

End Class
