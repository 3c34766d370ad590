Imports System.Data.OleDb

''' <summary>
''' Saves the client entered on this first-run screen and moves on to location entry. The forward
''' button loads tblMandant into dtMA, edits or adds the row keyed by the entered number, and writes
''' it back through a generated command builder, then keeps the number in strPcMANR. Any failure
''' shows an error box instead.
''' </summary>
Public Class frm1050_Mandant

    Dim cmMA As New OleDbCommand
    Dim daMA As New OleDbDataAdapter
    Dim dtMA As New DataTable
    Dim drMA As DataRow


    Private Sub frm1050_Mandant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strTXT = "NORDEVIK Time benötigt mindestens einen Mandanten, dem dann ein oder mehrere Standorte zugewiesen werden können." & vbLf
        strTXT = strTXT & "Sie können beliebig viele Mandanten erfassen. Zu jedem Mandanten können Sie beliebig viele Standorte erdassen." & vbLf
        strTXT = strTXT & "Die Mandatennummer kann Zahlen oder Buchstaben enthalten und ist maximal 10-stellig. Geben Sie hier zunächst den ersten Mandanten (also Ihre Firmenbezeichnung) ein und klicken Sie auf  [weiter]."

        lbl02.Text = strTXT

    End Sub

    Private Sub butENDE_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butENDE.Click
        Close()
    End Sub

    Private Sub butWEITER_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWEITER.Click

        Try

            With cmMA
                .Connection = conFIL
                .CommandText = "tblMandant"
                .CommandType = CommandType.TableDirect
            End With

            With daMA
                .SelectCommand = cmMA
            End With

            ' AddWithKey loads the table's primary key, which Rows.Find needs and which the
            ' command builder uses to build its UPDATE.
            daMA.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daMA.Fill(dtMA)

            ' Find searches by primary key; Nothing means a new client, so a row is added,
            ' otherwise the existing row is overwritten.
            drMA = dtMA.Rows.Find(txtMANR.Text)
            If drMA Is Nothing Then
                drMA = dtMA.NewRow
                drMA.Item("MANR") = txtMANR.Text
                drMA.Item("MABEZ") = txtMABEZ.Text
                dtMA.Rows.Add(drMA)
            Else
                drMA.Item("MANR") = txtMANR.Text
                drMA.Item("MABEZ") = txtMABEZ.Text
            End If

            ' The builder must be attached before Update so the adapter has INSERT and UPDATE
            ' commands for the added or changed row.
            cmb = New OleDbCommandBuilder(daMA)
            daMA.Update(dtMA)

            cmMA.Dispose()
            daMA.Dispose()
            dtMA.Clear()
            dtMA.Dispose()

            strPcMANR = txtMANR.Text

            frm1100_Standort.Show()


        Catch ex As Exception

            ' Only the last 50 characters of the stack trace are kept, e.g. a 300-character trace
            ' yields characters 251 to 300.
            strPcERRMES = "Fehler Eingabe Mandant: " & ex.Message & vbLf & _
            "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
            "Source: " & ex.Source


            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", _
                              MessageBoxButtons.OK, _
                              MessageBoxIcon.Error)
        End Try

    End Sub

   
End Class
