''' <summary>
''' Code-behind of the client form. All data work goes through cDB: Load opens cDB.dtMA and binds it
''' to dgv01. A row click copies one record into the text boxes. Save and delete look the record up
''' by the number in txtMNNR (tMANR, then tMA_FIND), change cDB.drMA or dtMA, and write back with
''' tMA_UPDATE. FormClosing calls tMA_CLOSE. Messages go through cMES.showMesForm; when it returns
''' False, a plain MessageBox is shown instead.
''' </summary>
Public Class frm20110_Mandanten
    Private Sub frm20110_Mandanten_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs however the form is closed, whether from BUTH01, from Load or from the window's
        ' close box.
        cDB.tMA_CLOSE()
    End Sub

    Private Sub frm20110_Mandanten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim exMSG As Exception
        ' Must be set first: the message calls below that pass lngPcOBJNR, here and in the save
        ' and delete handlers, pick their texts by this form number.
        lngPcOBJNR = 20110     'Declarations - Formnummer zur Verfügbarkeit
        subLIZENZ()
        ' The design-mode checkbox is visible only when intPcDEV is 1; BUTH04 checks the same flag
        ' again before it opens a report in design mode.
        If intPcDEV = 1 Then
            chkDEV.Visible = True
        End If
        Try
            ' The form closes only when tAC_READ returns True and tACOFF is False. If tAC_READ
            ' returns False, this check is skipped and the grid still loads.
            If cDB.tAC_READ = True Then
                If cDB.tACOFF = True Then
                Else
                    If cMES.showMesForm(100, 1, "DE") = False Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        ' The Yes/No answer is stored in intRESP, but the form closes whichever
                        ' button is chosen.
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    Me.Close()
                    Exit Sub
                End If

            End If
            '.................................................. Daten in DGV01 einlesen
            If cDB.tMA_OPEN = True Then
                ' Headers and widths are set by column position, so they assume dtMA has five
                ' columns in this order. With fewer columns, Columns(4) throws and the catch shows
                ' message 4.
                With dgv01
                    .DataSource = cDB.dtMA
                    .Columns(0).HeaderText = "Mandant"
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 250
                    .Columns(2).HeaderText = "Berater (Datev)"
                    .Columns(2).Width = 80
                    .Columns(3).HeaderText = "Mandant (Datev)"
                    .Columns(3).Width = 80
                    .Columns(4).HeaderText = "Exportordner (Datev)"
                    .Columns(4).Width = 250
                End With
            End If
            txtMNNR.Focus()

        Catch exMSG
            ' Reason and Source both hold the last 50 characters of the stack trace.
            strPcERRMES = exMSG.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(exMSG.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(exMSG.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Mandantenverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Timer1 has a 2000 ms interval and turns itself off, so the status label shown after a save
    ''' or delete disappears after one tick of about two seconds.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LBL98.Visible = False
        LBL99.Visible = False
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Clears only number and name; the three export fields keep their text.
    ''' </summary>
    Private Sub tsb03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtMNNR.Text = ""
        txtMNBEZ.Text = ""
        txtMNNR.Focus()
    End Sub
    Private Sub txtMNNR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMNNR.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 opens help only while the number box has focus.
            Help.ShowHelp(txtMNNR, "http://support.example")
        End If
    End Sub
    Private Sub frm20110_Mandanten_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim intVERHI As Integer
        Dim intVERBR As Integer
        Dim intTOP As Integer
        txtMNNR.AutoSize = False
        txtMNNR.Height = 25
        txtMNBEZ.AutoSize = False
        txtMNBEZ.Height = 25
        ' Format rounds half the height to a string, which is then converted to Integer. For
        ' example, Height 1000 gives intVERHI 500, so intTOP is 20; Height 900 gives -30, which is
        ' clamped to 0.
        intVERHI = Format(Me.Height / 2, "0")
        intVERBR = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        intTOP = intVERHI - 480
        If intTOP < 0 Then intTOP = 0
        Panel1.Top = intTOP
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' The header buttons keep a fixed distance from the right edge. At Width 1336: ZURÜCK sits
        ' at 1186, SPEICHERN at 1036, LÖSCHEN at 896 and DRUCKEN at 756.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170

        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320

        BUTH03.Left = Me.Width - 440
        LBLH03.Left = Me.Width - 460

        BUTH04.Left = Me.Width - 580

        Panel2.Left = 0
        ' Keeps the footer panel 78 px above the bottom edge of the form.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width
        ' At 1510 px wide or less, the footer items stay where the designer placed them.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If
    End Sub
    '___________________________________________________________________________
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        Dim exMSG As Exception
        '...................................................... Speicherbefehl Neuanlage/Änderung
        If txtMNNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie zunächst eine Mandantennummer ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        ElseIf txtMNBEZ.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Die Mandantenbezeichnung fehlt!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        Try
            ' tMANR must be set before tMA_FIND. If tMA_FIND returns False, nothing is saved and
            ' the fields keep their text.
            cDB.tMANR = txtMNNR.Text
            If cDB.tMA_FIND = True Then
                ' drMA being Nothing after the lookup means the number is new, and creating it
                ' needs tACNEU. An existing row goes to the change branch, which needs tACAEN.
                If cDB.drMA Is Nothing Then
                    If cDB.tACNEU = False Then
                        If cMES.showMesForm(100, 4, "DE") = False Then
                            strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                            MessageBox.Show(strPcERRTXT)
                        End If
                        Exit Sub
                    Else
                        cDB.drMA = cDB.dtMA.NewRow
                        cDB.drMA.Item("MANR") = txtMNNR.Text
                        cDB.drMA.Item("MABEZ") = txtMNBEZ.Text
                        ' A TextBox's Text is a String and never DBNull.Value, so the Else branch
                        ' always runs and an empty box writes an empty string.
                        If txtMABERATER.Text Is DBNull.Value Then Else cDB.drMA.Item("MABERATER") = txtMABERATER.Text    'relations in einem Satz
                        If txtMAMANDANT.Text Is DBNull.Value Then Else cDB.drMA.Item("MAMANDANT") = txtMAMANDANT.Text    'relations in einem Satz
                        If txtMADAVORD.Text Is DBNull.Value Then Else cDB.drMA.Item("MADAVORD") = txtMADAVORD.Text
                        ' dgv01 was bound to cDB.dtMA in Load, so the added row also appears in
                        ' the grid before tMA_UPDATE runs.
                        cDB.dtMA.Rows.Add(cDB.drMA)
                        If cMES.showMesForm(lngPcOBJNR, 7, "DE") = False Then
                            strPcERRTXT = "Bitte unbedingt die Einstellungen eingeben!"
                            MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Else
                    If cDB.tACAEN = False Then
                        If cMES.showMesForm(100, 2, "DE") = False Then
                            strPcERRTXT = "Keine Berechtigung zum Ändern!"
                            MessageBox.Show(strPcERRTXT)
                        End If
                        Exit Sub
                    Else
                        ' MANR is written with the same number that found the row, so the key does
                        ' not change.
                        cDB.drMA.Item("MANR") = txtMNNR.Text
                        cDB.drMA.Item("MABEZ") = txtMNBEZ.Text
                        If txtMABERATER.Text Is DBNull.Value Then Else cDB.drMA.Item("MABERATER") = txtMABERATER.Text    'relations in einem Satz
                        If txtMAMANDANT.Text Is DBNull.Value Then Else cDB.drMA.Item("MAMANDANT") = txtMAMANDANT.Text    'relations in einem Satz
                        If txtMADAVORD.Text Is DBNull.Value Then Else cDB.drMA.Item("MADAVORD") = txtMADAVORD.Text    'relations in einem Satz
                    End If
                End If
                ' lngPcHWND is set to this form's handle right before tMA_UPDATE.
                lngPcHWND = Me.Handle    'Personalnummer - Handle bei Bediener erhalten
                If cDB.tMA_UPDATE = True Then
                    LBL99.Visible = True
                    Timer1.Enabled = True
                End If
                ' The fields are cleared whether tMA_UPDATE succeeded or not; only the saved label
                ' depends on the result.
                txtMNNR.Text = ""
                txtMNBEZ.Text = ""
                txtMABERATER.Text = ""    'relations in einem Satz
                txtMAMANDANT.Text = ""    'relations in einem Satz
                txtMADAVORD.Text = ""
                txtMNNR.Focus()
            End If
        Catch exMSG
            strPcERRMES = exMSG.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(exMSG.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(exMSG.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Mandantenverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        Dim exMSG As Exception
        '...................................................... Löschbefehl Mandanten
        If txtMNNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie zunächst eine Mandantennummer ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        ' Checks in order: a number must be present, tACLOE must allow deleting, and then the user
        ' must confirm.
        If cDB.tACLOE = False Then
            If cMES.showMesForm(100, 3, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
            Exit Sub
        End If

        If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
            strPcERRTXT = "ACHTUNG! Alle Personalnummern dieses Mandanten werden ebenfalls gelöscht! Möchten Sie wirklich löschen?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        ' Proceeds only when intRESP equals vbYes. In the fallback dialog, No is the default
        ' button.
        If intRESP = vbYes Then Else Exit Sub

        Try
            cDB.tMANR = txtMNNR.Text
            ' tMA_FIND returns True with drMA Nothing for an unknown number: nothing to delete.
            If cDB.tMA_FIND = True Then
                If cDB.drMA Is Nothing Then Exit Sub
                cDB.drMA.Delete()
            End If
            strPcERRTXT = "Der Mandant  " & txtMNNR.Text & "  wurde gelöscht!"
            If cDB.tMA_UPDATE = True Then
                ' The deletion is logged only after tMA_UPDATE succeeds, and LBL98 is shown only
                ' if logging returns True.
                If cMES.funPROTOKOLL(strPcERRTXT) = True Then
                    LBL98.Visible = True
                    Timer1.Enabled = True
                End If
            End If
            txtMNNR.Text = ""
            txtMNBEZ.Text = ""
            txtMABERATER.Text = ""
            txtMAMANDANT.Text = ""
            txtMADAVORD.Text = ""
            txtMNNR.Focus()
        Catch exMSG
            strPcERRMES = exMSG.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(exMSG.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(exMSG.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Löschen Mandant: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        ' The report number, design flag and SQL are handed over in shared variables, so they must
        ' be set before frmPREVIEW is shown.
        strPcREPNR = "20110A"
        bolPcREPDESIGN = False
        ' CheckState 1 is Checked. Design mode needs both the developer flag and the ticked box,
        ' and each design-mode opening is logged.
        If intPcDEV = 1 And chkDEV.CheckState = 1 Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 20110A im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If
        strPcSQLDRU = "SELECT * FROM tblMandant ORDER BY tblMandant.MANR"
        frmPREVIEW.Show()
        frmPREVIEW.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BUTHELP_Click(sender As Object, e As EventArgs) Handles BUTHELP.Click
        ' Opens help modally; this form waits until it closes.
        frm90100_Hilfe.ShowDialog()
    End Sub
    '___________________________________________________________________________  Ende Buttons Steuerung
    Private Sub dgv01_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv01.CellClick
        Dim intX As Integer
        ' Reads the grid's current row rather than e.RowIndex, so a click on a header fills the
        ' fields from whichever row is current.
        intX = dgv01.CurrentRow.Index
        ' Number and name are copied without a DBNull check. Only columns 2 to 4 turn DBNull into
        ' "": a row without an advisor number, for example, leaves the box and cDB.tMABERATER
        ' empty.
        txtMNNR.Text = dgv01.Item(0, intX).Value
        cDB.tMANR = dgv01.Item(0, intX).Value
        txtMNBEZ.Text = dgv01.Item(1, intX).Value
        cDB.tMABEZ = dgv01.Item(1, intX).Value
        If dgv01.Item(2, intX).Value Is DBNull.Value Then
            txtMABERATER.Text = ""
            cDB.tMABERATER = ""
        Else
            txtMABERATER.Text = dgv01.Item(2, intX).Value
            cDB.tMABERATER = dgv01.Item(2, intX).Value
        End If
        If dgv01.Item(3, intX).Value Is DBNull.Value Then
            txtMAMANDANT.Text = ""
            cDB.tMAMANDANT = ""
        Else
            txtMAMANDANT.Text = dgv01.Item(3, intX).Value
            cDB.tMAMANDANT = dgv01.Item(3, intX).Value
        End If
        If dgv01.Item(4, intX).Value Is DBNull.Value Then
            txtMADAVORD.Text = ""
            cDB.tMADAVORD = ""
        Else
            txtMADAVORD.Text = dgv01.Item(4, intX).Value
            cDB.tMADAVORD = dgv01.Item(4, intX).Value
        End If
    End Sub
    Private Sub butPFAD_Click(sender As Object, e As EventArgs) Handles butPFAD.Click
        ' The dialog result is not checked. The box takes SelectedPath whenever it is non-empty,
        ' which after Cancel is the path from an earlier pick.
        FolderBrowserDialog1.ShowDialog()
        If FolderBrowserDialog1.SelectedPath = "" Then
        Else
            txtMADAVORD.Text = FolderBrowserDialog1.SelectedPath
        End If
        txtMADAVORD.Focus()
    End Sub
End Class
