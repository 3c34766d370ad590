Partial Public Class frm20162_ZeitmodellWochen
    Inherits System.Windows.Forms.Form

    '********************************** COPY Change ******************************************
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        ' Copies all fifteen fields of the row above into the row that strAKT names, by assigning
        ' Text. The target's earlier contents are overwritten and the source row is left
        ' unchanged. Any exception during the copy is caught below, so the handler returns without
        ' crashing the form.
        Try
            ' For strAKT = "txt4P2END", Left gives "txt4" and row 3 is copied into row 4. Left
            ' returns an empty string for Nothing, so an unset strAKT matches no case and the
            ' click does nothing. Any control whose name starts with one of these prefixes counts,
            ' including the KZA and KZE fields.
            Select Case Strings.Left(strAKT, 4)
                ' Row 1 has no row above it, so this case reports a message instead of copying.
                Case "txt1", "cbx1"
                    ' The MessageBox is shown only when cMES.showMesForm returns False.
                    If Not cMES.showMesForm(lngPcOBJNR, 4, "DE") Then
                        strPcERRTXT = "Das Kopieren einer Zeile ist erst ab Zeile 2 möglich!"
                        MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                ' Each case follows the same pattern: row N takes row N−1 field by field in the
                ' order TAZ, ANF, END, then P1, P2 and P3, each as TYP, ANF, END, GES. A field
                ' added to a row needs a matching line in every case, naming both the target and
                ' the source.
                Case "txt2", "cbx2"
                    ' Text assigned to a MaskedTextBox passes through the target's own mask. If
                    ' two rows had different masks, the copied text could differ from the source.
                    txt2TAZ.Text = txt1TAZ.Text
                    txt2ANF.Text = txt1ANF.Text
                    txt2END.Text = txt1END.Text
                    ' Only the displayed text of the ComboBox is copied, not its SelectedIndex.
                    ' The target's own items and style decide what it finally shows.
                    cbx2P1TYP.Text = cbx1P1TYP.Text
                    txt2P1ANF.Text = txt1P1ANF.Text
                    txt2P1END.Text = txt1P1END.Text
                    txt2P1GES.Text = txt1P1GES.Text
                    cbx2P2TYP.Text = cbx1P2TYP.Text
                    txt2P2ANF.Text = txt1P2ANF.Text
                    txt2P2END.Text = txt1P2END.Text
                    txt2P2GES.Text = txt1P2GES.Text
                    cbx2P3TYP.Text = cbx1P3TYP.Text
                    txt2P3ANF.Text = txt1P3ANF.Text
                    txt2P3END.Text = txt1P3END.Text
                    txt2P3GES.Text = txt1P3GES.Text
                ' For example, focus in txt3ANF gives "txt3", so row 2 is copied into row 3.
                Case "txt3", "cbx3"
                    txt3TAZ.Text = txt2TAZ.Text
                    txt3ANF.Text = txt2ANF.Text
                    txt3END.Text = txt2END.Text
                    cbx3P1TYP.Text = cbx2P1TYP.Text
                    txt3P1ANF.Text = txt2P1ANF.Text
                    txt3P1END.Text = txt2P1END.Text
                    txt3P1GES.Text = txt2P1GES.Text
                    cbx3P2TYP.Text = cbx2P2TYP.Text
                    txt3P2ANF.Text = txt2P2ANF.Text
                    txt3P2END.Text = txt2P2END.Text
                    txt3P2GES.Text = txt2P2GES.Text
                    cbx3P3TYP.Text = cbx2P3TYP.Text
                    txt3P3ANF.Text = txt2P3ANF.Text
                    txt3P3END.Text = txt2P3END.Text
                    txt3P3GES.Text = txt2P3GES.Text
                Case "txt4", "cbx4"
                    txt4TAZ.Text = txt3TAZ.Text
                    txt4ANF.Text = txt3ANF.Text
                    txt4END.Text = txt3END.Text
                    cbx4P1TYP.Text = cbx3P1TYP.Text
                    txt4P1ANF.Text = txt3P1ANF.Text
                    txt4P1END.Text = txt3P1END.Text
                    txt4P1GES.Text = txt3P1GES.Text
                    cbx4P2TYP.Text = cbx3P2TYP.Text
                    txt4P2ANF.Text = txt3P2ANF.Text
                    txt4P2END.Text = txt3P2END.Text
                    txt4P2GES.Text = txt3P2GES.Text
                    cbx4P3TYP.Text = cbx3P3TYP.Text
                    txt4P3ANF.Text = txt3P3ANF.Text
                    txt4P3END.Text = txt3P3END.Text
                    txt4P3GES.Text = txt3P3GES.Text
                Case "txt5", "cbx5"
                    txt5TAZ.Text = txt4TAZ.Text
                    txt5ANF.Text = txt4ANF.Text
                    txt5END.Text = txt4END.Text
                    cbx5P1TYP.Text = cbx4P1TYP.Text
                    txt5P1ANF.Text = txt4P1ANF.Text
                    txt5P1END.Text = txt4P1END.Text
                    txt5P1GES.Text = txt4P1GES.Text
                    cbx5P2TYP.Text = cbx4P2TYP.Text
                    txt5P2ANF.Text = txt4P2ANF.Text
                    txt5P2END.Text = txt4P2END.Text
                    txt5P2GES.Text = txt4P2GES.Text
                    cbx5P3TYP.Text = cbx4P3TYP.Text
                    txt5P3ANF.Text = txt4P3ANF.Text
                    txt5P3END.Text = txt4P3END.Text
                    txt5P3GES.Text = txt4P3GES.Text
                Case "txt6", "cbx6"
                    txt6TAZ.Text = txt5TAZ.Text
                    txt6ANF.Text = txt5ANF.Text
                    txt6END.Text = txt5END.Text
                    cbx6P1TYP.Text = cbx5P1TYP.Text
                    txt6P1ANF.Text = txt5P1ANF.Text
                    txt6P1END.Text = txt5P1END.Text
                    txt6P1GES.Text = txt5P1GES.Text
                    cbx6P2TYP.Text = cbx5P2TYP.Text
                    txt6P2ANF.Text = txt5P2ANF.Text
                    txt6P2END.Text = txt5P2END.Text
                    txt6P2GES.Text = txt5P2GES.Text
                    cbx6P3TYP.Text = cbx5P3TYP.Text
                    txt6P3ANF.Text = txt5P3ANF.Text
                    txt6P3END.Text = txt5P3END.Text
                    txt6P3GES.Text = txt5P3GES.Text
                ' Row 7 takes row 6. Pressing the button with focus in rows 2 through 7, one after
                ' another, carries row 1's values down through every row.
                Case "txt7", "cbx7"
                    txt7TAZ.Text = txt6TAZ.Text
                    txt7ANF.Text = txt6ANF.Text
                    txt7END.Text = txt6END.Text
                    cbx7P1TYP.Text = cbx6P1TYP.Text
                    txt7P1ANF.Text = txt6P1ANF.Text
                    txt7P1END.Text = txt6P1END.Text
                    txt7P1GES.Text = txt6P1GES.Text
                    cbx7P2TYP.Text = cbx6P2TYP.Text
                    txt7P2ANF.Text = txt6P2ANF.Text
                    txt7P2END.Text = txt6P2END.Text
                    txt7P2GES.Text = txt6P2GES.Text
                    cbx7P3TYP.Text = cbx6P3TYP.Text
                    txt7P3ANF.Text = txt6P3ANF.Text
                    txt7P3END.Text = txt6P3END.Text
                    txt7P3GES.Text = txt6P3GES.Text
            End Select
        Catch ex As Exception
            ' Builds strPcERRMES from the exception message and the last 50 characters of the
            ' stack trace, joined with vbLf. Strings.Right returns the whole trace when it is
            ' shorter than 50 characters.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf &
                "Source: " & Strings.Right(ex.StackTrace, 50)
            ' Same pattern as in the row 1 case: the MessageBox is shown only when
            ' cMES.showMesForm returns False, and it displays strPcERRMES.
            If Not cMES.showMesForm(lngPcOBJNR, 3, "DE") Then
                strPcERRTXT = "Fehler beim Kopieren einer Zeile: " + strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Records the focused control before the click happens. If BUTH03 takes focus when clicked,
    ''' ActiveControl read inside BUTH03_Click would name BUTH03 itself. Pressing BUTH03 from the
    ''' keyboard raises no MouseEnter, so strAKT keeps the name from the last mouse-over.
    ''' </summary>
    Private Sub BUTH03_MouseEnter(sender As Object, e As EventArgs) Handles BUTH03.MouseEnter
        ' ActiveControl is Nothing when no control on the form has focus. The empty string stored
        ' then makes BUTH03_Click do nothing.
        If Not Me.ActiveControl Is Nothing Then
            strAKT = ActiveControl.Name
        Else
            strAKT = ""
        End If
    End Sub
    '********************************** ANZEIGE TAG ******************************************
    Private Sub txt1KZA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt1KZA.KeyPress
        ' Setting Handled to True discards the keystroke, so a character reaches the box only when
        ' reNUMGANZ matches it as a one-character string. Control keys such as Backspace also
        ' raise KeyPress and are discarded unless reNUMGANZ matches them too.
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same filter as txt1KZA. All twelve KZA and KZE handlers share reNUMGANZ, so changing that
    ''' pattern changes all of them.
    ''' </summary>
    Private Sub txt1KZE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt1KZE.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    ''' <summary>
    ''' txt2KZA also starts with "txt2". Pressing BUTH03 while it has focus therefore copies row 1
    ''' into row 2, even though the KZA and KZE fields are not part of the copied block.
    ''' </summary>
    Private Sub txt2KZA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt2KZA.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt2KZE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt2KZE.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt3KZA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt3KZA.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt3KZE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt3KZE.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt4KZA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt4KZA.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt4KZE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt4KZE.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt5KZA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt5KZA.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt5KZE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt5KZE.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt6KZA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt6KZA.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub txt6KZE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt6KZE.KeyPress
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Empties the text of every TextBox, ComboBox and MaskedTextBox directly on the form except
    ''' txtBEZ and txtKURZ. All fifteen fields of every row are affected, along with the KZA and KZE
    ''' fields.
    ''' </summary>
    Private Sub subANZLEER()
        ' Only Me.Controls is walked, not the Controls collections of child controls. Inputs
        ' placed inside a Panel, GroupBox or TabPage are therefore not reached.
        For Each c As Control In Me.Controls 'löscht alle Textboxinhalte
            ' MaskedTextBox derives from TextBoxBase, not TextBox, so it needs its own TypeOf
            ' test. Or evaluates all three tests every time.
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Or TypeOf c Is MaskedTextBox Then
                ' The two kept fields are matched by their Name property, so renaming either
                ' control would make this loop clear it. Clearing a ComboBox's Text leaves its
                ' Items list unchanged.
                If Not c.Name = "txtBEZ" And Not c.Name = "txtKURZ" Then c.Text = ""
            End If
        Next
    End Sub
End Class
