''' <summary>
''' Lets the user set a date, department and personnel-number range and then prints the weekly
''' deployment plan. Load restores the saved window size and position and fills the two date boxes
''' from the shared week bounds. The date boxes record themselves in strFELDNAME on focus so the
''' calendar writes back into the right box. The "..." buttons fill the range boxes through
''' frmSUCHE, exchanging values only via shared strPcSU* fields. The print button stores the report
''' number and the SQL text in shared strPcREPNR and strPcSQLDRU before opening frmPREVIEW, and
''' closing saves the window size and position.
''' </summary>
Public Class frm30120_PEP_Woche_Druck

    Dim strDAT As String
    ''' <summary>
    ''' Set only by the department lookups; the personnel lookups pass these, not the typed box
    ''' text, on to frmSUCHE as strPcVONABTL/strPcBISABTL.
    ''' </summary>
    Dim strVONABTL As String
    Dim strBISABTL As String
    ''' <summary>
    ''' The query reads txtVONPN/txtBISPN directly, not these fields.
    ''' </summary>
    Dim strVONPN As String
    Dim strBISPN As String
    ''' <summary>
    ''' Names the date box that MonthCalendar1 writes into; every other lookup or checkbox clears
    ''' it, so a later calendar change edits no box.
    ''' </summary>
    Dim strFELDNAME As String

    Private Sub btnBACK_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    Private Sub frm30120_PEP_Woche_Druck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Größe des Formulare wieder herstellen
        If My.Settings.frm30120_PEP_Woche_Druck_Position.IsEmpty Then
            'Do Nothing
        Else
            ' Point.IsEmpty is true only for (0,0), so on first run the designer size is kept; a
            ' window saved exactly at (0,0) is treated the same way.
            Me.Size = My.Settings.frm30120_PEP_Woche_Druck_Size
            Me.Location = My.Settings.frm30120_PEP_Woche_Druck_Position
        End If

        'Felder belegen
        lngPcOBJNR = 30120
        Call subLIZENZ()
        ' chkDEV is hidden in the designer and only shown here when intPcDEV is 1.
        If intPcDEV = 1 Then chkDEV.Visible = True

        ' Endgrenzen des Verarbeitungszeitraumes
        '---------------------------------------------------------------------------------
        strDAT = Strings.Right(lngPcWOANF, 2) & "." & Mid(lngPcWOANF, 5, 2) & "." & Strings.Left(lngPcWOANF, 4)
        txtVONDAT.Text = strDAT
        ' The week bounds hold yyyymmdd digits: characters 1-4 become the year, 5-6 the month and
        ' 7-8 the day, giving dd.mm.yyyy text that BUTH02_Click later splits by position.
        strDAT = Strings.Right(lngPcWOEND, 2) & "." & Mid(lngPcWOEND, 5, 2) & "." & Strings.Left(lngPcWOEND, 4)
        txtBISDAT.Text = strDAT


    End Sub
    Private Sub butDRUCK_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()

    End Sub

    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click

        Dim VONDAT As String
        Dim BISDAT As String

        ' Report definieren
        '---------------------------------------------------------------
        If chkSEITE.Checked = True Then
            ' A checked chkSEITE picks report 30120B, otherwise 30120A.
            strPcREPNR = "30120B"
        Else
            strPcREPNR = "30120A"
        End If
        ' Reset on every click so design mode from an earlier print does not carry over.
        bolPcREPDESIGN = False

        If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 30120A im Designmodus geöffnet.   + + +"
            Call cMES.funPROTOKOLL(strPcERRTXT)
        End If

        'Datum umwandeln
        VONDAT = "#" & funZIFFERN(Mid(txtVONDAT.Text, 4, 2)) & "/" & funZIFFERN(Strings.Left(txtVONDAT.Text, 2)) & "/" & funZIFFERN(Strings.Right(txtVONDAT.Text, 4)) & "#"
        ' Reads dd.mm.yyyy by position (day at 1, month at 4, year at the last four) and rebuilds
        ' it as an #mm/dd/yyyy# literal for the query; funZIFFERN drops any non-digit typed into
        ' those positions.
        BISDAT = "#" & funZIFFERN(Mid(txtBISDAT.Text, 4, 2)) & "/" & funZIFFERN(Strings.Left(txtBISDAT.Text, 2)) & "/" & funZIFFERN(Strings.Right(txtBISDAT.Text, 4)) & "#"

        'The DataAdapter provides the communication between the Dataset and data source.
        cDB.cmEPF.Dispose()
        ' The previous command, adapter and table are released and the table emptied before the
        ' new query is built.
        cDB.daEPF.Dispose()
        cDB.dtEPF.Clear()
        cDB.dtEPF.Dispose()

        'WEITER: SQL-String zusammenbauen ( Abfrage und Berichtssyntax )
        '----------------------------------------------------------------------------------------------------------------------------
        strPcSQLDRU = "SELECT DISTINCT tblAbteilung.ABNR, tblAbteilung.ABBEZ, tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR, "
        ' Format(...,'00\:00') turns a stored number such as 730 into "07:30".
        strPcSQLDRU = strPcSQLDRU & "tblEinsatzplan.EPDATANZ, Format([EPVON],'00\:00') AS UHRVON, Format([EPBIS],'00\:00') AS UHRBIS, tblEinsatzplan.EPBEMERK, "
        ' DatePart arguments 2, 2 mean weeks start on Monday and week 1 is the first with at least
        ' four days; the week number is padded to two digits.
        strPcSQLDRU = strPcSQLDRU & "Format([EPDATANZ],'ddd') AS WOTAG, Format(DatePart('WW', [EPDATANZ], 2, 2), '00') AS KALWO "
        ' Plan rows, personnel and departments are matched on number, location and MANR together.
        strPcSQLDRU = strPcSQLDRU & "FROM (tblEinsatzplan INNER JOIN tblPersonal ON (tblEinsatzplan.EPPNNR = tblPersonal.PNNR) AND "
        strPcSQLDRU = strPcSQLDRU & "(tblEinsatzplan.EPSTORT = tblPersonal.PNSTORT) AND (tblEinsatzplan.EPMANR = tblPersonal.PNMANR)) "
        strPcSQLDRU = strPcSQLDRU & "INNER JOIN tblAbteilung ON (tblPersonal.PNABTL = tblAbteilung.ABNR) AND (tblPersonal.PNSTORT = tblAbteilung.ABSTORT) AND "
        strPcSQLDRU = strPcSQLDRU & "(tblPersonal.PNMANR = tblAbteilung.ABMANR) "
        ' Single quotes are doubled in each value so it stays inside its SQL literal.
        strPcSQLDRU = strPcSQLDRU & "WHERE (((tblEinsatzplan.EPMANR) Like '" & Replace(strPcMANR, "'", "''") & "') AND "
        strPcSQLDRU = strPcSQLDRU & "((tblEinsatzplan.EPSTORT) Like '" & Replace(strPcSTORT, "'", "''") & "') AND "
        ' Between on text compares character by character, so "10" lies before "9"; an empty pair
        ' of boxes matches only empty values.
        strPcSQLDRU = strPcSQLDRU & "((tblAbteilung.ABNR) Between '" & Replace(txtVONABTL.Text, "'", "''") & "' And '" & Replace(txtBISABTL.Text, "'", "''") & "') "
        strPcSQLDRU = strPcSQLDRU & "AND ((tblEinsatzplan.EPDATANZ) Between " & VONDAT & " And " & BISDAT & ") AND "
        strPcSQLDRU = strPcSQLDRU & "((tblPersonal.PNNR) Between '" & Replace(txtVONPN.Text, "'", "''") & "' And '" & Replace(txtBISPN.Text, "'", "''") & "')) "

        If chkSORT.Checked = False Then
            strPcSQLDRU = strPcSQLDRU & "ORDER BY tblPersonal.PNNR;"
        Else
            strPcSQLDRU = strPcSQLDRU & "ORDER BY tblPersonal.PNNACH;"
        End If

        ' The preview is shown modeless and maximized after Show.
        frmPREVIEW.Show()
        frmPREVIEW.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Keeps only the characters 0-9, e.g. "0 3" becomes "03"; an input without digits returns an
    ''' empty string.
    ''' </summary>
    Private Function funZIFFERN(ByVal strWERT As String) As String
        Dim sbZIFFERN As New System.Text.StringBuilder()
        For Each c As Char In strWERT
            If c >= "0"c AndAlso c <= "9"c Then sbZIFFERN.Append(c)
        Next
        Return sbZIFFERN.ToString()
    End Function

    Private Sub frm30120_PEP_Woche_Druck_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim intCOLTOP As Integer
        Dim intCOLLEFT As Integer
        Dim intPANTOP As Integer

        ' Format returns text that is converted back to Integer on assignment.
        intCOLTOP = Format(Me.Height / 2, "0")
        intCOLLEFT = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        ' The panel rises 480 pixels above the vertical middle: a form 1000 high gives top 20, any
        ' form under 960 high is clamped to 0.
        intPANTOP = intCOLTOP - 480
        If intPANTOP < 0 Then intPANTOP = 0
        Panel1.Top = intPANTOP

        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' Header buttons keep fixed distances from the right edge of the widened panel.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 304

    End Sub


    Private Sub txtVONDAT_GotFocus(sender As Object, e As EventArgs) Handles txtVONDAT.GotFocus
        strFELDNAME = "txtVONDAT"
    End Sub

    Private Sub chkSORT_Click(sender As Object, e As EventArgs) Handles chkSORT.Click
        strFELDNAME = ""
    End Sub

    Private Sub chkSEITE_Click(sender As Object, e As EventArgs) Handles chkSEITE.Click
        strFELDNAME = ""
    End Sub

    Private Sub txtBISDAT_GotFocus(sender As Object, e As EventArgs) Handles txtBISDAT.GotFocus
        strFELDNAME = "txtBISDAT"
    End Sub

    Private Sub frm30120_PEP_Woche_Druck_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Read back by the Load handler on the next opening.
        My.Settings.frm30120_PEP_Woche_Druck_Size = Me.Size
        My.Settings.frm30120_PEP_Woche_Druck_Position = Me.Location
        My.Settings.Save()
    End Sub


    Private Sub txtBISDAT_DoubleClick(sender As Object, e As EventArgs) Handles txtBISDAT.DoubleClick
        ' The box that just received focus has already set strFELDNAME, so the calendar knows its
        ' target.
        MonthCalendar1.Visible = True
    End Sub

    Private Sub txtVONDAT_DoubleClick(sender As Object, e As EventArgs) Handles txtVONDAT.DoubleClick
        MonthCalendar1.Visible = True
    End Sub


    Private Sub butVONABTL_Click(sender As Object, e As EventArgs) Handles butVONABTL.Click

        ' Clearing strPcSUAUS1 first makes an empty value after the dialog mean nothing was
        ' picked, leaving the box unchanged.
        strFELDNAME = ""
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtVONABTL.Text = strPcSUAUS1
            strVONABTL = strPcSUAUS1
            strPcVONABTL = strPcSUAUS1
        End If
    End Sub
    Private Sub butBISABTL_Click(sender As Object, e As EventArgs) Handles butBISABTL.Click

        strFELDNAME = ""
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtBISABTL.Text = strPcSUAUS1
            strBISABTL = strPcSUAUS1
            strPcBISABTL = strPcSUAUS1
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the department lookups, but passes the last chosen department range so
    ''' frmSUCHE gets it for the personnel search.
    ''' </summary>
    Private Sub butVONPN_Click(sender As Object, e As EventArgs) Handles butVONPN.Click

        strFELDNAME = ""
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcVONABTL = strVONABTL
        strPcBISABTL = strBISABTL
        strPcSUCHTAB = "Personal"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtVONPN.Text = strPcSUAUS1
            strVONPN = strPcSUAUS1
        End If

    End Sub

    Private Sub butBISPN_Click(sender As Object, e As EventArgs) Handles butBISPN.Click

        strFELDNAME = ""
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcVONABTL = strVONABTL
        strPcBISABTL = strBISABTL
        strPcSUCHTAB = "Personal"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtBISPN.Text = strPcSUAUS1
            strBISPN = strPcSUAUS1
        End If

    End Sub

    Private Sub MonthCalendar1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged

        Select Case strFELDNAME
            Case "txtVONDAT"
                ' The first ten characters of SelectionStart.ToString are the dd.mm.yyyy date only
                ' under a culture that formats dates that way.
                txtVONDAT.Text = Strings.Left(MonthCalendar1.SelectionStart.ToString, 10)
            Case "txtBISDAT"
                txtBISDAT.Text = Strings.Left(MonthCalendar1.SelectionStart.ToString, 10)
        End Select

    End Sub

End Class
