Option Explicit On
Option Infer Off
Imports System.Data.OleDb

''' <summary>
''' Reads the employee's twelve monthly payout values from cDB into txt01 to txt12 on Load, filters
''' keystrokes in those boxes with reNUMDEZ, and writes all twelve back to tblPersonal in
''' FormClosing. Because of this, any way of closing the form saves the values, whether through the
''' ZURÜCK button or the window's close box.
''' </summary>
Public Class frm20173_PersonalUebAuszahlung

    Private Sub frm20173_PersonalUebAuszahlung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' cDB must already hold the selected employee's record before the form is shown, because
        ' this form only reads its fields and never loads them.
        With cDB

            ' Feldbezeichnungen festlegen
            Me.lblNAME.Text = .tPNNR & ": " & .tPNTITEL & " " & .tPNNACH & ", " & .tPNVOR

            ' On closing, CDbl parses this text back using the current culture, so the shown value
            ' must survive that round trip unchanged.
            Me.txt01.Text = .tPNUEAUS01.ToString
            Me.txt02.Text = .tPNUEAUS02.ToString
            Me.txt03.Text = .tPNUEAUS03.ToString
            Me.txt04.Text = .tPNUEAUS04.ToString
            Me.txt05.Text = .tPNUEAUS05.ToString
            Me.txt06.Text = .tPNUEAUS06.ToString
            Me.txt07.Text = .tPNUEAUS07.ToString
            Me.txt08.Text = .tPNUEAUS08.ToString
            Me.txt09.Text = .tPNUEAUS09.ToString
            Me.txt10.Text = .tPNUEAUS10.ToString
            Me.txt11.Text = .tPNUEAUS11.ToString
            Me.txt12.Text = .tPNUEAUS12.ToString

        End With ' cDB

        ' aktuellen Monatszeitraum lesen und anzeigen
        Dim strMOAB As String = ""
        ' The two ? markers are bound by position, since OLE DB ignores the @p1/@p2 names. The
        ' AddWithValue order must therefore match the WHERE clause: strPcMANR for MOMANR first,
        ' then strPcSTORT for MOSTORT.
        Using cnTR As New OleDbConnection(strPcCONFIL) ' TIME
            'aktuellen Monatsabschluß lesen
            Dim strSQL As String = "SELECT tblMonatsabschluss.MOMANR, tblMonatsabschluss.MOSTORT, tblMonatsabschluss.MOJAHR, tblMonatsabschluss.MOMONAT "
            strSQL &= "From tblMonatsabschluss "
            strSQL &= "WHERE (((tblMonatsabschluss.MOMANR)=?) AND ((tblMonatsabschluss.MOSTORT)=?)) "
            ' Sorting by year and then by month, both descending, puts the latest closing in the
            ' first row, which is the only row used.
            strSQL &= "ORDER BY tblMonatsabschluss.MOJAHR DESC , tblMonatsabschluss.MOMONAT DESC;"
            Using cmdTR As New OleDbCommand(strSQL, cnTR)
                cmdTR.Parameters.AddWithValue("@p1", strPcMANR)
                cmdTR.Parameters.AddWithValue("@p2", strPcSTORT)
                cnTR.Open()
                Dim rdrTR As OleDbDataReader = cmdTR.ExecuteReader
                ' If no row matches, strMOAB stays empty and the label shows only its prefix text.
                If rdrTR.HasRows Then
                    While rdrTR.Read
                        ' The month comes before the year, separated by a dot, with no zero
                        ' padding, so month 3 appears as "3." followed by the year.
                        strMOAB = CStr(rdrTR("MOMONAT")) & "." & CStr(rdrTR("MOJAHR"))
                        ' Leaves the loop after the first, newest row.
                        Exit While
                    End While
                End If

                cmdTR.Dispose()
                cnTR.Close()
                cnTR.Dispose()
            End Using
        End Using
        Me.lblMOAB.Text = "letzter Monatsabschluss: " & strMOAB

    End Sub

    ''' <summary>
    ''' Each typed character is tested against reNUMDEZ, and setting Handled to True discards any
    ''' character that does not match.
    ''' </summary>
    Private Sub txt01_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt01.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt02_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt02.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt03_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt03.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt04_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt04.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt05_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt05.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt06_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt06.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt07_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt07.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt08_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt08.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt09_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt09.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt10.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txt11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt11.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Uses the same filter as txt01 to txt11, and each box has its own handler.
    ''' </summary>
    Private Sub txt12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt12.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Runs on every close path. If a box does not hold a number, closing is cancelled so it can be
    ''' corrected; a database exception raised here surfaces while the form is closing.
    ''' </summary>
    Private Sub frm20173_PersonalUebAuszahlung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' leere Felder mit 0 belegen
        If Me.txt01.Text = "" Then Me.txt01.Text = "0"
        If Me.txt02.Text = "" Then Me.txt02.Text = "0"
        If Me.txt03.Text = "" Then Me.txt03.Text = "0"
        If Me.txt04.Text = "" Then Me.txt04.Text = "0"
        If Me.txt05.Text = "" Then Me.txt05.Text = "0"
        If Me.txt06.Text = "" Then Me.txt06.Text = "0"
        If Me.txt07.Text = "" Then Me.txt07.Text = "0"
        If Me.txt08.Text = "" Then Me.txt08.Text = "0"
        If Me.txt09.Text = "" Then Me.txt09.Text = "0"
        If Me.txt10.Text = "" Then Me.txt10.Text = "0"
        If Me.txt11.Text = "" Then Me.txt11.Text = "0"
        If Me.txt12.Text = "" Then Me.txt12.Text = "0"

        ' nicht numerische Felder: Schließen abbrechen
        For Each txt As TextBox In New TextBox() {Me.txt01, Me.txt02, Me.txt03, Me.txt04, Me.txt05, Me.txt06, Me.txt07, Me.txt08, Me.txt09, Me.txt10, Me.txt11, Me.txt12}
            If Not IsNumeric(txt.Text) Then
                MessageBox.Show("Bitte nur Zahlen eingeben.")
                txt.Focus()
                e.Cancel = True
                Exit Sub
            End If
        Next

        With cDB

            Using cnTR As New OleDbConnection(strPcCONFIL) ' TIME
                ' The parameters are positional: @1 to @12 fill PNUEAUS01 to PNUEAUS12 in order,
                ' and @13 fills PNID in the WHERE clause. Reordering either the SET list or the
                ' AddWithValue calls would write values into the wrong months.
                Dim strSQL As String = "UPDATE tblPersonal SET "
                strSQL &= "tblPersonal.PNUEAUS01 = ?, tblPersonal.PNUEAUS02 = ?, tblPersonal.PNUEAUS03 = ?, "
                strSQL &= "tblPersonal.PNUEAUS04 = ?, tblPersonal.PNUEAUS05 = ?, tblPersonal.PNUEAUS06 = ?, "
                strSQL &= "tblPersonal.PNUEAUS07 = ?, tblPersonal.PNUEAUS08 = ?, tblPersonal.PNUEAUS09 = ?, "
                strSQL &= "tblPersonal.PNUEAUS10 = ?, tblPersonal.PNUEAUS11 = ?, tblPersonal.PNUEAUS12 = ? "
                strSQL &= "WHERE (((tblPersonal.PNID)=?));"
                Using cmdTR As New OleDbCommand(strSQL, cnTR)
                    With cmdTR
                        ' CDbl throws on empty text, which is why empty boxes are set to "0"
                        ' above. Text that is still not a number, such as a lone decimal
                        ' separator, cancels the close above before reaching this point.
                        .Parameters.AddWithValue("@1", CDbl(Me.txt01.Text))
                        .Parameters.AddWithValue("@2", CDbl(Me.txt02.Text))
                        .Parameters.AddWithValue("@3", CDbl(Me.txt03.Text))
                        .Parameters.AddWithValue("@4", CDbl(Me.txt04.Text))
                        .Parameters.AddWithValue("@5", CDbl(Me.txt05.Text))
                        .Parameters.AddWithValue("@6", CDbl(Me.txt06.Text))
                        .Parameters.AddWithValue("@7", CDbl(Me.txt07.Text))
                        .Parameters.AddWithValue("@8", CDbl(Me.txt08.Text))
                        .Parameters.AddWithValue("@9", CDbl(Me.txt09.Text))
                        .Parameters.AddWithValue("@10", CDbl(Me.txt10.Text))
                        .Parameters.AddWithValue("@11", CDbl(Me.txt11.Text))
                        .Parameters.AddWithValue("@12", CDbl(Me.txt12.Text))
                        ' Only the row whose PNID equals cDB.tPNID is changed. If no row matches,
                        ' ExecuteNonQuery updates nothing and raises no error.
                        .Parameters.AddWithValue("@13", CInt(cDB.tPNID))
                    End With
                    cnTR.Open()
                    cmdTR.ExecuteNonQuery()
                    cnTR.Close()
                    cnTR.Dispose()
                End Using
            End Using
        End With ' cDB

    End Sub

    ''' <summary>
    ''' Close raises FormClosing, and that handler performs the save.
    ''' </summary>
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub
End Class
