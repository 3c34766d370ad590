' Lists the persons of the current tenant and site whose number, last name or first name contains
' the search text, reloading as the text changes. The chosen number is handed back through
' cDB.tPNNR. Load clears tPNNR, so a caller that reads it after the dialog closes gets "" when the
' user leaves with Back. Enter, a double click and the select button all go through
' subUEBERNEHMEN. On the personnel path, when no personnel form is open, a choice or New opens
' that form maximized.
Imports System.Data.OleDb
''' <summary>
''' Personalsuche (20175): listet die Mitarbeiter/innen von strPcMANR/strPcSTORT, gefiltert nach
''' Personalnummer, Nachname oder Vorname, und gibt die gewählte Personalnummer in cDB.tPNNR zurück
''' ("" = abgebrochen). Aufrufer: Hauptmenü und frm20170 (strPcWOHER "PERSONAL"), frm30115
''' ("PEP_WOCHE"), frm30300 ("URLAUBSANTRAG"). Bei "PERSONAL" öffnet die Wahl den Personalstamm,
''' falls er nicht schon offen ist (Aufruf aus dem Menü).
''' </summary>
Public Class frm20175_PersonalSuch

    ' Load läuft bei jedem ShowDialog der Standardinstanz erneut.
    Private Sub frm20175_PersonalSuch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lngPcOBJNR = 20175
        ' Cleared on every open, so a choice from an earlier call cannot be returned by this one.
        cDB.tPNNR = ""
        ' New is offered only on the personnel path while no personnel form is open; the same test
        ' decides in subUEBERNEHMEN whether that form is opened.
        BUTH02.Visible = (strPcWOHER = "PERSONAL" And Not funPERSOFFEN())
        LBLH02.Visible = BUTH02.Visible
        txtSUCH.Text = ""
        ' Fills the list explicitly; the TextChanged handler reloads only while the form is
        ' visible.
        subANZEIGEN()
        txtSUCH.Focus()
    End Sub

    Private Function funPERSOFFEN() As Boolean
        ' Any open instance of the personnel form counts, not only the default instance.
        Return Application.OpenForms.OfType(Of frm20170_Personal)().Any()
    End Function

    Private Sub subANZEIGEN()
        Try
            ' One pattern serves all three LIKE parameters: "mei" becomes "%mei%". An empty box
            ' gives "%%", which matches any non-null value, so the whole staff list appears.
            Dim strSUCH As String = "%" & Trim(txtSUCH.Text) & "%"
            strPcSQL = "SELECT tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR, tblPersonal.PNABTL, tblPersonal.PNORT FROM tblPersonal "
            strPcSQL += "WHERE (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND ((tblPersonal.PNNR Like ?) Or (tblPersonal.PNNACH Like ?) Or (tblPersonal.PNVOR Like ?))) "
            strPcSQL += "ORDER BY tblPersonal.PNNACH, tblPersonal.PNVOR;"
            Dim dt As New DataTable
            ' Parameter order matches the placeholders: tenant, site, then the pattern three
            ' times.
            Using cm As OleDbCommand = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, strSUCH, strSUCH, strSUCH)
                ' The connection is opened only if needed, and Finally closes it after reading,
                ' also on error.
                If cm.Connection.State <> ConnectionState.Open Then cm.Connection.Open()
                Try
                    Using dr As OleDbDataReader = cm.ExecuteReader
                        dt.Load(dr)
                    End Using
                Finally
                    cm.Connection.Close()
                End Try
            End Using
            With dgv01
                ' Columns are addressed by position, so they follow the SELECT order; changing the
                ' SELECT shifts these headers and widths.
                .DataSource = dt
                .Columns(0).HeaderText = "Pers.-Nr."
                .Columns(0).Width = 90
                .Columns(1).HeaderText = "Nachname"
                .Columns(1).Width = 200
                .Columns(2).HeaderText = "Vorname"
                .Columns(2).Width = 170
                .Columns(3).HeaderText = "Abteilung"
                .Columns(3).Width = 90
                .Columns(4).HeaderText = "Ort"
                .Columns(4).Width = 180
            End With
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Suche Personal: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Übernimmt die Personalnummer der aktuellen Zeile in cDB.tPNNR und schließt die Suche.
    ''' </summary>
    Private Sub subUEBERNEHMEN()
        ' There is no current row when the search found nobody.
        If dgv01.CurrentRow Is Nothing Then
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine/n Mitarbeiter/in aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        ' Column 0 holds PNNR from the SELECT.
        cDB.tPNNR = dgv01.CurrentRow.Cells(0).Value.ToString
        Me.Close()
        ' The search closes first. Only the menu path opens the personnel form; other callers read
        ' cDB.tPNNR after the dialog returns.
        If strPcWOHER = "PERSONAL" And Not funPERSOFFEN() Then
            frm20170_Personal.Show()
            frm20170_Personal.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub txtSUCH_TextChanged(sender As Object, e As EventArgs) Handles txtSUCH.TextChanged
        If Me.Visible Then subANZEIGEN()
    End Sub

    Private Sub txtSUCH_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSUCH.KeyDown, dgv01.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marks Enter as consumed, so the text box and the grid do not process it further.
            e.Handled = True
            subUEBERNEHMEN()
        End If
    End Sub

    Private Sub dgv01_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv01.CellDoubleClick
        ' RowIndex -1 is the header row, so double clicks on headers are ignored.
        If e.RowIndex >= 0 Then subUEBERNEHMEN()
    End Sub

    'Zurück (abbrechen, cDB.tPNNR bleibt "")
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    'Neu: öffnet den Personalstamm ohne Personalnummer (frm20170 legt dann neu an)
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        cDB.tPNNR = ""
        Me.Close()
        frm20170_Personal.Show()
        frm20170_Personal.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        subUEBERNEHMEN()
    End Sub
End Class
