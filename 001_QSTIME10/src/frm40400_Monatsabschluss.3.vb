Imports System.Data.OleDb

Partial Public Class frm40400_Monatsabschluss
    Inherits System.Windows.Forms.Form

#Region "Private Konstanten, Variables"
    ''' <summary>
    ''' Dates as yyyyMMdd strings for the first and last day of the chosen month, for example
    ''' "20240201" and "20240229".
    ''' </summary>
    Private strVONDAT, strBISDAT As String
    ''' <summary>
    ''' intTOTALMIN is reset to 0 for each employee just before the chain of per-employee steps
    ''' starts.
    ''' </summary>
    Private intTOTALMIN As Integer
    ''' <summary>
    ''' Each flag that is False adds one working day per week when dblPNARBTAG is built for an
    ''' employee.
    ''' </summary>
    Private bolFREIMO, bolFREIDI, bolFREIMI, bolFREIDO, bolFREIFR,
        bolFREISA, bolFREISO As Boolean

    ''' <summary>
    ''' Number of days in the chosen month, always 28 to 31 for a valid month, so a Byte is enough.
    ''' </summary>
    Private bytMAXTAG As Byte

    ''' <summary>
    ''' Reallocated with upper bound 7, which gives eight elements, on every run.
    ''' </summary>
    Private intZMWOAZ() As Integer

    ''' <summary>
    ''' Fields for the current employee. They are overwritten on every reader row and carry that
    ''' employee's data into the sub steps.
    ''' </summary>
    Private strPNNAME, strPNNR As String
    Private dblPNURLTAGE, dblPNRESTURL, dblPNARBTAG As Double
    Private intPNWOAZ, intPNZWURL As Integer
    Private strPNZMNR As String
    ''' <summary>
    ''' intPNZKABDAT and intPNZKANF become 0 when their column is DBNull. intPNZKVORTRAG always
    ''' starts at 0 for each employee.
    ''' </summary>
    Private intPNZKABDAT, intPNZKVORTRAG As Integer
    Private bolPNFLEX, bolPNZKTO As Boolean
    Private intPNZKANF As Integer

    ''' <summary>
    ''' One value per month, read from PNUEAUS01 to PNUEAUS12, with DBNull read as 0.
    ''' </summary>
    Private dblPNUEAUS01, dblPNUEAUS02, dblPNUEAUS03, dblPNUEAUS04,
        dblPNUEAUS05, dblPNUEAUS06, dblPNUEAUS07, dblPNUEAUS08,
        dblPNUEAUS09, dblPNUEAUS10, dblPNUEAUS11, dblPNUEAUS12 As Double

    ''' <summary>
    ''' intZMTAG and intZMARBZEIT come from subZEITMODELL. When intZMARBZEIT is positive, they
    ''' replace PNWOAZ and the weekday count.
    ''' </summary>
    Private intZMTAG, intZMARBZEIT As Integer
    Private strPNABTL, strABBZEZ As String

#End Region

    Friend WithEvents chkDEV As System.Windows.Forms.CheckBox
    Friend WithEvents prb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblSTAT As System.Windows.Forms.Label


    ''' <summary>
    ''' Checks the month, works out the period bounds and empties ttmpAnwesendMonat. It then counts
    ''' employees for the progress bar, runs the fixed chain of steps for each matching active
    ''' employee, and finally builds the print query and opens the preview.
    ''' </summary>
    Private Sub BUTH03_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles BUTH03.Click

        ' Only the month is checked. The year text goes straight to CInt.
        If cbxMONAT.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 5, "DE") Then
                strPcERRTXT = "Eingabe <Monat> fehlt!"
                MessageBox.Show(strPcERRTXT, "QUISY Time Error",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The run stops here, before anything is deleted.
            cbxMONAT.Focus()
            Exit Sub
        End If

        ReDim intZMWOAZ(7)
        Array.Clear(intZMWOAZ, 0, 6)

        intJAHR = CInt(cbxJAHR.Text)
        intMONAT = CInt(cbxMONAT.Text)
        ' Example: year 2024 and month 3 give "20240301", which CLng turns into 20240301 for
        ' lngPcANFDAT.
        strVONDAT = intJAHR & Format(intMONAT, "00") & "01"
        lngPcANFDAT = CLng(strVONDAT)

        ' February 2024 is a leap year and gives 29; February 2023 gives 28. A month outside 1 to
        ' 12 matches no case, so bytMAXTAG keeps its earlier value, which is 0 on the first run.
        Select Case intMONAT
            Case 1, 3, 5, 7, 8, 10, 12
                bytMAXTAG = 31
            Case 4, 6, 9, 11
                bytMAXTAG = 30
            Case 2
                bytMAXTAG = If(Date.IsLeapYear(intJAHR), 29, 28)
        End Select
        ' Example: 2024 and month 2 give "20240229".
        strBISDAT = intJAHR & Format(intMONAT, "00") &
        Format(bytMAXTAG, "00")
        lngPcENDDAT = CLng(strBISDAT)

        ' Emptied on every run, so rows from an earlier run do not stay in ttmpAnwesendMonat.
        Dim cmdDelete As New OleDbCommand(
           "DELETE ttmpAnwesendMonat.* FROM ttmpAnwesendMonat;", cDB.conTMP)

        cDB.conTMP.Open()
        cmdDelete.ExecuteNonQuery()
        cmdDelete.Dispose()
        cDB.conTMP.Close()

        ' Anzahl lesen
        intPcGES = 0

        ' This count ignores the staff, department and active filters. It is used only as the
        ' progress bar maximum.
        Using connection As New OleDbConnection(strPcCONFIL)
            Dim strSql As String =
                    "SELECT Count(tblPersonal.PNNR) AS AnzahlvonPNNR " &
                    "FROM tblPersonal "
            ' OLE DB binds the ? placeholders by position. The @p names are ignored, so the order
            ' of AddWithValue calls must match the order of the ? marks.
            strSql &= "WHERE(((tblPersonal.PNMANR) = ?) And ((tblPersonal.PNSTORT) = ?));"
            Using cmd As New OleDbCommand(strSql, connection)
                cmd.Parameters.AddWithValue("@p1", strPcMANR)
                cmd.Parameters.AddWithValue("@p2", strPcSTORT)
                connection.Open()
                intPcGES = CInt(cmd.ExecuteScalar)
                cmd.Dispose()
                connection.Close()
                connection.Dispose()
            End Using
        End Using

        Using connection As New OleDbConnection(strPcCONFIL)
            Dim strSql As String =
                "SELECT tblPersonal.*, tblAbteilung.ABBEZ, tblPersonal.PNMANR, tblPersonal.PNSTORT " &
                "From tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) " &
                "AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) "
            ' The six parameters bind in this order: MANR, STORT, staff from, staff to, department
            ' from, department to.
            strSql &= "WHERE (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND ((tblPersonal.PNNR) Between ? And ?) AND "
            ' Only active employees are read. The inner join also drops employees whose department
            ' has no match in tblAbteilung for the same MANR and STORT.
            strSql &= "((tblPersonal.PNABTL) Between ? And ?) AND ((tblPersonal.PNAKTIV)=True)) "
            strSql &= "ORDER BY tblPersonal.PNNR;"

            Using command As New OleDbCommand(strSql, connection)
                command.Parameters.AddWithValue("@p1", strPcMANR)
                command.Parameters.AddWithValue("@p2", strPcSTORT)
                command.Parameters.AddWithValue("@p3", cbxVONPN.Text)
                command.Parameters.AddWithValue("@p4", cbxBISPN.Text)

                ' von bis Abteilung
                command.Parameters.AddWithValue("@p5", cbxVONABTL.Text)
                command.Parameters.AddWithValue("@p6", cbxBISABTL.Text)

                connection.Open()

                Dim objRDR As OleDbDataReader = command.ExecuteReader
                ' With no matching rows the loop is skipped, and the preview still opens on the
                ' emptied table.
                If objRDR.HasRows Then
                    intPcAKT = 0

                    prb01.Maximum = intPcGES

                    While objRDR.Read

                        intPcAKT = intPcAKT + 1
                        prb01.Value = intPcAKT

                        strPNNR = objRDR("PNNR").ToString
                        ' Trim removes the leading blank when PNTITEL is empty: "" & " " & "Nach,
                        ' Vor" becomes "Nach, Vor".
                        strPNNAME = Trim(objRDR("PNTITEL").ToString & " " &
                                         objRDR("PNNACH").ToString & ", " &
                                         objRDR("PNVOR").ToString)

                        ' PNURLTAGE, PNRESTURL and, further down, PNZWURL must never be DBNull,
                        ' because CDbl or CInt on DBNull.Value throws an InvalidCastException.
                        dblPNURLTAGE = CDbl(objRDR("PNURLTAGE"))
                        dblPNRESTURL = CDbl(objRDR("PNRESTURL"))
                        strPNZMNR = objRDR("PNZMNR").ToString

                        If objRDR("PNZKABDAT") Is DBNull.Value Then
                            intPNZKABDAT = 0
                        Else
                            intPNZKABDAT = CInt(objRDR("PNZKABDAT"))
                        End If

                        intPNZKVORTRAG = 0
                        intPNZKANF = If(objRDR("PNZKANF") Is DBNull.Value, 0, CInt(objRDR("PNZKANF")))

                        strPNABTL = objRDR("PNABTL").ToString
                        strABBZEZ = objRDR("ABBEZ").ToString

                        ' Example: if only the Saturday and Sunday flags are True, the result is
                        ' 5.
                        dblPNARBTAG = 0
                        If Not bolFREIMO Then dblPNARBTAG += 1
                        If Not bolFREIDI Then dblPNARBTAG += 1
                        If Not bolFREIMI Then dblPNARBTAG += 1
                        If Not bolFREIDO Then dblPNARBTAG += 1
                        If Not bolFREIFR Then dblPNARBTAG += 1
                        If Not bolFREISA Then dblPNARBTAG += 1
                        If Not bolFREISO Then dblPNARBTAG += 1

                        dblPNUEAUS01 = If(objRDR("PNUEAUS01") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS01")))
                        dblPNUEAUS02 = If(objRDR("PNUEAUS02") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS02")))
                        dblPNUEAUS03 = If(objRDR("PNUEAUS03") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS03")))
                        dblPNUEAUS04 = If(objRDR("PNUEAUS04") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS04")))
                        dblPNUEAUS05 = If(objRDR("PNUEAUS05") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS05")))
                        dblPNUEAUS06 = If(objRDR("PNUEAUS06") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS06")))
                        dblPNUEAUS07 = If(objRDR("PNUEAUS07") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS07")))
                        dblPNUEAUS08 = If(objRDR("PNUEAUS08") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS08")))
                        dblPNUEAUS09 = If(objRDR("PNUEAUS09") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS09")))
                        dblPNUEAUS10 = If(objRDR("PNUEAUS10") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS10")))
                        dblPNUEAUS11 = If(objRDR("PNUEAUS11") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS11")))
                        dblPNUEAUS12 = If(objRDR("PNUEAUS12") Is DBNull.Value, 0, CDbl(objRDR("PNUEAUS12")))

                        ' Must run after strPNZMNR is set and before the check below reads
                        ' intZMARBZEIT.
                        subZEITMODELL()     ' ZMTAG, ZMARBZEIT

                        ' Example: intZMARBZEIT 2400 and intZMTAG 5 give intPNWOAZ 2400 and
                        ' dblPNARBTAG 5. A value of 0 keeps the PNWOAZ column and the weekday
                        ' count.
                        If intZMARBZEIT > 0 Then
                            intPNWOAZ = intZMARBZEIT
                            dblPNARBTAG = intZMTAG
                        Else
                            intPNWOAZ = If(objRDR("PNWOAZ") Is DBNull.Value, 0, CInt(objRDR("PNWOAZ")))
                        End If

                        intPNZWURL = CInt(objRDR("PNZWURL"))
                        bolPNFLEX = If(objRDR("PNFLEX") Is DBNull.Value, False, CBool(objRDR("PNFLEX")))
                        bolPNZKTO = If(objRDR("PNZKTO") Is DBNull.Value, False, CBool(objRDR("PNZKTO")))

                        ' The steps run in this fixed order for each employee, and each reads the
                        ' fields set above.
                        intTOTALMIN = 0
                        subSALDOZEITKTO()
                        subALLETAGE()
                        subFEIERTAGE()
                        subURLAUBSTAGE()
                        subBUCHUNGEN()
                        subSUMARBZEIT()

                    End While

                    command.Dispose()
                    connection.Close()
                    connection.Dispose()
                End If
            End Using
        End Using

        ' Resets the bar so a later run starts from an empty bar.
        prb01.Value = 0
        prb01.Maximum = 0
        prb01.Refresh()

        ' The print query is kept in strPcSQLDRU and read when the preview form is shown.
        strPcSQLDRU = "SELECT DISTINCT ttmpAnwesendMonat.AMABTLNR, ttmpAnwesendMonat.AMABTLTX, ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMPNNAME, ttmpAnwesendMonat.AMJAHR, "
        strPcSQLDRU &= "ttmpAnwesendMonat.AMMONAT, ttmpAnwesendMonat.AMPNBEMERK, ttmpAnwesendMonat.AMKSNR, ttmpAnwesendMonat.AMKSTX, ttmpAnwesendMonat.AMGESARB, ttmpAnwesendMonat.AMTXSOLL, "
        strPcSQLDRU &= "ttmpAnwesendMonat.AMGESZSNTX, ttmpAnwesendMonat.AMMONURL, ttmpAnwesendMonat.AMURLVERF, ttmpAnwesendMonat.AMMONSON, ttmpAnwesendMonat.AMMONFEH, ttmpAnwesendMonat.AMMONKIK, "
        strPcSQLDRU &= "ttmpAnwesendMonat.AMMONBIL, ttmpAnwesendMonat.AMMONKRA "
        strPcSQLDRU &= "From ttmpAnwesendMonat "

        ' If neither radio button is checked, there is no ORDER BY and strPcREPNR keeps its
        ' earlier value.
        If rbt1.Checked Then
            strPcSQLDRU &= "ORDER BY ttmpAnwesendMonat.AMPNNR;"
            strPcREPNR = "40400A"
        End If

        If rbt2.Checked Then
            strPcSQLDRU &= "ORDER BY ttmpAnwesendMonat.AMABTLNR, ttmpAnwesendMonat.AMPNNR;"
            strPcREPNR = "40400B"
        End If

        lblSTAT.Text = ""
        lblSTAT.Refresh()
        ' Example: month 3 of 2024 gives "Monat / Jahr: 03 / 2024".
        strPcDRUPARA1 = "Monat / Jahr: " & Format(intMONAT, "00") & " / " & intJAHR

        ' When the box is checked, the report is flagged for design mode and the fact is written
        ' to the log.
        If chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report " & strPcREPNR & " im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If

        ' The preview opens only after every employee has been processed.
        frmPREVIEW_TMP.Show()
        frmPREVIEW_TMP.WindowState = FormWindowState.Maximized
    End Sub

End Class
