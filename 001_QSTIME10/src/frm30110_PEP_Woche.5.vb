Partial Public Class frm30110_PEP_Woche
    Inherits System.Windows.Forms.Form

    'TIMER
    Private Sub TimerStart_Tick(sender As Object, e As System.EventArgs) Handles TimerStart.Tick
        'Aufruf sofort nach Öffnen des Formulars
        Dim intOK As Integer                                'Flag
        ' Holds dates as yyyyMMdd digit strings, which are cut back into day, month and year to
        ' make a Date.
        Dim strDATUM As String                              'Hilfsvariable
        Dim datWORK1 As Date                                'Hilfsvariable
        Dim datWORK2 As Date                                'Hilfsvariable
        ' Day offset of a calendar entry from today, later shifted to a column index of the
        ' temporary row.
        Dim intDIFF As Integer                              'Anzahl Tage
        Dim enumROWS As IEnumerator
        Dim enumPKF As IEnumerator

        Try
            'Timer stoppen
            TimerStart.Enabled = False
            'Cursor auf Warten setzen
            Cursor.Current = Cursors.WaitCursor
            'Lizenzprüfung
            Call subLIZENZ()
            'Zugriffsberechtigung der Anwendung für den Z-Modus prüfen
            If cDB.tAC_READ = True Then
                ' With read access checked, a cleared tACOFF means no access. The form closes
                ' before any table is touched.
                If cDB.tACOFF = False Then
                    'kein Zugriff -> Programm verlassen
                    Cursor.Current = Cursors.Default
                    ' Same pattern as the other prompts: a MessageBox is shown only when
                    ' showMesForm returns False.
                    If cMES.showMesForm(100, 1, "DE") = False Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        'Prüfung mit Bypass
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    ' Exit Sub is needed after Close because the handler would otherwise keep
                    ' building the planning table for a closing form.
                    Me.Close()
                    Exit Sub
                End If
            End If
            'Abteilungen einlesen
            strPcPERSNR = ""
            ' Every department row is scanned. Each row whose client and site match overwrites
            ' strPcINH, so the last match wins.
            If cDB.tPN_OPEN = True And cDB.tAB_OPEN = True Then
                enumROWS = cDB.dtAB.Rows.GetEnumerator()
                Do While enumROWS.MoveNext()
                    cDB.drAB = enumROWS.Current
                    'Mandant und Standort prüfen
                    If cDB.drAB.Item("ABMANR").ToString = strPcMANR And cDB.drAB.Item("ABSTORT").ToString = strPcSTORT Then
                        'Einzig in frage kommender Datensatz
                        strPcINH = cDB.drAB.Item("ABNR") & "   " & cDB.drAB.Item("ABBEZ")
                    End If
                Loop
                'Referenzstunde für Anzeige setzen
                intSTUNDE = 7
                ' datAKT is only initialised inside this branch, so it keeps its default date if
                ' either table fails to open.
                datAKT = Now
            End If
            'Anfangs- und Enddatum ermitteln und das Datum in Zahl umwandeln
            datPcDATUM = Today
            ' Start and end limits go to the query as yyyyMMdd integers because PKDATUM is
            ' compared numerically. The window spans today plus 80 days.
            lngPcANFDAT = CType(Format(datPcDATUM, "yyyyMMdd"), Integer)
            lngPcENDDAT = CType(Format(DateAdd(DateInterval.Day, 80, datPcDATUM), "yyyyMMdd"), Integer)
            'für alle Personaleinsatzdaten die Anzahl Tage ermitteln
            strDATUM = lngPcANFDAT.ToString
            ' Today's date is rebuilt from the yyyyMMdd digits. It is the base that every entry's
            ' day offset is measured from.
            datWORK1 = CType(Microsoft.VisualBasic.Right(strDATUM, 2) & "." & Microsoft.VisualBasic.Mid(strDATUM, 5, 2) & "." & Microsoft.VisualBasic.Left(strDATUM, 4), DateTime)
            'temporäre Datenbank löschen
            strPcSQL = "DELETE ttmpUrlaubsplanung.* FROM ttmpUrlaubsplanung;"
            ' The temporary table is emptied first, so each start-up rebuilds it only from the
            ' current calendar window.
            cDB.tTMP_EXECUTE()
            'Recordset der Daten bilden
            strPcSQL = "SELECT tblAbteilung.ABNR, tblAbteilung.ABBEZ, tblPersonalKalender.PKPNNR, tblPersonal.PNNACH, tblPersonal.PNVOR, tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
            strPcSQL = strPcSQL & "From tblAbteilung INNER JOIN (tblPersonal INNER JOIN tblPersonalKalender ON (tblPersonal.PNNR = tblPersonalKalender.PKPNNR) AND "
            strPcSQL = strPcSQL & "(tblPersonal.PNSTORT = tblPersonalKalender.PKSTORT) And (tblPersonal.PNMANR = tblPersonalKalender.PKMANR)) ON "
            strPcSQL = strPcSQL & "(tblAbteilung.ABNR = tblPersonal.PNABTL) And (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) And (tblAbteilung.ABMANR = tblPersonal.PNMANR) "
            strPcSQL = strPcSQL & "WHERE (((tblPersonalKalender.PKMANR)=?) AND ((tblPersonalKalender.PKSTORT)=?) AND "
            strPcSQL = strPcSQL & "((tblPersonalKalender.PKDATUM)>=? And (tblPersonalKalender.PKDATUM)<=?)) "
            ' Entries come back in date order, so the columns of one person's row fill from the
            ' earliest date onward.
            strPcSQL = strPcSQL & "ORDER BY tblPersonalKalender.PKDATUM;"
            'Recordset öffnen
            cDB.cmPKF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, lngPcANFDAT, lngPcENDDAT)
            'temporäre Datenbank öffnen
            With cDB
                ' The temporary table is closed and the previous result rows are cleared before
                ' reopening. Otherwise rows from an earlier load would be processed again.
                .tUP_CLOSE()
                .dtPKF.Clear()
                'Prüfung PersonalEinsatzdaten
                If .tPK_OPEN_SQL = True And .tUP_OPEN = True Then
                    'Recordcount ermitteln
                    intPcGES = cDB.dtPKF.Rows.Count
                    ' intPcZ counts processed entries and drives the progress bar, whose maximum
                    ' is the row count.
                    intPcZ = 1
                    PRB01.Maximum = intPcGES
                    'Daten der Urlaubsplanung ermitteln
                    enumPKF = cDB.dtPKF.Rows.GetEnumerator()
                    Do While enumPKF.MoveNext()
                        ' The shared row fields in cDB are reused for each entry, and tUP_FIND,
                        ' tUP_UPDATE and the new-row code all read them.
                        cDB.drPKF = enumPKF.Current
                        PRB01.Value = intPcZ
                        'Temporäre Tabelle updaten
                        .tUPPNNR = .drPKF.Item("PKPNNR").ToString
                        .tUPABTLNR = .drPKF.Item("ABNR").ToString
                        ' Only entries for which tUP_FIND succeeds are written. The rest are
                        ' skipped without advancing the progress counter.
                        If .tUP_FIND = True Then
                            ' A non-empty person number after the lookup means the employee
                            ' already has a row and is updated. An empty one starts a fresh row
                            ' holding name and department.
                            If .tUPPNNR <> "" Then
                                'eingelesener Mitarbeiter ist in temporäre Datenbank bereits angelegt -> update
                                bolPcNEW = False
                            Else
                                'Neuanlage Mitarbeiter in temporärer Datenbank
                                bolPcNEW = True
                                'Zu tabellierende Daten bereitstellen
                                .drUP = cDB.dtUP.NewRow
                                .drUP.Item("UPPNNR") = .drPKF.Item("PKPNNR").ToString
                                .drUP.Item("UPNAME") = .drPKF.Item("PNNACH").ToString & ", " & .drPKF.Item("PNVOR").ToString
                                .drUP.Item("UPABTLNR") = .drPKF.Item("ABNR").ToString
                                .drUP.Item("UPABTLTX") = .drPKF.Item("ABBEZ").ToString
                            End If
                            'Tage der Kalenderwoche ergänzen
                            strDATUM = .drPKF.Item("PKDATUM").ToString
                            datWORK2 = CType(Microsoft.VisualBasic.Right(strDATUM, 2) & "." & Microsoft.VisualBasic.Mid(strDATUM, 5, 2) & "." & Microsoft.VisualBasic.Left(strDATUM, 4), DateTime)
                            ' Only whole days count here: the week arguments do not affect a day
                            ' interval.
                            intDIFF = CInt(DateDiff(DateInterval.Day, datWORK1, datWORK2, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                            ' The offset is shifted by five, so day 0 lands in column 5. Example:
                            ' an entry 3 days after today goes to column 8.
                            intDIFF = intDIFF + 5
                            ' Offsets of 75 and more (index 80 or more) are not stored. A null
                            ' PKTYP leaves the column unchanged.
                            If intDIFF < 80 Then
                                If Not .drPKF.Item("PKTYP") Is DBNull.Value Then
                                    .drUP.Item(intDIFF) = .drPKF.Item("PKTYP").ToString
                                End If
                            End If
                            'Änderung / Neuanlage Tabelle temporäre Datenbank 
                            If bolPcNEW = True Then
                                'Neuanlage Mitarbeiter in temporärer Datenbank
                                cDB.dtUP.Rows.Add(.drUP)
                            End If
                            'Update Mitarbeiter in temporärer Datenbank
                            .tUP_UPDATE()
                            ' The counter advances only after the row has been added (if new) and
                            ' written back.
                            intPcZ = intPcZ + 1
                        End If
                    Loop
                    ' The temporary table is closed again once every entry has been written.
                    .tUP_CLOSE()
                End If
            End With
            ' The progress bar is reset and hidden once loading ends, whether or not any rows were
            ' processed.
            PRB01.Maximum = 0
            PRB01.Value = 0
            PRB01.Visible = False
            'Letzte Abteilungsanzeige aufrufen
            If cDB.tLE_OPEN = True Then
                ' The last shown department is restored only when a stored entry exists with a
                ' non-zero object number and non-empty text. Otherwise intOK stays 0.
                If cDB.tLE_FIND = True Then
                    If cDB.tLEOBJNR = 0 Then
                        intOK = 0
                    Else
                        If cDB.tLEF01 <> "" Then
                            ' The text before the first space is the department number. Example:
                            ' "12   Lager" gives w(0) = "12", which is then looked up.
                            Dim w As String() = cDB.tLEF01.Split(" "c)
                            cDB.tABNR = w(0)
                            If cDB.tAB_FIND = True Then
                                txtABNR.Text = cDB.tLEF01
                                strPcABTL = cDB.tLEF01
                                txtABTL.Text = cDB.tABBEZ
                                ' intOK = 1 tells subANZEIGEN that a department is set. It stays 0
                                ' when the lookup fails.
                                intOK = 1
                            End If
                        End If
                    End If
                End If
            End If
            ' The department table is closed only after both the name scan and the last-view
            ' lookup are done.
            cDB.tAB_CLOSE()
            Call subANZEIGEN(intOK)
            'Curson zurücksetzen
            txtABNR.Focus()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            'Fehlermeldung erzeugen
            Cursor.Current = Cursors.Default
            ' The message keeps the exception text plus the last 50 characters of the stack trace,
            ' used for both Reason and Source.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Personaleinsatzplanung: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub frm30110_PEP_Woche_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Each activation sets the object number under which showMesForm looks up this form's
        ' messages.
        lngPcOBJNR = 30110
    End Sub

    ''' <summary>
    ''' The search dialog talks back through shared fields. They are cleared first, so an empty
    ''' result after the dialog leaves both text boxes unchanged.
    ''' </summary>
    Private Sub butABTL_Click(sender As Object, e As EventArgs) Handles butABTL.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtABNR.Text = strPcSUAUS1
            txtABTL.Text = strPcSUAUS2
            strPcABTL = strPcSUAUS1
            Call subANZEIGEN(1)
        End If
    End Sub

    Private Sub frm30110_PEP_Woche_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Dim lngPL As Integer                                'Panel Top
        Dim hK As Integer
        Dim wK As Integer

        ' Format with "0" rounds half the form size to a whole number.
        hK = Format(Me.Height / 2, "0")
        wK = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        lngPL = hK - 520                                    'H  hoehe
        lngPL = 0
        If lngPL < 0 Then lngPL = 0
        ' The panel stays pinned at the top, because the offset is set to 0 just before this.
        Panel1.Top = lngPL
        Panel1.Width = Me.Width
        PRB01.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' Buttons keep fixed distances from the right edge, each label sitting 20 pixels left of
        ' its button. Example: width 1200 puts BUTH01 at 1070 and LBLH01 at 1050.
        BUTH01.Left = Me.Width - 130
        LBLH01.Left = Me.Width - 150
        BUTH02.Left = Me.Width - 304
        LBLH02.Left = Me.Width - 324
        BUTH03.Left = Me.Width - 441
        LBLH03.Left = Me.Width - 461
        BUTH04.Left = Me.Width - 614
        LBLH04.Left = Me.Width - 634
        BUTH05.Left = Me.Width - 768
        LBLH05.Left = Me.Width - 788
        BUTH06.Left = Me.Width - 898
        LBLH06.Left = Me.Width - 918
        BUTH07.Left = Me.Width - 1010
    End Sub

    Private Sub BUTH03_Click(sender As System.Object, e As System.EventArgs) Handles BUTH03.Click
        'nächste Woche anzeigen
        If strPcABTL Is DBNull.Value Or strPcABTL = "" Then
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Abteilung aus!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ' One week forward, then a redraw with flag 1, meaning a department is set.
            datAKT = DateAdd(DateInterval.Day, 7, datAKT)
            Call subANZEIGEN(1)
        End If

    End Sub

    Private Sub BUTH04_Click(sender As System.Object, e As System.EventArgs) Handles BUTH04.Click
        'vorherige Woche anzeigen
        If strPcABTL Is DBNull.Value Or strPcABTL = "" Then
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Abteilung aus!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ' One week back, redrawn the same way as the forward step.
            datAKT = DateAdd(DateInterval.Day, -7, datAKT)
            Call subANZEIGEN(1)
        End If
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        'Mehrfachanlage
        Dim datDIFF1 As Date                                'Hilfsvariable
        Dim datDIFF2 As Date                                'Hilfsvariable
        Dim lngDIFF1 As Long                                'Hilfsvariable
        Dim lngDIFF2 As Long                                'Hilfsvariable
        Dim bolÜNÄCHST As Boolean = False

        lngPcOBJNR = 30110
        ' The menu text decides the copy span. The "übernächste Woche" items double the count and
        ' set bolÜNÄCHST. Example: "3 x übernächste Woche" gives 6 weeks with the flag set.
        Select Case e.ClickedItem.Text
            Case "1 Woche"
                intANZWO = 1
            Case "2 Wochen"
                intANZWO = 2
            Case "3 Wochen"
                intANZWO = 3
            Case "4 Wochen"
                intANZWO = 4
            Case "5 Wochen"
                intANZWO = 5
            Case "6 Wochen"
                intANZWO = 6
            Case "7 Wochen"
                intANZWO = 7
            Case "8 Wochen"
                intANZWO = 8
            Case "9 Wochen"
                intANZWO = 9
            Case "10 Wochen"
                intANZWO = 10
            Case "11 Wochen"
                intANZWO = 11
            Case "12 Wochen"
                intANZWO = 12
            Case "1 x übernächste Woche"
                intANZWO = 2
                bolÜNÄCHST = True
            Case "2 x übernächste Woche"
                intANZWO = 4
                bolÜNÄCHST = True
            Case "3 x übernächste Woche"
                intANZWO = 6
                bolÜNÄCHST = True
            Case "4 x übernächste Woche"
                intANZWO = 8
                bolÜNÄCHST = True
        End Select
        'Zugriffsberechtigung der Anwendung für eine Neuanlage prüfen
        If cDB.tACNEU = False Then
            'Neuanlageraten nicht erlaubt -> Programm verlassen
            If cMES.showMesForm(100, 1, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Me.Close()
            Exit Sub
        End If
        'Prüfung, ob Abteilung eingegeben ist, bevor die Tabelle angelegt wird
        If txtABNR.Text Is DBNull.Value Or txtABNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Abteilung aus!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Exit Sub
        End If
        'MesBox: Mehrfachanlage
        If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
            strPcERRTXT = "Soll die angezeigte Woche in die Folgewoche(n) kopiert werden?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        ' 6 is DialogResult.Yes. Any other stored answer cancels the copy before anything is
        ' deleted.
        If intRESP <> vbYes Then Exit Sub
        'Datumsberechnung Mehrfachanlage
        strPcSQL = "SELECT DISTINCT tblPersonal.PNABTL, tblEinsatzplan.EPPNNR "
        strPcSQL = strPcSQL & "From tblPersonal INNER JOIN tblEinsatzplan ON (tblPersonal.PNNR = tblEinsatzplan.EPPNNR) AND "
        strPcSQL = strPcSQL & "(tblPersonal.PNSTORT = tblEinsatzplan.EPSTORT) AND (tblPersonal.PNMANR = tblEinsatzplan.EPMANR) "
        strPcSQL = strPcSQL & "WHERE (((tblEinsatzplan.EPMANR)=?) AND ((tblEinsatzplan.EPSTORT)=?) AND ((tblEinsatzplan.EPDATUM) Between ? And ?) AND "
        strPcSQL = strPcSQL & "((tblPersonal.PNABTL) Like ?));"

        'Verarbeitung personelle Tabellen
        With cDB
            ' Selects each distinct employee of the department that has plan entries in the shown
            ' week (lngPcWOANF to lngPcWOEND). The department text goes into the Like parameter.
            .cmEPF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, lngPcWOANF, lngPcWOEND, txtABNR.Text)
            If .tEP_OPEN_SQL = True Then
                ' For each of these employees, existing plan rows in the target range are deleted
                ' first, so the copy does not stack on top of them.
                For Each .drEPF In .dtEPF.Rows
                    '>strPCSQL kann durch die While-Schleife auch das Delete enthalten  werden, dass ist aber nicht Performance optimal ...
                    strPcSQL = "DELETE tblEinsatzplan.EPMANR, tblEinsatzplan.EPSTORT, tblEinsatzplan.EPDATUM, tblEinsatzplan.EPPNNR "
                    strPcSQL = strPcSQL & "FROM tblEinsatzplan "
                    strPcSQL = strPcSQL & "WHERE (((tblEinsatzplan.EPMANR)=?) AND ((tblEinsatzplan.EPSTORT)=?) AND "
                    strPcSQL = strPcSQL & "((tblEinsatzplan.EPDATUM) Between ? And ?) And ((tblEinsatzplan.EPPNNR)=?));"

                    ' Week by week; "übernächste Woche" replaces only the weeks it copies into (2, 4, ...),
                    ' the weeks between stay as they were.
                    For intWO As Integer = 1 To intANZWO
                        If bolÜNÄCHST And intWO Mod 2 = 1 Then Continue For
                        '1. Tag nach Zieldatum ermitteln und prüfen ob Überlauf in den nächsten Monat geht
                        datDIFF1 = DateAdd(DateInterval.Day, intWO * 7 - 6, datPcWOEND)
                        '2. Zieldatum ermitteln und prüfen ob Überlauf in die Folgemonate geht
                        datDIFF2 = DateAdd(DateInterval.Day, intWO * 7, datPcWOEND)
                        ' Both limits become yyyyMMdd Longs so they match the numeric EPDATUM comparisons in the
                        ' delete.
                        lngDIFF1 = CType(Format(datDIFF1, "yyyyMMdd"), Long)
                        lngDIFF2 = CType(Format(datDIFF2, "yyyyMMdd"), Long)
                        .cm0 = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, lngDIFF1, lngDIFF2, .drEPF.Item("EPPNNR").ToString)
                        'strPcSQL ausführen
                        If .tFIL_EXECUTE = True Then
                        End If
                    Next
                Next .drEPF
            End If
        End With


        '----------------------------------------

        'Recordset der Daten bilden
        strPcSQL = "SELECT tblEinsatzplan.*, tblPersonal.PNABTL "
        ' This query returns the full plan rows of the shown week for the department. It is left
        ' in strPcSQL when subANLAGE is called with the flag and week count.
        strPcSQL = strPcSQL & "From tblPersonal INNER JOIN tblEinsatzplan ON (tblPersonal.PNNR = tblEinsatzplan.EPPNNR) AND "
        strPcSQL = strPcSQL & "(tblPersonal.PNSTORT = tblEinsatzplan.EPSTORT) AND (tblPersonal.PNMANR = tblEinsatzplan.EPMANR) "
        strPcSQL = strPcSQL & "WHERE (((tblEinsatzplan.EPMANR)=?) AND ((tblEinsatzplan.EPSTORT)=?) AND ((tblEinsatzplan.EPDATUM) Between ? And ?) "
        strPcSQL = strPcSQL & "And ((tblPersonal.PNABTL) Like ?));"

        'Verarbeitung personelle Tabellen: von allen selektierten MA die Datensätze in die Folgedatumstage kopieren
        Call subANLAGE(bolÜNÄCHST, intANZWO)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ' Scrolls the form back to its top.
        Me.AutoScrollPosition = New Point(0, 0)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)
        ' Scrolls the form 30 pixels down from the top.
        Me.AutoScrollPosition = New Point(0, 30)
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub

End Class
