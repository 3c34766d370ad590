''' <summary>
''' Lists the working-time models of the current company and site in dgv01, loads a model into the
''' edit fields, and saves, deletes or prints it. All database work goes through the shared cDB
''' object, and each query text is placed in the shared strPcSQL or strPcSQLDRU before the matching
''' open call. cDB.tZMNR must be set before tZM_OPEN and tZM_FIND. After a find, cDB.drZM and
''' cDB.tZMLFDNR hold the found model. The save and delete handlers each rebuild the grid from a
''' fresh dtZMF. Whenever cMES.showMesForm returns False, a built-in German MessageBox is shown
''' instead.
''' </summary>
Public Class frm20160_Zeitmodelle
    Private Sub tsb01_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub frm20160_Zeitmodelle_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Releases the model list table that was opened for the grid when the form closes.
        cDB.tZMF_CLOSE()
    End Sub

    Private Sub frm20160_Zeitmodelle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The screen number that the showMesForm calls pass as their first argument, so message
        ' numbers 1 to 7 refer to this screen. Permission messages pass 100 instead.
        lngPcOBJNR = 20160
        Call subLIZENZ()

        ' The report design checkbox appears only in developer mode. BUTH04_Click checks intPcDEV
        ' again, so a checked box has no effect otherwise.
        If intPcDEV = 1 Then
            chkDEV.Visible = True
        End If

        Try

            ' If the access record can be read and it does not allow opening, the form closes at
            ' once, whatever the user answers in the box.
            If cDB.tAC_READ() Then
                If Not cDB.tACOFF Then
                    If cMES.showMesForm(100, 1, "DE") = False Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' Closes any list left open before the query is opened again.
            cDB.tZMF_CLOSE()
            ' The two placeholders are not filled here; tZM_OPEN_SQL fills them when it runs this
            ' text.
            strPcSQL = "SELECT ZMNR, ZMBEZ, ZMKURZ FROM tblZeitmodell WHERE ((ZMMANR LIKE ?) And (ZMSTORT LIKE ?)) ORDER BY ZMNR;"

            If cDB.tZM_OPEN_SQL() Then
                ' Column indexes 0 to 2 follow the SELECT order ZMNR, ZMBEZ, ZMKURZ. The same
                ' header block is repeated after save and delete, so a change to the SELECT must
                ' be made in all three places.
                With dgv01
                    .DataSource = cDB.dtZMF
                    .Columns(0).HeaderText = "Zeitmodell"
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 250
                    .Columns(2).HeaderText = "Kürzel"
                    .Columns(2).Width = 50
                End With
            End If

            txtZMNR.Focus()

        Catch ex As Exception
            ' Only the last 50 characters of the stack trace are kept in the error text.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)

            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Zeitmodellverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

    End Sub

    Private Sub dgv01_CellClick(sender As Object, e As Windows.Forms.DataGridViewCellEventArgs) Handles dgv01.CellClick
        Dim idx As Integer

        ' The row comes from CurrentRow, not from e.RowIndex, so a header click still uses the row
        ' that was current before.
        idx = dgv01.CurrentRow.Index

        txtZMNR.Text = CType(dgv01(0, idx).Value(), String)

        With cDB
            .tZMNR = txtZMNR.Text
            ' This lookup is repeated inside subPOSANZ, which reads txtZMNR again and fills the
            ' fields itself.
            If .tZM_OPEN() Then
                If .tZM_FIND() Then
                    Call subPOSANZ()
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Timer1 fires after 2000 ms. It hides both status labels and switches itself off, so it fires
    ''' once per save or delete.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub

    Private Sub txtKARMIN_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Discards every typed character that reNUMGANZ does not match.
        e.Handled = Not reNUMGANZ.IsMatch(CStr(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Fills the edit fields from the model whose number is in txtZMNR, or clears them if the model
    ''' is not found. It then counts the day rows linked to cDB.tZMLFDNR and shows a matching note
    ''' in txtHINWEIS. For example, a model with 5 day rows shows m5. A count above 7 matches no
    ''' Case, so the previous note stays on screen.
    ''' </summary>
    Private Sub subPOSANZ()
        Dim m0 As String = "bisher keine Details zum Zeitmodell erfasst!"
        Dim m1 As String = "bisher 1 Tag in Details erfasst."
        Dim m2 As String = "bisher 2 Tage in Details erfasst."
        Dim m3 As String = "bisher 3 Tage in Details erfasst."
        Dim m4 As String = "bisher 4 Tage in Details erfasst."
        Dim m5 As String = "bisher 5 Tage in Details erfasst."
        Dim m6 As String = "bisher 6 Tage in Details erfasst."
        Dim m7 As String = "bisher 7 Tage in Details erfasst."

        With cDB
            .tZMNR = txtZMNR.Text
            If .tZM_OPEN() Then
                If .tZM_FIND() Then
                    txtZMNR.Text = .tZMNR
                    txtZMBEZ.Text = .tZMBEZ
                    txtZMKURZ.Text = .tZMKURZ
                    ' Both radio buttons share gbx03, so checking one unchecks the other. If both
                    ' flags are True, SCHICHT ends checked. If both are False, neither button is
                    ' checked.
                    If .tZMWOCHE Then
                        rbtWOCHE.Checked = True
                    Else
                        rbtWOCHE.Checked = False
                    End If
                    If cDB.tZMSCHICHT Then
                        rbtSCHICHT.Checked = True
                    Else
                        rbtSCHICHT.Checked = False
                    End If

                Else
                    txtZMNR.Text = ""
                    txtZMBEZ.Text = ""
                    txtZMKURZ.Text = ""
                    rbtWOCHE.Checked = True
                    rbtSCHICHT.Checked = False

                End If
            End If
        End With

        ' The shared query objects are disposed and dt0 is cleared before reuse, so rows from an
        ' earlier query are not counted. The count stays 0 when no model number is loaded.
        intPcGES = 0
        cDB.cm0.Dispose()
        cDB.daABF.Dispose()
        cDB.dt0.Clear()
        cDB.dtABF.Dispose()

        If cDB.tZMLFDNR > 0 Then
            strPcSQL = "SELECT tblZeitmodellTag.ZTZMLFD FROM tblZeitmodellTag WHERE (((tblZeitmodellTag.ZTZMLFD)=?));"

            ' The model's serial number is passed as text as the single parameter value.
            cDB.cm0 = cDB.CRECOMM(strPcSQL, cDB.tZMLFDNR.ToString)
            If cDB.t0_OPEN_SQL() Then
                intPcGES = cDB.dt0.Rows.Count
            End If
        End If

        Select Case intPcGES
            Case 0
                txtHINWEIS.Text = m0

            Case 1
                txtHINWEIS.Text = m1

            Case 2
                txtHINWEIS.Text = m2

            Case 3
                txtHINWEIS.Text = m3

            Case 4
                txtHINWEIS.Text = m4

            Case 5
                txtHINWEIS.Text = m5

            Case 6
                txtHINWEIS.Text = m6

            Case 7
                txtHINWEIS.Text = m7

        End Select

        ' Closes the model table after the display fields and count have been filled.
        cDB.tZM_CLOSE()

    End Sub

    Private Sub txtZMNR_KeyDown(sender As Object, e As KeyEventArgs) Handles txtZMNR.KeyDown
        ' Pressing Enter in an empty number field does nothing. Otherwise the model is loaded and
        ' the cursor moves to the description.
        If e.KeyCode = Keys.Enter And txtZMNR.Text <> "" Then
            cDB.tZMNR = txtZMNR.Text
            Call subPOSANZ()
            txtZMBEZ.Focus()
        End If
    End Sub

    Private Sub frm20160_Zeitmodelle_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim lngPcHEIGHT, lngPcWIDTH, lngPcPTOP As Integer

        ' The form's half height and half width are rounded to whole pixels.
        lngPcHEIGHT = CInt(Format(Me.Height / 2, "0"))
        lngPcWIDTH = CInt(Format(Me.Width / 2, "0"))

        Panel1.Left = 0
        ' Keeps the header bar 480 pixels above the middle of the form, but never above the top
        ' edge. For example, a height of 893 gives 446 - 480 = -34, which becomes 0. A height of
        ' 1080 gives 540 - 480 = 60.
        lngPcPTOP = lngPcHEIGHT - 480
        If lngPcPTOP < 0 Then
            lngPcPTOP = 0
        End If

        Panel1.Top = lngPcPTOP
        Panel1.Width = Me.Width

        ' Alpha 180 makes the header colour partly transparent SteelBlue.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' Header buttons and their divider labels are placed right to left at fixed distances from
        ' the right edge. At width 1835, ZURÜCK sits at 1685 and its divider at 1665.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170

        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320

        BUTH03.Left = Me.Width - 440
        LBLH03.Left = Me.Width - 460

        BUTH04.Left = Me.Width - 600
        LBLH04.Left = Me.Width - 620

        BUTH05.Left = Me.Width - 810
        LBLH05.Left = Me.Width - 830

        BUTH06.Left = Me.Width - 920

        Panel2.Left = 0
        ' The footer bar sits 78 pixels above the bottom edge.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width

        ' Footer items move only when the form is wider than 1510 pixels. At smaller widths they
        ' keep their last positions.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735

            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100

            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450

        End If


    End Sub

    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click

        ' The number is checked first, then the description. The short code is not checked.
        If txtZMNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie zunächst eine Zeitmodell ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Return
        End If

        If txtZMBEZ.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Die Bezeichnung fehlt!"
                MessageBox.Show(strPcERRTXT)
            End If
            Return
        End If

        Try

            With cDB

                .tZMNR = txtZMNR.Text

                If .tZM_OPEN() Then
                    ' Inside a successful find, an empty drZM selects the insert path. A filled
                    ' drZM is edited in place.
                    If .tZM_FIND() Then
                        If .drZM Is Nothing Then
                            bolPcNEW = True
                            ' Creating a model needs tACNEU and changing one needs tACAEN. Either
                            ' refusal leaves the form and its fields unchanged.
                            If Not .tACNEU Then
                                If cMES.showMesForm(100, 4, "DE") = False Then
                                    strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                    MessageBox.Show(strPcERRTXT)
                                End If
                                Exit Sub
                            End If
                            ' A new row takes the company and site from strPcMANR and strPcSTORT,
                            ' so the model belongs to the current company and site.
                            .drZM = .dtZM.NewRow
                            .drZM.Item("ZMMANR") = strPcMANR
                            .drZM.Item("ZMSTORT") = strPcSTORT
                            .drZM.Item("ZMNR") = .tZMNR
                        Else
                            bolPcNEW = False
                            If Not .tACAEN Then
                                If cMES.showMesForm(100, 2, "DE") = False Then
                                    strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                    MessageBox.Show(strPcERRTXT)
                                End If
                                Exit Sub
                            End If
                        End If
                        .drZM.Item("ZMNR") = txtZMNR.Text
                        .drZM.Item("ZMBEZ") = txtZMBEZ.Text
                        .drZM.Item("ZMKURZ") = txtZMKURZ.Text
                        If rbtWOCHE.Checked Then
                            .drZM.Item("ZMWOCHE") = True
                        Else
                            .drZM.Item("ZMWOCHE") = False
                        End If

                        If rbtSCHICHT.Checked Then
                            .drZM.Item("ZMSCHICHT") = True
                        Else
                            .drZM.Item("ZMSCHICHT") = False
                        End If

                        ' Only a new row is added to dtZM. An existing row is already in the table
                        ' and is written back by tZM_UPDATE.
                        If bolPcNEW Then
                            .dtZM.Rows.Add(.drZM)
                        End If

                    End If

                    If .tZM_UPDATE() Then
                        ' The saved label appears only if the update succeeds. Timer1 hides it
                        ' again.
                        lbl99.Visible = True
                        Timer1.Enabled = True
                    End If

                    ' The old list objects are released before the list query is built again.
                    .tZM_CLOSE()
                    .cmZMF.Dispose()
                    .daZMF.Dispose()
                    .dtZMF.Clear()
                    .dtZMF.Dispose()

                    strPcSQL = "Select ZMNR, ZMBEZ, ZMKURZ FROM tblZeitmodell WHERE ((ZMMANR Like ?) And (ZMSTORT Like ?)) ORDER BY ZMNR;"

                    If cDB.tZM_OPEN_SQL() Then
                        With dgv01
                            ' Setting DataSource to Nothing first makes the grid rebuild its
                            ' columns from the new table before the headers are set.
                            .DataSource = Nothing
                            .DataSource = cDB.dtZMF
                            .Columns(0).HeaderText = "Zeitmodell"
                            .Columns(1).HeaderText = "Bezeichnung"
                            .Columns(1).Width = 250
                            .Columns(2).HeaderText = "Kürzel"
                            .Columns(2).Width = 50
                        End With
                    End If

                End If
            End With

            ' The fields are cleared after a save, but not when the save stops on a permission
            ' check or an error.
            txtZMNR.Text = ""
            txtZMBEZ.Text = ""
            txtZMKURZ.Text = ""
            rbtWOCHE.Checked = True
            rbtSCHICHT.Checked = False
            txtZMNR.Focus()

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)

            If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Zeitmodell: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click

        If txtZMNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Zeitmodell aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        ' Without tACLOE the handler always exits, whatever the user answers.
        If cDB.tACLOE = False Then
            If cMES.showMesForm(100, 3, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
            Exit Sub
        End If

        ' Looks for staff records whose time model is this model number, within the current
        ' company and site.
        strPcSQL = "SELECT ZMMANR, ZMSTORT, ZMNR, PNNR " _
                 & "FROM tblZeitmodell INNER JOIN tblPersonal ON tblZeitmodell.ZMNR = tblPersonal.PNZMNR " _
                 & "WHERE ((ZMMANR LIKE ?) AND (ZMSTORT LIKE ?) AND (ZMNR LIKE ?));"

        cDB.dt0.Clear()
        cDB.cm0 = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, txtZMNR.Text)
        If cDB.t0_OPEN_SQL() Then
            intPcGES = cDB.dt0.Rows.Count
            ' A single staff record still using the model blocks the deletion.
            If intPcGES > 0 Then
                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "ACHTUNG! Mindestens eine Personalnummer enthält noch das zu löschende Zeitmodell!"
                    intRESP = MessageBox.Show(strPcERRTXT, "Löschen nicht möglich!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                Exit Sub
            End If
        End If

        If cMES.showMesForm(lngPcOBJNR, 7, "DE") = False Then
            strPcERRTXT = "Soll das Zeitmodell wirklich gelöscht werden?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If

        ' Only a Yes answer, value 6, that is stored in intRESP lets the deletion go on.
        If intRESP <> vbYes Then
            Exit Sub
        End If

        Try

            cDB.tZMNR = txtZMNR.Text

            If cDB.tZM_OPEN() Then
                If cDB.tZM_FIND() AndAlso cDB.drZM IsNot Nothing Then
                    ' Delete only marks the row. The removal is written to the database by
                    ' tZM_UPDATE.
                    cDB.drZM.Delete()
                    strPcERRTXT = "Das Zeitmodell  " & txtZMNR.Text & "  wurde gelöscht!"
                    If cDB.tZM_UPDATE() Then
                        ' The log entry is written only after the update succeeds. The deleted label
                        ' shows only if logging succeeds too.
                        If cMES.funPROTOKOLL(strPcERRTXT) Then
                            lbl98.Visible = True
                            Timer1.Enabled = True
                        End If
                    End If
                End If
                cDB.tZM_CLOSE()
                cDB.cmZMF.Dispose()
                cDB.daZMF.Dispose()
                cDB.dtZMF.Clear()
                cDB.dtZMF.Dispose()

                strPcSQL = "SELECT ZMNR, ZMBEZ, ZMKURZ FROM tblZeitmodell WHERE ((ZMMANR LIKE ?) And (ZMSTORT LIKE ?)) ORDER BY ZMNR;"

                If cDB.tZM_OPEN_SQL() Then
                    With dgv01
                        .DataSource = Nothing
                        .DataSource = cDB.dtZMF
                        .Columns(0).HeaderText = "Zeitmodell"
                        .Columns(1).HeaderText = "Bezeichnung"
                        .Columns(1).Width = 250
                        .Columns(2).HeaderText = "Kürzel"
                        .Columns(2).Width = 50
                    End With
                End If
            End If

            txtZMNR.Text = ""
            txtZMBEZ.Text = ""
            txtZMKURZ.Text = ""
            txtZMNR.Focus()

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Löschen Zeitmodell: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        ' Selects report 20160A. Design mode is used only in developer mode with the checkbox
        ' ticked, and each such opening is written to the log.
        strPcREPNR = "20160A"
        bolPcREPDESIGN = False

        If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 20160A im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If

        strPcSQLDRU = "SELECT tblZeitmodell.ZMMANR, tblZeitmodell.ZMSTORT, tblZeitmodell.ZMNR, tblZeitmodell.ZMBEZ, tblZeitmodell.ZMKARMIN, "
        ' Day numbers 1 to 7 become weekday abbreviations. Any other value is shown as FEHLT.
        strPcSQLDRU &= "tblZeitmodellTag.ZTTAG, IIf([ZTTAG]=1,'MON',IIf([ZTTAG]=2,'DIE',IIf([ZTTAG]=3,'MIT',IIf([ZTTAG]=4,'DON',"
        strPcSQLDRU &= "IIf([ZTTAG]=5,'FRE',IIf([ZTTAG]=6,'SAM',IIf([ZTTAG]=7,'SON','FEHLT'))))))) AS WOTAG, "
        ' Clock values are formatted with a colon before the last two digits. For example, a start
        ' value of 730 prints as 07:30.
        strPcSQLDRU &= "Format([ZTAZ]*100,'00\:00') AS DRAZ, Format([ZTAANF],'00\:00') AS DRAANF, Format([ZTAEND],'00\:00') AS DRAEND, "
        strPcSQLDRU &= "tblZeitmodellTag.ZTP1TYP, Format([ZTP1ANF],'00\:00') AS DRP1ANF, Format([ZTP1END],'00\:00') AS DRP1END, "
        strPcSQLDRU &= "tblZeitmodellTag.ZTP1GES, tblZeitmodellTag.ZTP2TYP, Format([ZTP2ANF],'00\:00') AS DRP2ANF, "
        strPcSQLDRU &= "Format([ZTP2END],'00\:00') AS DRP2END, tblZeitmodellTag.ZTP2GES, tblZeitmodellTag.ZTP3TYP, "
        strPcSQLDRU &= "Format([ZTP3ANF],'00\:00') AS DRP3ANF, Format([ZTP3END],'00\:00') AS DRP3END, tblZeitmodellTag.ZTP3GES "
        strPcSQLDRU &= "FROM tblZeitmodell INNER JOIN tblZeitmodellTag ON tblZeitmodell.ZMLFDNR = tblZeitmodellTag.ZTZMLFD "
        ' The company filter uses LIKE and the site filter uses equality. Single quotes in both
        ' values are doubled so they cannot end the text literal.
        strPcSQLDRU &= "WHERE (((tblZeitmodell.ZMMANR) LIKE '" & Replace(strPcMANR, "'", "''") & "') AND ((tblZeitmodell.ZMSTORT)='" & Replace(strPcSTORT, "'", "''") & "')) "
        strPcSQLDRU &= "ORDER BY tblZeitmodell.ZMNR, tblZeitmodellTag.ZTTAG;"

        ' The preview opens maximised, and only after the open call succeeds.
        If cDB.tZM_OPEN() Then
            frmPREVIEW.Show()
            frmPREVIEW.WindowState = FormWindowState.Maximized
        End If

    End Sub

    Private Sub BUTH05_Click(sender As Object, e As EventArgs) Handles BUTH05.Click

        ' A non-empty model number is the only check before the week detail editor opens. The
        ' dialog call itself passes no model data.
        If txtZMNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte zunächst Zeitmodell wählen!"
                MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End If

        frm20162_ZeitmodellWochen.ShowDialog()
        ' The week editor set its own number; messages here are this form's again.
        lngPcOBJNR = 20160

    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    Private Sub BUTH06_Click(sender As Object, e As EventArgs) Handles BUTH06.Click
        ' NEU clears only the three text fields. The radio buttons and the detail note keep their
        ' current values.
        txtZMNR.Text = ""
        txtZMBEZ.Text = ""
        txtZMKURZ.Text = ""
        txtZMNR.Focus()
    End Sub
End Class
