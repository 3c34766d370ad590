''' <summary>
''' Records departments in the wizard. When the name box loses focus, the entered number and name
''' are saved to tblAbteilung under the client and site held in strPcMANR and strPcSTORT, and the
''' grid is then refilled from a separate query. Two sets of command, adapter and table fields keep
''' the saving path apart from the listing path. The load handler only fills the help label.
''' </summary>
Public Class frm1300_Abteilung

    ''' <summary>
    ''' Saving path: a table-direct read of tblAbteilung, loaded with its key so that Rows.Find and
    ''' the command builder work.
    ''' </summary>
    Dim cmAB As New OleDb.OleDbCommand
    Dim daAB As New OleDb.OleDbDataAdapter
    Dim dtAB As New DataTable
    Dim drAB As DataRow

    ''' <summary>
    ''' Listing path: its table becomes the grid's DataSource.
    ''' </summary>
    Dim cmABF As New OleDb.OleDbCommand
    Dim daABF As New OleDb.OleDbDataAdapter
    Dim dtABF As New DataTable
    Dim drABF As DataRow

    Private Sub butENDE_Click(sender As Object, e As EventArgs) Handles butENDE.Click
        Me.Close()
    End Sub

    Private Sub frm1300_Abteilung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        strPcMELD = "Jede Personalnummer muss einer Abteilung zugeordnet werden. Dies erleichtert die Einsatzplanung und verbessert die Übersichtlichkeit." & Chr(10)
        strPcMELD += "Die Abteilungsnummer kann maximal 10 Stellen enthalten und aus Buchstaben und Zahlen bestehen. Die Abteilungsbezeichnung hat maximal 100 Stellen." & Chr(10)
        strPcMELD += "Geben Sie hier einfach Abteilungsnummer und -Text ein und drücken [Enter]. Zum Korrigieren einer Zeile klicken Sie einfach doppelt mit der Maus auf die entsprechende Zeile."
        lbl02.Text = strPcMELD

    End Sub

    Private Sub txtABBEZ_LostFocus(sender As Object, e As EventArgs) Handles txtABBEZ.LostFocus

        Try
            ' Both fields must be filled, otherwise neither the table nor the grid changes.
            If txtABNR.Text Is DBNull.Value Or txtABNR.Text = "" Then Exit Sub
            If txtABBEZ.Text Is DBNull.Value Or txtABBEZ.Text = "" Then Exit Sub

            dtAB.Clear()

            With cmAB
                .Connection = conFIL
                .CommandText = "tblAbteilung"
                .CommandType = CommandType.TableDirect
            End With

            With daAB
                .SelectCommand = cmAB
            End With

            ' AddWithKey loads the table's primary key, which Rows.Find needs; the three values
            ' given to Find must follow the key's column order.
            daAB.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daAB.Fill(dtAB)

            ' Example: the current client and site plus number "A1" return that department's row
            ' if it exists, otherwise a new row is built.
            drAB = dtAB.Rows.Find(New Object() {strPcMANR, strPcSTORT, txtABNR.Text})

            If drAB Is Nothing Then
                drAB = dtAB.NewRow()
                drAB("ABMANR") = strPcMANR
                drAB("ABSTORT") = strPcSTORT
                drAB("ABNR") = txtABNR.Text
                drAB("ABBEZ") = txtABBEZ.Text
                dtAB.Rows.Add(drAB)
            Else
                drAB("ABNR") = txtABNR.Text
                drAB("ABBEZ") = txtABBEZ.Text
            End If

            ' The builder derives the INSERT and UPDATE statements from the select and the key, so
            ' Update writes the added or changed row.
            cmb = New OleDb.OleDbCommandBuilder(daAB)
            daAB.Update(dtAB)
            cmAB.Dispose()
            daAB.Dispose()
            dtAB.Clear()
            dtAB.Dispose()

            strPcSQL = "SELECT tblAbteilung.ABNR, tblAbteilung.ABBEZ FROM tblAbteilung WHERE (((tblAbteilung.ABMANR)=?) AND ((tblAbteilung.ABSTORT)=?)) ORDER BY tblAbteilung.ABNR;"

            cmABF.Dispose()
            daABF.Dispose()
            dtABF.Clear()
            dtABF.Dispose()

            dtABF.Clear()

            With cmABF
                .Connection = conFIL
                .CommandText = strPcSQL
                .CommandType = CommandType.Text
                .Parameters.Clear()
                .Parameters.AddWithValue("@a1", strPcMANR)
                .Parameters.AddWithValue("@a2", strPcSTORT)
            End With

            With daABF
                .SelectCommand = cmABF
            End With

            daABF.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Refilled after saving so the grid shows the new or renamed department.
            daABF.Fill(dtABF)

            ' Column indexes follow the SELECT order: 0 is ABNR, 1 is ABBEZ.
            With dgv01
                .DataSource = dtABF
                .Columns(0).HeaderText = "Abteilung"
                .Columns(1).HeaderText = "Bezeichnung"
                .Columns(1).Width = 250
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub butWEITER_Click(sender As Object, e As EventArgs) Handles butWEITER.Click

        ' Shows the final step without closing this form.
        frm9000_SCHLUSS.Show()

    End Sub

End Class
