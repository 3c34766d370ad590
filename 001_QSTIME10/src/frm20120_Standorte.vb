Public Class frm20120_Standorte

    ''' <summary>
    ''' Both tables this form opens are closed here: the site table opened in Load and the state
    ''' table opened in CellClick.
    ''' </summary>
    Private Sub frm20120_Standorte_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        cDB.tBL_CLOSE()
        cDB.tSO_CLOSE()
    End Sub

    Private Sub frm20120_Standorte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form's object number is set first because every later cMES.showMesForm call on this
        ' form passes it as the message key.
        lngPcOBJNR = 20120
        Call subLIZENZ()
        '
        If intPcDEV = 1 Then chkDEV.Visible = True
        '
        Try
            'Berechtigung?
            '------------------
            If cDB.tAC_READ() Then
                '
                If cDB.tACOFF = False Then
                    ' Opening is refused only when tAC_READ succeeds and tACOFF is False. If
                    ' showMesForm returns False, no configured message was shown, so the
                    ' hard-coded German text appears instead.
                    If cMES.showMesForm(100, 1, "DE") = False Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    ' Exit Sub after Close keeps Load from binding the grid for a user who may not
                    ' open the form.
                    Me.Close()
                    Exit Sub
                End If
            End If
            '
            If cDB.tSO_OPEN Then
                ' The grid reads column positions 0, 1 and 2 as number, name and state, so dtSO
                ' must keep that column order. CellClick reads the same indexes.
                With dgv01
                    .DataSource = cDB.dtSO
                    .Columns(0).HeaderText = "Standort"
                    '
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 250
                    '
                    .Columns(2).HeaderText = "Bundesland"
                    .Columns(2).Width = 100
                End With
            End If
            '
            txtSONR.Focus()
            '
        Catch ex As Exception
            ' The error text joins the exception message with the last 50 characters of the stack
            ' trace, so the tail of the trace is kept and the start is cut off.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Standortverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A click copies the current row into the text boxes and into cDB.tSONR and cDB.tSOBEZ. It
    ''' then looks up the state's description by its short code.
    ''' </summary>
    Private Sub dgv01_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv01.CellClick
        Dim intZ As Integer
        '
        With cDB
            ' CurrentRow is used, not e.RowIndex, so the row follows the grid's current-cell
            ' position.
            intZ = dgv01.CurrentRow.Index
            '
            txtSONR.Text = dgv01.Item(0, intZ).Value
            .tSONR = dgv01.Item(0, intZ).Value
            txtSOBEZ.Text = dgv01.Item(1, intZ).Value
            .tSOBEZ = dgv01.Item(1, intZ).Value
            txtBULA.Text = dgv01.Item(2, intZ).Value
            '
            If .tBL_OPEN() Then
                ' tBL_FIND takes its search key from the shared strPcBLKURZ, so it must be set
                ' before the call. If nothing is found, txtBULATX keeps the text it had before.
                strPcBLKURZ = txtBULA.Text
                If .tBL_FIND() Then
                    txtBULATX.Text = .tBLBEZ
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The timer runs once per save or delete. After its 2000 ms interval it hides both status
    ''' labels and switches itself off.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' All four entry boxes are emptied and the cursor goes back to the number box, ready for a new
    ''' site.
    ''' </summary>
    Private Sub tsb03_Click(sender As Object, e As EventArgs)
        txtSONR.Text = ""
        txtSOBEZ.Text = ""
        txtBULA.Text = ""
        txtBULATX.Text = ""
        txtSONR.Focus()
    End Sub

    Private Sub tsb01_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving first needs a site number and a name. The state code may be empty.
    ''' </summary>
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        'Datensatzkontrolle
        '------------------
        If txtSONR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie zunächst eine Standortnummer ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If txtSOBEZ.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Die Standortbezeichnung fehlt!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        '
        'speichern
        '------------------
        Try
            cDB.tSONR = txtSONR.Text
            ' tSO_FIND looks up the number in tSONR. A Nothing drSO means no site has that number,
            ' so a new row is created. Otherwise the found row is edited. Each branch checks its
            ' own permission flag. If tSO_FIND returns False, neither branch runs, but tSO_UPDATE
            ' below is still called.
            If cDB.tSO_FIND Then
                If cDB.drSO Is Nothing Then
                    'Neuen Eintrag anlegen
                    '------------------
                    If cDB.tACNEU = False Then
                        If cMES.showMesForm(100, 4, "DE") = False Then
                            strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                            MessageBox.Show(strPcERRTXT)
                        End If
                        Exit Sub
                    End If
                    '
                    cDB.drSO = cDB.dtSO.NewRow()
                    cDB.drSO.Item("SONR") = txtSONR.Text
                    cDB.drSO.Item("SOBEZ") = txtSOBEZ.Text
                    cDB.drSO.Item("SOBULA") = txtBULA.Text
                    cDB.dtSO.Rows.Add(cDB.drSO)
                    '
                    If cMES.showMesForm(lngPcOBJNR, 7, "DE") = False Then
                        strPcERRTXT = "Bitte unbedingt die Einstellungen eingeben!"
                        MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    'Eintrag bearbeiten
                    '------------------
                    If cDB.tACAEN = False Then
                        If cMES.showMesForm(100, 2, "DE") = False Then
                            strPcERRTXT = "Keine Berechtigung zum Ändern!"
                            MessageBox.Show(strPcERRTXT)
                        End If
                        Exit Sub
                    End If
                    '
                    cDB.drSO.Item("SONR") = txtSONR.Text
                    cDB.drSO.Item("SOBEZ") = txtSOBEZ.Text
                    cDB.drSO.Item("SOBULA") = txtBULA.Text
                End If
            End If
            '
            If cDB.tSO_UPDATE() Then
                ' The saved label shows only when tSO_UPDATE reports success. The timer hides it
                ' about two seconds later.
                lbl99.Visible = True
                Timer1.Enabled = True
            End If
            '
            txtSONR.Text = ""
            txtSOBEZ.Text = ""
            txtBULA.Text = ""
            txtBULATX.Text = ""
            txtSONR.Focus()
            '
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Standortverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deleting needs a number in the box and the tACLOE permission. It then asks for confirmation,
    ''' because the personnel numbers of the site are deleted as well.
    ''' </summary>
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        'Datensatzkontrolle
        '------------------
        If txtSONR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie zunächst eine Standortnummer ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        '
        'löschen
        '------------------
        If cDB.tACLOE = False Then
            If cMES.showMesForm(100, 3, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
            Exit Sub
        End If
        ' intRESP is a shared variable, and this method assigns it only in the fallback box. The
        ' delete goes ahead only if it equals Yes.
        If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
            strPcERRTXT = "ACHTUNG! Alle Personalnummern dieses Standortes werden ebenfalls gelöscht! Möchten Sie wirklich löschen?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        '
        If intRESP <> MsgBoxResult.Yes Then Exit Sub
        '
        Try
            cDB.tSONR = txtSONR.Text
            ' Delete only marks the found row. tSO_UPDATE then writes the change. If no row
            ' matches, there is nothing to delete.
            If cDB.tSO_FIND Then
                If cDB.drSO Is Nothing Then Exit Sub
                cDB.drSO.Delete()
            End If
            ' The log text is built before the update. The deleted label appears only if both the
            ' update and the log entry in funPROTOKOLL succeed.
            strPcERRTXT = "Der Standort  " & txtSONR.Text & "  wurde gelöscht!"
            If cDB.tSO_UPDATE() Then
                If cMES.funPROTOKOLL(strPcERRTXT) Then
                    lbl98.Visible = True
                    Timer1.Enabled = True
                End If
            End If
            '
            txtSONR.Text = ""
            txtSOBEZ.Text = ""
            txtBULA.Text = ""
            txtBULATX.Text = ""
            txtSONR.Focus()
            '
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Löschen Standort: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Printing sets shared report variables and then shows the preview form maximized. The query
    ''' lists every site, sorted by number.
    ''' </summary>
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click

        'drucken
        '------------------
        If cDB.tACDRU = False Then
            If cMES.showMesForm(100, 5, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Drucken!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        '
        strPcREPNR = "20120A"
        bolPcREPDESIGN = False
        ' Design mode needs both the developer flag intPcDEV = 1 and the ticked checkbox, which
        ' Load makes visible only in that case. Each design-mode opening is logged.
        If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 20120A im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If
        '
        'SQL-Anweisung generieren
        strPcSQLDRU = "SELECT * FROM tblStandort ORDER BY tblStandort.SONR;"
        '
        'Bericht starten
        frmPREVIEW.Show()
        frmPREVIEW.WindowState = FormWindowState.Maximized
        '
    End Sub

    Private Sub frm20120_Standorte_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Format with "0" rounds the half size to a whole-number string, which is then converted
        ' to Integer. For example, a height of 1201 gives "600" and so y = 600.
        Dim y As Integer = Format(Me.Height / 2, "0")
        Dim x As Integer = Format(Me.Width / 2, "0")
        '
        '1. Leiste Mitte oben (Hauptüberschrift)
        Panel1.Left = 0
        ' The header sits 480 above the vertical centre, and never above 0. A height of 1200 gives
        ' y = 600 and Top = 120. A height of 900 gives y = 450, so Top is 0.
        Panel1.Top = If(y - 480 < 0, 0, y - 480)
        '
        Panel1.Width = Me.Width
        ' An alpha of 180 makes the header a partly transparent steel blue.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        '
        BUTH01.Left = Me.Width - 150
        ' The header buttons are placed from the right edge. At a width of 1500, BUTH01 is at
        ' 1350, BUTH02 at 1200, BUTH03 at 1060 and BUTH04 at 920, with each separator 20 pixels to
        ' the left of its button.
        LBLH01.Left = Me.Width - 170
        '
        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320
        '
        BUTH03.Left = Me.Width - 440
        LBLH03.Left = Me.Width - 460
        '
        BUTH04.Left = Me.Width - 580
        '
        '
        'Leiste unten
        Panel2.Left = 0
        ' The footer panel is kept 78 pixels above the form's bottom edge.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width
        ' Footer items move only when the form is wider than 1510. At smaller widths they keep
        ' their designer positions.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If
    End Sub

    Private Sub BUTHELP_Click(sender As Object, e As EventArgs) Handles BUTHELP.Click
        ' The help form opens modally, so this form waits until it is closed.
        frm90100_Hilfe.ShowDialog()
    End Sub

    Private Sub butBULA_Click(sender As Object, e As EventArgs) Handles butBULA.Click
        'Suchtabelle aufrufen
        strPcSUAUS1 = ""
        ' The return variables are emptied before the lookup opens. An empty strPcSUAUS1
        ' afterwards therefore means nothing was picked, and the boxes stay as they were.
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Bundesland"
        ' The shared strPcSUCHTAB selects the state table for the modal search form. When a state
        ' is picked, strPcSUAUS1 fills the code box and strPcSUAUS2 fills the description box.
        frmSUCHE.ShowDialog()
        '
        'Datensatz anzeigen
        If strPcSUAUS1 <> "" Then
            txtBULA.Text = strPcSUAUS1
            txtBULATX.Text = strPcSUAUS2
        End If
    End Sub
End Class
