''' <summary>
''' Collects department, cost-centre and staff-number ranges, plus year and month ranges for the
''' leave list, and prefills each range from the lowest and highest keys found on load. It then
''' hands the chosen query, report number and design flag to a preview form through the shared strPc
''' and bolPc values. For the leave list it first rebuilds ttmpUrlaubsliste: one row per staff
''' member and month, whose day cells are then filled from tblPersonalKalender.
''' </summary>
Public Class frm40110_Personallisten

    'DECLARATIVES 
    Dim strVONABTL As String = ""
    ''' <summary>
    ''' The range fields start empty because Load uses the empty string to spot the first row of
    ''' each ordered query. The print handlers later overwrite them from the text boxes.
    ''' </summary>
    Dim strBISABTL As String = ""
    Dim strVONKST As String = ""
    Dim strBISKST As String = ""
    Dim strVONPNR As String = ""
    Dim strBISPNR As String = ""
    ''' <summary>
    ''' Holds the yyyymm and yyyymmdd text built in subURLAUB before it is converted into the
    ''' integer fields.
    ''' </summary>
    Dim strDATUM As String
    ''' <summary>
    ''' The JAMO fields hold year and month as yyyymm and the DAT fields hold yyyymmdd, so plain
    ''' integer comparison orders them the same way as the dates.
    ''' </summary>
    Dim intVONJA, intBISJA, intVONMO, intBISMO, intVONDAT, intBISDAT, intVONJAMO, intBISJAMO As Integer
    Dim bytMONAT As Byte
    ''' <summary>
    ''' Shared loop counter for Load and subURLAUB; subURLAUB also reuses it as a column ordinal.
    ''' </summary>
    Dim intI As Integer

    ''' <summary>
    ''' Receives the first day of each month so its weekday can be taken.
    ''' </summary>
    Dim datDATUM As Date

    Private Sub btnBACK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the window size and position that Load restores, then closes the staff query. Any
    ''' failure only trips a debug assertion and is written to the trace, so the form still closes.
    ''' </summary>
    Private Sub frm40110_Personallisten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try

            My.Settings.frm40110_Personallisten_Size = Me.Size
            My.Settings.frm40110_Personallisten_Position = Me.Location
            My.Settings.Save()

            ' DB CLOSE
            cDB.tPN_CLOSE_SQL()

        Catch exCLOS As Exception

            Debug.Assert(False)
            Trace.WriteLine("Fehler: Wo: " & exCLOS.StackTrace & " Was: " & exCLOS.Message)

        End Try

    End Sub

    Private Sub frm40110_Personallisten_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Point.IsEmpty is true for 0,0, so a window saved exactly at the top-left corner also
        ' falls back to the designer size and position. Size is restored only together with a
        ' stored position.
        If My.Settings.frm40110_Personallisten_Position.IsEmpty Then
        Else
            Me.Size = My.Settings.frm40110_Personallisten_Size
            Me.Location = My.Settings.frm40110_Personallisten_Position
        End If

        Try

            ' DROPDOWN VON PERSONAL
            strPcSQL = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblAbteilung.ABNR, tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR FROM tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) " &
                       "AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) WHERE (((tblPersonal.PNMANR) Like ?) AND ((tblPersonal.PNSTORT) Like ?)) ORDER BY tblPersonal.PNNR;"

            ' PREPARE
            cDB.cmPNF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT)

            ' CRECOMM binds the two Like placeholders to strPcMANR and strPcSTORT. The query
            ' orders by PNNR, so the first row sets the "from" box and every row overwrites "to",
            ' leaving the last one. Example: numbers 100, 205 and 310 give 100 and 310. With no
            ' rows both boxes stay empty.
            If cDB.tPN_OPEN_SQL Then
                For Each cDB.drPNF In cDB.dtPNF.Rows

                    If strVONPNR = "" Then
                        strVONPNR = cDB.drPNF("PNNR")
                        txtVONPN.Text = strVONPNR
                    End If
                    strBISPNR = cDB.drPNF("PNNR")
                    txtBISPN.Text = strBISPNR

                Next

                ' DB CLOSE
                cDB.tPN_CLOSE_SQL()

            End If

            ' DROPDOWN VON ABTEILUNG
            strPcSQLAB = "SELECT tblAbteilung.ABMANR, tblAbteilung.ABSTORT, tblAbteilung.ABNR, tblAbteilung.ABBEZ, tblAbteilung.ABLFDNR "
            strPcSQLAB += "From tblAbteilung "
            strPcSQLAB += "WHERE (((tblAbteilung.ABMANR)=?) AND ((tblAbteilung.ABSTORT)=?)) "
            strPcSQLAB += "ORDER BY tblAbteilung.ABNR;"

            ' ROUTINE
            If cDB.tAB_OPEN_SQL() Then

                ' Same first/last scheme for departments ordered by ABNR. The resulting bounds are
                ' also copied into the shared strPcVONABTL and strPcBISABTL.
                For Each cDB.drABF In cDB.dtABF.Rows

                    If strVONABTL = "" Then
                        strVONABTL = cDB.drABF("ABNR").ToString
                        txtVONABTL.Text = strVONABTL
                    End If
                    strBISABTL = cDB.drABF("ABNR").ToString
                    txtBISABTL.Text = strBISABTL

                Next

                ' DB CLOSE
                strPcVONABTL = strVONABTL
                strPcBISABTL = strBISABTL

                cDB.tABF_CLOSE()

            End If

            ' DROPDOWN VON KOSTENSTELLE
            strPcSQL = "SELECT tblKostenstelle.KSMANR, tblKostenstelle.KSSTORT, tblKostenstelle.KSNR, tblKostenstelle.KSBEZ, tblKostenstelle.KSLFDNR "
            strPcSQL += "From tblKostenstelle "
            strPcSQL += "WHERE (((tblKostenstelle.KSMANR)=?) And ((tblKostenstelle.KSSTORT)=?)) "
            strPcSQL += "ORDER BY tblKostenstelle.KSNR;"

            If cDB.tKS_OPEN_SQL() Then

                ' Same scheme for cost centres ordered by KSNR. Unlike the department bounds,
                ' these stay inside the form.
                For Each cDB.drKSF In cDB.dtKSF.Rows

                    If strVONKST = "" Then
                        strVONKST = cDB.drKSF("KSNR")
                        txtVONKS.Text = strVONKST
                    End If
                    strBISKST = cDB.drKSF("KSNR")
                    txtBISKS.Text = strBISKST

                Next

                ' DB CLOSE
                cDB.tKSF_CLOSE()

            End If

            ' DROPDOWN FOR YEAR
            intVONJA = Format(Today, "yyyy")
            ' Format returns the year as text, which is implicitly converted to Integer. Both
            ' boxes default to the current year, and the loop then starts one year back and adds
            ' three entries, so year Y offers Y-1, Y and Y+1. intVONJA is only scratch here and is
            ' read again from the box in subURLAUB.
            cbxVONJA.Text = intVONJA.ToString
            cbxBISJA.Text = intVONJA.ToString
            intVONJA -= 1
            intI = 1
            Do Until intI > 3
                cbxVONJA.Items.Add(CStr(intVONJA))
                cbxBISJA.Items.Add(CStr(intVONJA))
                intVONJA += 1
                intI += 1
            Loop

            ' DROPDOWN FOR MONTH
            cbxVONMO.Text = "1"
            cbxBISMO.Text = "12"
            ' Months default to the whole year, 1 to 12. The lists hold the plain numbers without
            ' leading zeros, and subURLAUB pads them with Format "00".
            intI = 1
            Do Until intI > 12
                cbxVONMO.Items.Add(CStr(intI))
                cbxBISMO.Items.Add(CStr(intI))
                intI += 1
            Loop

        Catch exERR As Exception

            ' Only the last 50 characters of the stack trace are kept, and the same text serves as
            ' both Reason and Source.
            strPcERRMES = exERR.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(exERR.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(exERR.StackTrace, 50)

            ' When cMES.showMesForm returns False for this object number and message 1, the error
            ' is shown in a plain message box instead.
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") Then
            Else
                strPcERRTXT = "Fehler beim Öffnen Personallisten: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The leave list takes its own path through subURLAUB. Every other type builds one filtered
    ''' query on the master tables and picks a report number.
    ''' </summary>
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click

        ' PERSONALLISTEN ERSTELLEN
        If rbt04.Checked Then

            subURLAUB()
            Exit Sub

        Else

            ' The text boxes are the source of the ranges, so values typed by hand override
            ' anything picked through the search dialogs.
            strVONABTL = txtVONABTL.Text
            strBISABTL = txtBISABTL.Text
            strVONKST = txtVONKS.Text
            strBISKST = txtBISKS.Text
            strVONPNR = txtVONPN.Text
            strBISPNR = txtBISPN.Text

            ' REPORT SQL
            strPcSQLDRU = "SELECT IIf([KSNR] Is Null,' ',[PNKST]) AS KOST, tblAbteilung.ABNR, tblPersonal.PNNR, tblPersonal.PNAKTIV, tblPersonal.PNANREDE, tblPersonal.PNTITEL, "
            strPcSQLDRU += "Left([PNNACH],1) AS ERSTBUCH, tblPersonal.PNNACH, tblPersonal.PNVOR, tblPersonal.PNZUSATZ, tblPersonal.PNSTRASSE, tblPersonal.PNPLZ, "
            strPcSQLDRU += "tblPersonal.PNORT, tblPersonal.PNLAND, tblPersonal.PNTELEFON, tblPersonal.PNMOBIL, tblPersonal.PNEMAIL, tblKostenstelle.KSBEZ, "
            strPcSQLDRU += "tblAbteilung.ABBEZ, tblPersonal.PNABTLTEL, tblPersonal.PNABTLPOS, tblPersonal.PNGEBURT, tblPersonal.PNGEBORT, tblPersonal.PNGESCHLECHT, "
            strPcSQLDRU += "tblPersonal.PNNAT, tblPersonal.PNBEMERKUNG, tblPersonal.PNURLTAGE, tblPersonal.PNURLANF, tblPersonal.PNEIN1, tblPersonal.PNAUS1, "
            strPcSQLDRU += "tblPersonal.PNEIN2, tblPersonal.PNAUS2, tblPersonal.PNEIN3, tblPersonal.PNAUS3, tblPersonal.PNZMNR, tblPersonal.PNAENDDAT "
            strPcSQLDRU += "From tblAbteilung INNER JOIN (tblKostenstelle RIGHT JOIN tblPersonal ON (tblKostenstelle.KSMANR = tblPersonal.PNMANR) AND "
            strPcSQLDRU += "(tblKostenstelle.KSSTORT = tblPersonal.PNSTORT) And (tblKostenstelle.KSNR = tblPersonal.PNKST)) ON "
            strPcSQLDRU += "(tblAbteilung.ABNR = tblPersonal.PNABTL) And (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) And (tblAbteilung.ABMANR = tblPersonal.PNMANR) "
            strPcSQLDRU += "WHERE (((tblPersonal.PNMANR)='" & Replace(strPcMANR, "'", "''") & "') AND ((tblPersonal.PNSTORT)='" & Replace(strPcSTORT, "'", "''") & "') AND "
            strPcSQLDRU += "((IIf([KSNR] Is Null,' ',[PNKST])) Between '" & Replace(strVONKST, "'", "''") & "' And '" & Replace(strBISKST, "'", "''") & "') And "
            strPcSQLDRU += "((tblAbteilung.ABNR) Between '" & Replace(strVONABTL, "'", "''") & "' And '" & Replace(strBISABTL, "'", "''") & "') And "
            strPcSQLDRU += "((tblPersonal.PNNR) Between '" & Replace(strVONPNR, "'", "''") & "' And '" & Replace(strBISPNR, "'", "''") & "')) "

            ' STAMMLISTE ALLE PERSONAL SORTIERT NACH KOSTENSTELLE
            If rbt01.Checked Then

                ' Report numbers follow one pattern: 40110 for staff-number order (rbt21) and
                ' 40111 for surname order (rbt22). The suffix is A for cost centre, B for
                ' department and C for the phone list.
                If rbt21.Checked Then

                    ' PERSONALNUMMER
                    strPcSQLDRU += "ORDER BY tblKostenstelle.KSNR, tblPersonal.PNNR;"
                    strPcREPNR = "40110A"

                Else

                    strPcSQLDRU += "ORDER BY tblKostenstelle.KSNR, tblPersonal.PNNACH;"
                    strPcREPNR = "40111A"

                End If

            End If

            ' STAMMLISTE ALLE PERSONAL SORTIERT NACH ABTEILUNG
            If rbt02.Checked Then

                If rbt21.Checked Then
                    ' PERSONALNUMMER
                    strPcSQLDRU += "ORDER BY tblAbteilung.ABNR, tblPersonal.PNNR;"
                    strPcREPNR = "40110B"
                Else
                    strPcSQLDRU += "ORDER BY tblAbteilung.ABNR, tblPersonal.PNNACH;"
                    strPcREPNR = "40111B"
                End If

            End If

            ' TELEFONLISTE ALLE PERSONAL
            If rbt03.Checked Then

                ' The phone list only chooses a report number and uses the query as built above,
                ' with no ORDER BY appended.
                If rbt21.Checked Then
                    strPcREPNR = "40110C"
                Else
                    strPcREPNR = "40111C"
                End If


            End If

            ' DESIGNMODUS ? 
            bolPcREPDESIGN = False

            ' The flag is reset to False on every click, so a design run does not carry over to
            ' the next print. When it is set, the opening is also logged through
            ' cMES.funPROTOKOLL.
            If chkDEV.CheckState = CheckState.Checked Then

                bolPcREPDESIGN = True
                strPcERRTXT = "+ + +   Report 40110 im Designmodus geöffnet.   + + +"
                cMES.funPROTOKOLL(strPcERRTXT)

            End If

            ' The preview is opened only after strPcSQLDRU, strPcREPNR and bolPcREPDESIGN are set,
            ' because those shared values are what this handler prepares for it.
            frmPREVIEW.Show()
            frmPREVIEW.WindowState = FormWindowState.Maximized

        End If

    End Sub

    ''' <summary>
    ''' Keeps the header panel and the progress bar at full width and pins the header buttons to the
    ''' right edge.
    ''' </summary>
    Private Sub frm40110_Personallisten_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        Dim intST As Integer
        Dim intSL As Integer
        Dim intZT As Integer

        ' Format with "0" rounds half the height to a whole number as text, which converts back to
        ' Integer. intSL is computed the same way from the width.
        intST = Format((Me.Height / 2), "0")
        intSL = Format((Me.Width / 2), "0")

        Panel1.Left = 0

        ' The header sits 480 px above the vertical centre, clamped at 0. A height of 700 gives
        ' 350 - 480 < 0, so the top is 0; a height of 1200 gives 600 - 480 = 120.
        intZT = intST - 480
        If intZT < 0 Then intZT = 0

        Panel1.Top = intZT
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        PRB01.Width = Me.Width
        ' The progress bar stays 58 px below the top edge of the panel.
        PRB01.Top = intZT + 58

        ' Positions are offsets from the right edge. At width 854, BUTH01 lands at 704, the
        ' divider LBLH01 at 684 and BUTH02 at 550.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 304

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set, so each
    ''' handler acts only when its own button becomes checked. rbt04 shows the year and month
    ''' pickers that the leave list needs, and rbt01 to rbt03 hide them again.
    ''' </summary>
    Private Sub rbt04_CheckedChanged(sender As Object, e As EventArgs) Handles rbt04.CheckedChanged

        If rbt04.Checked Then

            lblVONJA.Visible = True
            cbxVONJA.Visible = True
            lblBISJA.Visible = True
            cbxBISJA.Visible = True
            lblVONMO.Visible = True
            cbxVONMO.Visible = True
            lblBISMO.Visible = True
            cbxBISMO.Visible = True

        End If

    End Sub

    Private Sub rbt02_CheckedChanged(sender As Object, e As EventArgs) Handles rbt02.CheckedChanged

        If rbt02.Checked Then

            lblVONJA.Visible = False
            cbxVONJA.Visible = False
            lblBISJA.Visible = False
            cbxBISJA.Visible = False
            lblVONMO.Visible = False
            cbxVONMO.Visible = False
            lblBISMO.Visible = False
            cbxBISMO.Visible = False

        End If

    End Sub

    Private Sub rbt01_CheckedChanged(sender As Object, e As EventArgs) Handles rbt01.CheckedChanged

        If rbt01.Checked Then

            lblVONJA.Visible = False
            cbxVONJA.Visible = False
            lblBISJA.Visible = False
            cbxBISJA.Visible = False
            lblVONMO.Visible = False
            cbxVONMO.Visible = False
            lblBISMO.Visible = False
            cbxBISMO.Visible = False

        End If

    End Sub

    Private Sub rbt03_CheckedChanged(sender As Object, e As EventArgs) Handles rbt03.CheckedChanged

        If rbt03.Checked Then

            lblVONJA.Visible = False
            cbxVONJA.Visible = False
            lblBISJA.Visible = False
            cbxBISJA.Visible = False
            lblVONMO.Visible = False
            cbxVONMO.Visible = False
            lblBISMO.Visible = False
            cbxBISMO.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' Builds the leave list in three stages: it empties ttmpUrlaubsliste, adds one row per staff
    ''' member and month in range, and writes each calendar entry's type into the matching day cell.
    ''' It then opens the preview with the chosen sort.
    ''' </summary>
    Private Sub subURLAUB()

        Try

            strVONABTL = txtVONABTL.Text
            strBISABTL = txtBISABTL.Text
            strVONKST = txtVONKS.Text
            strBISKST = txtBISKS.Text
            strVONPNR = txtVONPN.Text
            strBISPNR = txtBISPN.Text
            ' The combo box texts are converted implicitly to Integer. A non-numeric entry throws
            ' and ends in the Catch below before any table is touched.
            intVONJA = cbxVONJA.Text
            intBISJA = cbxBISJA.Text
            intVONMO = cbxVONMO.Text
            intBISMO = cbxBISMO.Text

            ' DATUMSBEREICH FÜR DATENTABELLE
            strDATUM = intVONJA & Format(intVONMO, "00")

            ' Year and zero-padded month give yyyymm, so month 3 of year YYYY gives YYYY03.
            ' Appending "01" makes the first day of that month as yyyymmdd.
            intVONJAMO = strDATUM
            strDATUM += "01"
            intVONDAT = strDATUM

            strDATUM = intBISJA & Format(intBISMO, "00")

            intBISJAMO = strDATUM

            ' The last day of the "to" month is appended: 30 for months 4, 6, 9 and 11 and 31 for
            ' the rest. February gets 29 only for the years listed and 28 otherwise, so month 4 of
            ' YYYY gives YYYY0430.
            Select Case intBISMO

                Case 2
                    Select Case intBISJA
                        Case 2016, 2020, 2024, 2028, 2032, 2036, 2040
                            strDATUM = intBISJA & Format(intBISMO, "00") & "29"
                        Case Else
                            strDATUM = intBISJA & Format(intBISMO, "00") & "28"
                    End Select
                Case 4, 6, 9, 11
                    strDATUM = intBISJA & Format(intBISMO, "00") & "30"
                Case Else
                    strDATUM = intBISJA & Format(intBISMO, "00") & "31"
            End Select

            intBISDAT = strDATUM

            ' CHECK DATE RANGE
            If intBISDAT < intVONDAT Then

                ' An end date earlier than the start date is reported through the message form or
                ' a message box.
                strPcERRMES = "Bis-Jahr/Monat liegt vor Von-Jahr/Monat."
                If cMES.showMesForm(lngPcOBJNR, 1, "DE") Then
                Else
                    strPcERRTXT = "Eingabefehler <Datum>: " & strPcERRMES
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Exit Sub

            End If

            ' CLEAR TABLE
            strPcSQL = "DELETE ttmpUrlaubsliste.* FROM ttmpUrlaubsliste;"
            ' Deletes every row of ttmpUrlaubsliste. dtUL is cleared as well, so no rows from an
            ' earlier run are written back with the new ones.
            cDB.tTMP_EXECUTE()
            cDB.dtUL.Clear()

            ' DROPDOWN
            strPcSQL = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblAbteilung.ABNR, tblAbteilung.ABBEZ, tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR FROM tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) " &
                       "AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) WHERE (((tblPersonal.PNMANR) Like ?) AND ((tblPersonal.PNSTORT) Like ?)) ORDER BY tblPersonal.PNNR;"

            ' PREPARE
            cDB.cmPNF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT)

            With cDB
                .dtPNF.Clear()
                ' Every staff member of the company and location gets month rows here; the
                ' department, cost-centre and staff-number ranges only narrow the calendar query
                ' further down. And, unlike AndAlso, calls both openers even when the first
                ' returns False.
                If .tPN_OPEN_SQL() And .tUL_OPEN Then

                    ' PROGRESS BAR
                    intPcGES = cDB.dtPNF.Rows.Count
                    intPcZ = 1
                    ' Maximum is the staff count and Value runs from 1 to that count, so it never
                    ' exceeds Maximum. With no staff the loop does not run.
                    PRB01.Maximum = intPcGES

                    For Each cDB.drPNF In cDB.dtPNF.Rows

                        ' PROGRESS BAR
                        PRB01.Value = intPcZ

                        ' intI walks the months as yyyymm integers from intVONJAMO to intBISJAMO
                        ' inclusive.
                        intI = intVONJAMO
                        Do Until intI > intBISJAMO

                            ' Left 4 and Right 2 of intI give the row's year and month. The first
                            ' of the month is built as "01.MM.YYYY" text and converted with the
                            ' current culture, which must read it as day.month.year; its DayOfWeek
                            ' (0 for Sunday to 6 for Saturday) goes into UL1WOTAG.
                            .drUL = .dtUL.NewRow

                            ' JAHR
                            .drUL.Item("ULJAHR") = CInt(Microsoft.VisualBasic.Left(intI, 4))

                            ' MONAT
                            .drUL.Item("ULMONAT") = CInt(Microsoft.VisualBasic.Right(intI, 2))

                            ' ABTEILUNG
                            .drUL.Item("ULABTLNR") = .drPNF("ABNR").ToString
                            .drUL.Item("ULABTLTX") = .drPNF("ABBEZ").ToString

                            ' PERSONAL
                            .drUL.Item("ULPNNR") = .drPNF("PNNR").ToString
                            ' Stored as "surname, first name"; report 40112B sorts on this ULNAME.
                            .drUL.Item("ULNAME") = .drPNF("PNNACH").ToString & ", " & .drPNF("PNVOR").ToString

                            ' DATUM
                            datDATUM = "01." & Microsoft.VisualBasic.Right(intI.ToString, 2) & "." & Microsoft.VisualBasic.Left(intI.ToString, 4)

                            ' TAG ERSTER
                            .drUL.Item("UL1WOTAG") = datDATUM.DayOfWeek

                            ' TABELLE PREPARED
                            .dtUL.Rows.Add(.drUL)

                            intI += 1

                            ' JANUAR NÄCHSTES JAHR
                            If intI.ToString.EndsWith("13") Then
                                ' Stepping past December: YYYY12 + 1 gives YYYY13, and adding 88
                                ' turns it into the next year's month 01, since 13 + 88 = 101.
                                intI += 88
                            End If

                        Loop
                        intPcZ += 1

                    Next

                    .tPN_CLOSE_SQL()
                    ' Writes the new month rows before the table is closed and reopened for the
                    ' second pass, which finds them again through tUL_FIND.
                    .tUL_UPDATE()
                    .tUL_CLOSE()

                End If

                ' URLAUBSDATEN OBEN TABELLE ÜBERTRAGEN
                strPcSQL = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNABTL, tblPersonal.PNKST, tblPersonal.PNNR, tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
                strPcSQL += "From tblPersonal INNER JOIN tblPersonalKalender ON (tblPersonal.PNNR = tblPersonalKalender.PKPNNR) AND "
                strPcSQL += "(tblPersonal.PNSTORT = tblPersonalKalender.PKSTORT) AND (tblPersonal.PNMANR = tblPersonalKalender.PKMANR) "
                strPcSQL += "WHERE (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND ((tblPersonal.PNABTL) Between ? And ?) AND "
                strPcSQL += "((tblPersonal.PNKST) Between ? And ?) And ((tblPersonal.PNNR) Between ? And ?) And ((tblPersonalKalender.PKDATUM) Between ? And ?));"

                ' PREPARE
                cDB.cmPNF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, strVONABTL, strBISABTL, strVONKST, strBISKST, strVONPNR, strBISPNR, intVONDAT, intBISDAT)

                ' Parameters are bound in placeholder order: company, location, department
                ' from/to, cost centre from/to and staff from/to, then intVONDAT and intBISDAT as
                ' the calendar date bounds.
                If .tPN_OPEN_SQL() And .tUL_OPEN() Then

                    ' PROGRESS BAR
                    intPcGES = cDB.dtPNF.Rows.Count
                    intPcZ = 1
                    PRB01.Maximum = intPcGES

                    ' PKDATUM is taken apart as yyyymmdd text: characters 1 to 4 give the year, 5
                    ' to 6 the month and the last two the day. Year, month and staff number are
                    ' the keys tUL_FIND looks up.
                    For Each cDB.drPNF In cDB.dtPNF.Rows

                        ' PROGRESS BAR
                        PRB01.Value = intPcZ

                        ' YEAR
                        .tULJAHR = Microsoft.VisualBasic.Left(.drPNF("PKDATUM").ToString, 4)

                        ' MONTH
                        .tULMONAT = Mid(.drPNF("PKDATUM").ToString, 5, 2)

                        ' PERSONALNUMMER
                        .tULPNNR = .drPNF("PNNR").ToString

                        ' FIND
                        If .tUL_FIND() Then

                            ' MONAT
                            If .tULJAHR <> 0 Then

                                ' The day cell is addressed by ordinal 6 + day of month, so day 1
                                ' goes to ordinal 7 and day 31 to ordinal 37; this depends on the
                                ' column order of dtUL. The value is written into .drUL after a
                                ' successful tUL_FIND, and a second entry for the same day
                                ' overwrites the first.
                                intI = 6 + CInt(Microsoft.VisualBasic.Right(.drPNF("PKDATUM").ToString, 2))

                                ' TAG (+6)
                                .drUL(intI) = .drPNF("PKTYP").ToString

                            End If

                        End If

                        intPcZ += 1

                    Next

                    ' Saves the filled day cells.
                    .tUL_UPDATE()
                    .tUL_CLOSE()

                End If

            End With

            ' END
            PRB01.Maximum = 0
            ' Setting Maximum and Value to 0 empties the bar once both passes are done.
            PRB01.Value = 0

            ' REPORT AUFRUFEN

            ' ALLE SORTIERT NACH ABTEILUNG/PERSONAL-NUMMER
            If rbt21.Checked Then

                ' rbt21 orders each month by staff number (40112A) and rbt22 by "surname, first
                ' name" (40112B). Year and month come first in both orders, and the type radio
                ' buttons play no part here.
                strPcREPNR = "40112A"
                strPcSQLDRU = "SELECT ttmpUrlaubsliste.ULJAHR, ttmpUrlaubsliste.ULMONAT, ttmpUrlaubsliste.ULPNNR, ttmpUrlaubsliste.ULNAME, ttmpUrlaubsliste.ULABTLNR, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULABTLTX, ttmpUrlaubsliste.ULT01, ttmpUrlaubsliste.ULT02, ttmpUrlaubsliste.ULT03, ttmpUrlaubsliste.ULT04, ttmpUrlaubsliste.ULT05, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT06, ttmpUrlaubsliste.ULT07, ttmpUrlaubsliste.ULT08, ttmpUrlaubsliste.ULT09, ttmpUrlaubsliste.ULT10, ttmpUrlaubsliste.ULT11, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT12, ttmpUrlaubsliste.ULT13, ttmpUrlaubsliste.ULT14, ttmpUrlaubsliste.ULT15, ttmpUrlaubsliste.ULT16, ttmpUrlaubsliste.ULT17, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT18, ttmpUrlaubsliste.ULT19, ttmpUrlaubsliste.ULT20, ttmpUrlaubsliste.ULT21, ttmpUrlaubsliste.ULT22, ttmpUrlaubsliste.ULT23, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT24, ttmpUrlaubsliste.ULT25, ttmpUrlaubsliste.ULT26, ttmpUrlaubsliste.ULT27, ttmpUrlaubsliste.ULT28, ttmpUrlaubsliste.ULT29, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT30, ttmpUrlaubsliste.ULT31, ttmpUrlaubsliste.ULT32, ttmpUrlaubsliste.ULT33, ttmpUrlaubsliste.ULT34, ttmpUrlaubsliste.ULT35, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT36, ttmpUrlaubsliste.ULT37 "
                strPcSQLDRU += "From ttmpUrlaubsliste "
                strPcSQLDRU += "ORDER BY ttmpUrlaubsliste.ULJAHR, ttmpUrlaubsliste.ULMONAT, ttmpUrlaubsliste.ULPNNR;"

            End If

            ' ALLE SORTIERT NACH ABTEILUNG/NAME
            If rbt22.Checked Then

                strPcREPNR = "40112B"
                strPcSQLDRU = "SELECT ttmpUrlaubsliste.ULJAHR, ttmpUrlaubsliste.ULMONAT, ttmpUrlaubsliste.ULPNNR, ttmpUrlaubsliste.ULNAME, ttmpUrlaubsliste.ULABTLNR, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULABTLTX, ttmpUrlaubsliste.ULT01, ttmpUrlaubsliste.ULT02, ttmpUrlaubsliste.ULT03, ttmpUrlaubsliste.ULT04, ttmpUrlaubsliste.ULT05, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT06, ttmpUrlaubsliste.ULT07, ttmpUrlaubsliste.ULT08, ttmpUrlaubsliste.ULT09, ttmpUrlaubsliste.ULT10, ttmpUrlaubsliste.ULT11, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT12, ttmpUrlaubsliste.ULT13, ttmpUrlaubsliste.ULT14, ttmpUrlaubsliste.ULT15, ttmpUrlaubsliste.ULT16, ttmpUrlaubsliste.ULT17, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT18, ttmpUrlaubsliste.ULT19, ttmpUrlaubsliste.ULT20, ttmpUrlaubsliste.ULT21, ttmpUrlaubsliste.ULT22, ttmpUrlaubsliste.ULT23, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT24, ttmpUrlaubsliste.ULT25, ttmpUrlaubsliste.ULT26, ttmpUrlaubsliste.ULT27, ttmpUrlaubsliste.ULT28, ttmpUrlaubsliste.ULT29, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT30, ttmpUrlaubsliste.ULT31, ttmpUrlaubsliste.ULT32, ttmpUrlaubsliste.ULT33, ttmpUrlaubsliste.ULT34, ttmpUrlaubsliste.ULT35, "
                strPcSQLDRU += "ttmpUrlaubsliste.ULT36, ttmpUrlaubsliste.ULT37 "
                strPcSQLDRU += "From ttmpUrlaubsliste "
                strPcSQLDRU += "ORDER BY ttmpUrlaubsliste.ULJAHR, ttmpUrlaubsliste.ULMONAT, ttmpUrlaubsliste.ULNAME;"

            End If

            ' DRU PARAMETER 1 (DATUM)
            strPcDRUPARA1 = "von Jahr/Monat: " & intVONJAMO.ToString & " bis Jahr/Monat: " & intBISJAMO.ToString

            ' DRU PARAMETER 2 (Abteilung)
            strPcDRUPARA2 = "von/bis Abteilung: " & txtVONABTL.Text & " / " & txtBISABTL.Text

            ' DRU PARAMETER 3 (Kostenstelle)
            strPcDRUPARA3 = "von/bis Kostenstelle: " & txtVONKS.Text & " / " & txtBISKS.Text

            ' DRU PARAMETER 4 (PN)
            strPcDRUPARA4 = "von/bis Pers.-Nr.: " & txtVONPN.Text & " / " & txtBISPN.Text

            ' DESIGNMODUS 
            bolPcREPDESIGN = False

            ' The four strPcDRUPARA texts echo the entered ranges for the report. The design flag
            ' works as in BUTH02_Click, but the log line names the actual report number.
            If chkDEV.CheckState = CheckState.Checked Then

                bolPcREPDESIGN = True
                strPcERRTXT = "+ + +   Report " & strPcREPNR & " im Designmodus geöffnet.   + + +"
                cMES.funPROTOKOLL(strPcERRTXT)

            End If

            ' Opened last, after the table is rebuilt and all shared report values are in place.
            frmPREVIEW_TMP.Show()
            frmPREVIEW_TMP.WindowState = FormWindowState.Maximized

        Catch exERR As Exception

            strPcERRMES = exERR.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(exERR.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(exERR.StackTrace, 50)

            ' Same error handling as Load, with message number 2.
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") Then
            Else
                strPcERRTXT = "Fehler beim Erstellen Urlaubsliste: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' strPcSUAUS1 and strPcSUAUS2 are cleared before the modal search, so a value from an earlier
    ''' search cannot be taken as a new pick. strPcSUCHTAB selects the list to search, and an empty
    ''' result after the dialog closes keeps the current box value.
    ''' </summary>
    Private Sub butVONABTL_Click(sender As Object, e As EventArgs) Handles butVONABTL.Click

        ' SUCHE AUFRUFEN
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"

        ' SUCHE
        frmSUCHE.ShowDialog()

        If strPcSUAUS1 = "" Then
        Else
            txtVONABTL.Text = strPcSUAUS1
            strVONABTL = strPcSUAUS1
            ' Department picks are also copied into the shared strPcVONABTL and strPcBISABTL, as
            ' Load does. Cost-centre and staff picks stay inside the form.
            strPcVONABTL = strPcSUAUS1
        End If

    End Sub

    Private Sub butBISABTL_Click(sender As Object, e As EventArgs) Handles butBISABTL.Click

        ' SUCHE AUFRUFEN
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"

        ' SUCHE
        frmSUCHE.ShowDialog()

        If strPcSUAUS1 = "" Then
        Else
            txtBISABTL.Text = strPcSUAUS1
            strBISABTL = strPcSUAUS1
            strPcBISABTL = strPcSUAUS1
        End If

    End Sub

    ''' <summary>
    ''' Same search pattern on "Kostenstellen". The field set here is overwritten from the text box
    ''' when printing, so the box is what counts.
    ''' </summary>
    Private Sub butVONKS_Click(sender As Object, e As EventArgs) Handles butVONKS.Click

        ' SUCHE AUFRUFEN
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Kostenstellen"

        ' SUCHE
        frmSUCHE.ShowDialog()

        If strPcSUAUS1 = "" Then
        Else
            txtVONKS.Text = strPcSUAUS1
            strVONKST = strPcSUAUS1
        End If

    End Sub

    Private Sub butBISKS_Click(sender As Object, e As EventArgs) Handles butBISKS.Click

        ' SUCHE AUFRUFEN
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Kostenstellen"

        ' SUCHE
        frmSUCHE.ShowDialog()

        If strPcSUAUS1 = "" Then
        Else
            txtBISKS.Text = strPcSUAUS1
            strBISKST = strPcSUAUS1
        End If

    End Sub

    ''' <summary>
    ''' Same search pattern on "Personal". Only the first returned value, strPcSUAUS1, is used.
    ''' </summary>
    Private Sub butVONPN_Click(sender As Object, e As EventArgs) Handles butVONPN.Click

        ' SUCHE AUFRUFEN
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Personal"

        ' SUCHE
        frmSUCHE.ShowDialog()

        If strPcSUAUS1 = "" Then
        Else
            txtVONPN.Text = strPcSUAUS1
            strVONPNR = strPcSUAUS1
        End If

    End Sub

    Private Sub butBISPN_Click(sender As Object, e As EventArgs) Handles butBISPN.Click

        ' SUCHE AUFRUFEN
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Personal"

        ' SUCHE
        frmSUCHE.ShowDialog()

        If strPcSUAUS1 = "" Then
        Else
            txtBISPN.Text = strPcSUAUS1
            strBISPNR = strPcSUAUS1
        End If

    End Sub
    
End Class
