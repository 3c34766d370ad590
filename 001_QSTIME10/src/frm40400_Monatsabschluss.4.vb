Imports System.Data.OleDb

Partial Public Class frm40400_Monatsabschluss
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked, subEXPDATEV runs after the monthly rows have been written and the monthly and
    ''' temporary sources have been closed.
    ''' </summary>
    Friend WithEvents cbxDATEV As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Writes one tblMonatsabschluss row per employee and month from ttmpAnwesendMonat, optionally
    ''' exports, then recalculates the time-account balance and the remaining vacation days for
    ''' every employee of the last processed client and location.
    ''' </summary>
    Private Sub BUTH04_Click(sender As System.Object, e As System.EventArgs) Handles BUTH04.Click

        Dim dblURLSOLL As Double
        Dim strAUSGABE As String

        Try

            With cDB

                ' Collapses the daily rows of ttmpAnwesendMonat into one row per employee and
                ' month: worked and target minutes are summed, while the time-account difference
                ' is averaged. The AMMON* counters are grouping keys, so they must be equal across
                ' an employee's rows, or that employee yields several rows.
                strPcSQL = "SELECT DISTINCT ttmpAnwesendMonat.AMMAND, ttmpAnwesendMonat.AMSTORT, ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMMONAT, "
                strPcSQL = strPcSQL + "ttmpAnwesendMonat.AMJAHR, ttmpAnwesendMonat.AMPNBEMERK, Sum(ttmpAnwesendMonat.AMAZMIN) AS SUMAZMIN, "
                strPcSQL = strPcSQL + "Sum(ttmpAnwesendMonat.AMAZSOLL) AS SUMAZSOLL, Avg([AMGESZSNMIN]-[AMGESZSAMIN]) AS SUMZEITKTO, ttmpAnwesendMonat.AMMONURL, "
                strPcSQL = strPcSQL + "ttmpAnwesendMonat.AMMONSON, ttmpAnwesendMonat.AMMONBIL, ttmpAnwesendMonat.AMMONKRA, ttmpAnwesendMonat.AMMONKIK, "
                strPcSQL = strPcSQL + "ttmpAnwesendMonat.AMMONFEH FROM ttmpAnwesendMonat "
                strPcSQL = strPcSQL + "GROUP BY ttmpAnwesendMonat.AMMAND, ttmpAnwesendMonat.AMSTORT, ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMMONAT, "
                strPcSQL = strPcSQL + "ttmpAnwesendMonat.AMJAHR, ttmpAnwesendMonat.AMPNBEMERK, ttmpAnwesendMonat.AMMONURL, ttmpAnwesendMonat.AMMONSON, "
                strPcSQL = strPcSQL + "ttmpAnwesendMonat.AMMONBIL, ttmpAnwesendMonat.AMMONKRA, ttmpAnwesendMonat.AMMONKIK, ttmpAnwesendMonat.AMMONFEH;"

                .tAM_OPEN_SQL()
                .tMO_OPEN()

                ' An empty temporary table means no print output has been built yet, so there is
                ' nothing to close and the procedure stops here.
                If .dtAMF.Rows.Count = 0 Then
                    If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                        strPcERRTXT = "Bitte zunächst eine Druckausgabe erstellen! "
                        MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    .tAM_CLOSE_SQL()
                    Exit Sub
                End If

                ' When showMesForm returns False, the built-in Yes/No prompt is used; otherwise
                ' the answer is taken from intRESP.
                If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                    strPcERRTXT = "Soll jetzt der Monatsabschluss erstellt werden?"
                    intPcRSLT = MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                Else
                    intPcRSLT = intRESP
                End If

                If intPcRSLT <> vbYes Then
                    Exit Sub
                End If

                ' strPcMANR and strPcSTORT are overwritten on every row, so after the loop they
                ' hold the client and location of the last row, and the personnel query below uses
                ' those values.
                For Each .drAMF In .dtAMF.Rows

                    strPcMANR = .drAMF("AMMAND").ToString
                    strPcSTORT = .drAMF("AMSTORT").ToString
                    .tMOPNNR = .drAMF("AMPNNR").ToString
                    .tMOMONAT = .drAMF("AMMONAT")
                    .tMOJAHR = .drAMF("AMJAHR")

                    ' A row is written only when tMO_FIND returns True. A positive tMOLFDNR means
                    ' drMO holds an existing closing for this month, which is deleted first so
                    ' that the new row replaces it instead of duplicating it.
                    If .tMO_FIND() = True Then

                        If .tMOLFDNR > 0 Then
                            .drMO.Delete()
                        End If

                        .drMO = .dtMO.NewRow
                        .drMO("MOMANR") = .drAMF("AMMAND")
                        .drMO("MOSTORT") = .drAMF("AMSTORT")
                        .drMO("MOPNNR") = .drAMF("AMPNNR")
                        .drMO("MOJAHR") = .drAMF("AMJAHR")
                        .drMO("MOMONAT") = .drAMF("AMMONAT")
                        .drMO("MOBEMERK") = .drAMF("AMPNBEMERK")
                        .drMO("MOGESAZ") = .drAMF("SUMAZMIN")
                        .drMO("MOSTDAZ") = .drAMF("SUMAZSOLL")
                        .drMO("MOKTOAZ") = .drAMF("SUMZEITKTO")
                        .drMO("MOURLTG") = .drAMF("AMMONURL")
                        .drMO("MOSOUTG") = .drAMF("AMMONSON")
                        .drMO("MOFORTG") = .drAMF("AMMONBIL")
                        .drMO("MOKRATG") = .drAMF("AMMONKRA")
                        .drMO("MOKIKTG") = .drAMF("AMMONKIK")
                        .drMO("MOFEHLT") = .drAMF("AMMONFEH")
                        .dtMO.Rows.Add(.drMO)

                    End If
                Next

                ' Deletions and new rows are collected in dtMO during the loop and passed to
                ' tMO_UPDATE in one call afterwards.
                .tMO_UPDATE()
                .tMO_CLOSE()
                .tAM_CLOSE_SQL()

                If cbxDATEV.Checked = True Then
                    subEXPDATEV()
                End If

                ' Time-account balance as a Long: MOKTOAZ values are added to it and the daily
                ' target minutes are subtracted from it.
                Dim dblZKSALDO As Long
                ' Start date of the time account as a yyyymmdd number, used to filter calendar
                ' days.
                Dim dblZKSALDOY As Long
                Dim dblZKSTDTAG As Double
                Dim strZKABDATUM As String
                Dim strZKAGDAT As String
                Dim intZKJAHR As Integer
                Dim intZKMONAT As Integer
                Dim intAZMIN As Integer
                Dim intWDAY As Integer
                Dim dtDATE As Date


                strPcSQL = "SELECT tblPersonal.PNID, tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNNR, tblPersonal.PNZKABDAT, tblPersonal.PNZKSALDO, "
                strPcSQL = strPcSQL + "tblPersonal.PNZKTO, tblPersonal.PNZKANF, tblPersonal.PNZMNR, tblPersonal.PNURLTAGE, tblPersonal.PNURLANF "
                strPcSQL = strPcSQL + "FROM tblPersonal "
                strPcSQL = strPcSQL + "WHERE (((tblPersonal.PNMANR)=?) And ((tblPersonal.PNSTORT)=?)) "
                strPcSQL = strPcSQL + "ORDER BY tblPersonal.PNNR;"

                ' Selects every employee of the client and location left over from the monthly
                ' loop, ordered by PNNR.
                .cmPNF = .CRECOMM(strPcSQL, strPcMANR, strPcSTORT)
                .tPN_OPEN_SQL()


                If .dtPNF.Rows.Count > 0 Then

                    For Each .drPNF In .dtPNF.Rows

                        Dim bolZK_GLEICH As Boolean = False

                        ' A null PNZKTO is treated like False, so only employees with a true flag
                        ' get their balance recalculated.
                        If Not .drPNF("PNZKTO") Is DBNull.Value Then

                            If .drPNF("PNZKTO") Then
                                bolZK_GLEICH = True
                            End If

                        End If

                        If bolZK_GLEICH = True Then

                            If Not .drPNF("PNZKANF") Is DBNull.Value Then
                                dblZKSALDO = CInt(.drPNF("PNZKANF"))
                            Else
                                dblZKSALDO = 0
                            End If

                            strZKABDATUM = If(.drPNF("PNZKABDAT") Is DBNull.Value, "0", .drPNF("PNZKABDAT").ToString)
                            intZKJAHR = Strings.Left(strZKABDATUM, 4)
                            intZKMONAT = Strings.Right(strZKABDATUM, 2)
                            dblZKSALDOY = CStr(intZKJAHR) & Format(intZKMONAT, "00") & "01"

                            strPcSQL = "SELECT tblMonatsabschluss.MOMANR, tblMonatsabschluss.MOSTORT, tblMonatsabschluss.MOPNNR, tblMonatsabschluss.MOJAHR, tblMonatsabschluss.MOMONAT, "
                            strPcSQL = strPcSQL & "tblMonatsabschluss.MOKTOAZ FROM tblMonatsabschluss "
                            strPcSQL = strPcSQL & "WHERE (((tblMonatsabschluss.MOMANR)=?) And ((tblMonatsabschluss.MOSTORT)=?) And ((tblMonatsabschluss.MOPNNR)=?) And "
                            strPcSQL = strPcSQL & "((tblMonatsabschluss.MOJAHR)=?) And ((tblMonatsabschluss.MOMONAT)>=?)) "
                            strPcSQL = strPcSQL & "ORDER BY tblMonatsabschluss.MOJAHR, tblMonatsabschluss.MOMONAT;"

                            Dim dbaZK_COMM As New OleDbCommand
                            Dim dbaZK_ADAP As New OleDbDataAdapter
                            Dim dtaZK_TABL As New DataTable
                            Dim drZK_ROW As DataRow

                            ' Adds up MOKTOAZ from the closings of the closed year, from the start
                            ' month when the account began that year, on top of the starting value;
                            ' earlier years stand in PNZKANF since the year-end closing.
                            dbaZK_COMM = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, CStr(.drPNF("PNNR")), Math.Max(intZKJAHR, intJAHR), If(intZKJAHR < intJAHR, 1, intZKMONAT))
                            dbaZK_ADAP.SelectCommand = dbaZK_COMM
                            dbaZK_ADAP.Fill(dtaZK_TABL)

                            If dtaZK_TABL.Rows.Count > 0 Then
                                For Each drZK_ROW In dtaZK_TABL.Rows
                                    dblZKSALDO = dblZKSALDO + CLng(drZK_ROW("MOKTOAZ"))
                                Next
                            End If

                            dbaZK_COMM.Dispose()
                            dbaZK_ADAP.Dispose()
                            dtaZK_TABL.Clear()
                            dtaZK_TABL.Dispose()

                            Dim strSQLFRAGMENT As String

                            strSQLFRAGMENT = "SELECT tblPersonalKalender.PKMANR, tblPersonalKalender.PKSTORT, tblPersonalKalender.PKPNNR, tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
                            strSQLFRAGMENT = strSQLFRAGMENT & "FROM tblPersonalKalender "
                            strSQLFRAGMENT = strSQLFRAGMENT & "WHERE (((tblPersonalKalender.PKMANR)=?) And ((tblPersonalKalender.PKSTORT)=?) And ((tblPersonalKalender.PKPNNR)=?) And "
                            ' Only calendar entries of type 'Z' dated after the account start are
                            ' taken; each of them reduces the balance by that weekday's target
                            ' time.
                            strSQLFRAGMENT = strSQLFRAGMENT & "((tblPersonalKalender.PKDATUM)>?) And ((tblPersonalKalender.PKTYP)='Z'));"

                            .cmPKF = .CRECOMM(strSQLFRAGMENT, strPcMANR, strPcSTORT, CStr(.drPNF("PNNR")), dblZKSALDOY)

                            If .dtPKF.Rows.Count > 0 Then
                                For Each .drPKF In .dtPKF.Rows
                                    ' PKDATUM is read as yyyymmdd and rearranged to dd.mm.yyyy
                                    ' before CDate parses it. For example, "20230415" becomes
                                    ' "15.04.2023", which a German culture parses as 15 April
                                    ' 2023.
                                    strZKAGDAT = Strings.Right(.drPKF("PKDATUM"), 2) + "." + Mid(.drPKF("PKDATUM"), 5, 2) + "." + Strings.Left(.drPKF("PKDATUM"), 4)
                                    dtDATE = CDate(strZKAGDAT)
                                    ' With vbMonday, Monday is 1 and Sunday is 7, which is the
                                    ' value matched against ZTTAG in the time model.
                                    intWDAY = Weekday(dtDATE, vbMonday)
                                    strSQLFRAGMENT = "SELECT tblZeitmodell.ZMMANR, tblZeitmodell.ZMSTORT, tblZeitmodell.ZMNR, tblZeitmodellTag.ZTTAG, tblZeitmodellTag.ZTAZ "
                                    strSQLFRAGMENT = strSQLFRAGMENT & "FROM tblZeitmodell INNER JOIN tblZeitmodellTag ON tblZeitmodell.ZMLFDNR = tblZeitmodellTag.ZTZMLFD "
                                    strSQLFRAGMENT = strSQLFRAGMENT & "WHERE (((tblZeitmodell.ZMMANR)=?) AND ((tblZeitmodell.ZMSTORT)=?) AND ((tblZeitmodell.ZMNR)=?) AND ((tblZeitmodellTag.ZTTAG)=?)) "
                                    strSQLFRAGMENT = strSQLFRAGMENT & "ORDER BY tblZeitmodellTag.ZTTAG;"
                                    ' Looks up the target time for this weekday in the employee's
                                    ' time model PNZMNR.
                                    .cmZMF = .CRECOMM(strSQLFRAGMENT, strPcMANR, strPcSTORT, CStr(.drPNF("PNZMNR")), intWDAY)
                                    If .dtZMF.Rows.Count > 0 Then
                                        For Each .drZMF In .dtZMF.Rows
                                            If Not .drZMF("ZTAZ") Is DBNull.Value Then
                                                .tZTAZ = .drZMF("ZTAZ")
                                                ' ZTAZ is read as hours.minutes, not decimal hours.
                                                ' For example, 7.30 gives 7 * 60 = 420, and the
                                                ' fraction 0.30 after funRUNDEN(…, 2) gives 30, so
                                                ' 450 minutes are subtracted.
                                                intAZMIN = CInt(Int(.tZTAZ)) * 60
                                                dblZKSTDTAG = .tZTAZ - Int(.tZTAZ)
                                                dblZKSTDTAG = funRUNDEN(dblZKSTDTAG, 2)
                                                dblZKSTDTAG = dblZKSTDTAG * 100
                                                intAZMIN = intAZMIN + CInt(dblZKSTDTAG)
                                                dblZKSALDO = dblZKSALDO - intAZMIN
                                            End If
                                        Next
                                    End If
                                    ' Called once per calendar day, so each weekday lookup is
                                    ' closed before the next one is made.
                                    .tZMF_CLOSE()
                                Next
                            End If
                            .tPK_CLOSE_SQL()

                            ' The balance is written back into the SQL text as a whole number and
                            ' run through tFIL_EXECUTE, which executes the statement just placed
                            ' in strPcSQL.
                            strPcSQL = "UPDATE tblPersonal SET tblPersonal.PNZKSALDO = " & CStr(dblZKSALDO) & " WHERE (((tblPersonal.PNID)=" & CInt(.drPNF("PNID")) & "));"
                            .tFIL_EXECUTE()

                        End If

                        ' Reset for each employee, so one person's vacation total never carries
                        ' over to the next.
                        dblURLSOLL = 0

                        Dim dbaUR_COMM As New OleDbCommand
                        Dim dbaUR_ADAP As New OleDbDataAdapter
                        Dim dtaUR_TABL As New DataTable
                        Dim drUR_ROW As DataRow

                        dtaUR_TABL.Clear()

                        ' An aggregate without matching rows still returns one row with a null
                        ' sum, which is why the loop below checks for DBNull instead of relying on
                        ' the row count.
                        strPcSQL = "SELECT Sum(tblMonatsabschluss.MOURLTG) AS SUMURLTG "
                        strPcSQL = strPcSQL & "From tblMonatsabschluss "
                        strPcSQL = strPcSQL & "WHERE (((tblMonatsabschluss.MOMANR)=?) AND ((tblMonatsabschluss.MOSTORT)=?) AND "
                        strPcSQL = strPcSQL & "((tblMonatsabschluss.MOPNNR)=?) AND ((tblMonatsabschluss.MOJAHR)=?));"

                        dbaUR_COMM = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, .drPNF("PNNR").ToString, intJAHR)
                        dbaUR_ADAP.SelectCommand = dbaUR_COMM
                        dbaUR_ADAP.Fill(dtaUR_TABL)

                        For Each drUR_ROW In dtaUR_TABL.Rows
                            If Not drUR_ROW("SUMURLTG") Is DBNull.Value Then
                                dblURLSOLL = dblURLSOLL + CDbl(drUR_ROW("SUMURLTG"))
                            End If
                        Next

                        dbaUR_COMM.Dispose()
                        dbaUR_ADAP.Dispose()
                        dtaUR_TABL.Clear()
                        dtaUR_TABL.Dispose()

                        If Not .drPNF("PNURLTAGE") Is DBNull.Value Then
                            ' Remaining vacation is the annual entitlement minus the days booked
                            ' in intJAHR. For example, 30 − 12.5 = 17.5.
                            dblURLSOLL = CDbl(.drPNF("PNURLTAGE")) - dblURLSOLL
                        End If

                        ' Converting the Double to text follows the current culture, which may use
                        ' a comma as decimal separator; replacing it with a dot keeps the SQL
                        ' literal valid, so 17,5 is written as 17.5.
                        strPcSQL = "UPDATE tblPersonal SET tblPersonal.PNVERFURL = " & Replace(dblURLSOLL, ",", ".") & " "
                        strPcSQL = strPcSQL & "WHERE (((tblPersonal.PNID)=" & CInt(.drPNF("PNID")) & "));"
                        .tFIL_EXECUTE()

                    Next

                End If

                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "Der Monatsabschluss für " & intMONAT & "/" & intJAHR & " wurde erstellt."
                    MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                    cMES.funPROTOKOLL(strPcERRTXT)
                End If

            End With

            With Me
                ' Builds the label text from the combo box selections, for example "4.2023" when
                ' month 4 and year 2023 are chosen.
                strAUSGABE = .cbxMONAT.Text + "." + .cbxJAHR.Text
                .lblMOAB.Text = "letzter Monatsabschluss:  " + strAUSGABE
            End With

        Catch ex As Exception

            ' The message carries the exception text plus the last 50 characters of the stack
            ' trace, shown under both labels.
            strPcERRMES = ex.Message & vbLf & _
                    "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & _
                    "Source: " & Strings.Right(ex.StackTrace, 50)

            ' As with the other messages, the built-in error box is shown only when showMesForm
            ' returns False.
            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Buchen Monatsabschluss: " + strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

    End Sub

End Class
