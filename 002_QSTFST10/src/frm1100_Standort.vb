Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data.OleDb
''' <summary>
''' Collects a site number, site name and federal state, then on "weiter" writes them to the local
''' database and opens the next wizard step. Load fills the state list. Picking a state sets strBULA
''' through cbxBULA_SelectedIndexChanged, and butWEITER_Click later reads that field.
''' butWEITER_Click checks the three inputs, then adds or updates the site row in tblStandort keyed
''' by the site number. It next adds or updates the "admin" row in tblKennwort using the shared
''' values strPcMANR, strPcSTORT and strPcQTPWD, and finally shows frm1150_FTP.
''' </summary>
Public Class frm1100_Standort
    ''' <summary>
    ''' Command, adapter, table and current row for tblStandort, used only inside butWEITER_Click.
    ''' </summary>
    Dim cmSO As New OleDbCommand
    Dim daSO As New OleDbDataAdapter
    Dim dtSO As New DataTable
    Dim drSO As DataRow

    ''' <summary>
    ''' The same set of objects for tblKennwort, also used only inside butWEITER_Click.
    ''' </summary>
    Dim cmKW As New OleDbCommand
    Dim daKW As New OleDbDataAdapter
    Dim dtKW As New DataTable
    Dim drKW As DataRow

    ''' <summary>
    ''' Two-letter state code set when the combo selection changes; it stays Nothing until a state
    ''' is picked.
    ''' </summary>
    Dim strBULA As String
    Dim strBULATX As String
    ''' <summary>
    ''' Marks whether the admin row was created on this click, so that only a new row gets added to
    ''' dtKW.
    ''' </summary>
    Dim bolNEU As Boolean = False

    Private Sub frm1100_Standort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Three text parts joined with line feeds and shown in lbl02 as the instructions for this
        ' step.
        Dim strTEXT As String = "QUISY Time benötigt die Angabe von mindestens einem Standort." & ControlChars.Lf
        strTEXT &= "Insgesamt können Sie beliebig viele Standorte erfassen." & ControlChars.Lf
        strTEXT &= "Die Nummer des Standortes kann Zahlen oder Buchstaben enthalten und ist maximal 10-stellig. Als Bezeichnung wählen Sie z.B. Ihre Ortsbezeichnung, danach wählen Sie Ihr Bundesland aus (das ist wichtig für den Feiertagskalender). Dann klicken Sie bitte auf  [weiter]."
        lbl02.Text = strTEXT

        ' The names added here must match the strings tested in cbxBULA_SelectedIndexChanged
        ' exactly, or strBULA is not set for that state.
        strPcINH = "Baden-Württemberg"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Bayern"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Berlin"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Brandenburg"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Bremen"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Hamburg"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Hessen"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Mecklenburg-Vorpommern"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Niedersachsen"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Nordrhein-Westfalen"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Rheinland-Pfalz"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Saarland"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Sachsen"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Sachsen-Anhalt"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Schleswig-Holstein"
        cbxBULA.Items.Add(strPcINH)
        strPcINH = "Thüringen"
        cbxBULA.Items.Add(strPcINH)
    End Sub
    Private Sub butENDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butENDE.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps the shown name to its code, so selecting "Bremen" sets strBULA to "HB". The list takes no
    ''' typed text (DropDownList), so the code always follows the chosen name.
    ''' </summary>
    Private Sub cbxBULA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxBULA.SelectedIndexChanged
        If cbxBULA.Text = "Baden-Württemberg" Then strBULA = "BW"
        If cbxBULA.Text = "Bayern" Then strBULA = "BY"
        If cbxBULA.Text = "Brandenburg" Then strBULA = "BB"
        If cbxBULA.Text = "Bremen" Then strBULA = "HB"
        If cbxBULA.Text = "Hamburg" Then strBULA = "HH"
        If cbxBULA.Text = "Hessen" Then strBULA = "HE"
        If cbxBULA.Text = "Mecklenburg-Vorpommern" Then strBULA = "MV"
        If cbxBULA.Text = "Niedersachsen" Then strBULA = "NI"
        If cbxBULA.Text = "Nordrhein-Westfalen" Then strBULA = "NW"
        If cbxBULA.Text = "Rheinland-Pfalz" Then strBULA = "RP"
        If cbxBULA.Text = "Saarland" Then strBULA = "SL"
        If cbxBULA.Text = "Sachsen" Then strBULA = "SN"
        If cbxBULA.Text = "Schleswig-Holstein" Then strBULA = "SH"
        If cbxBULA.Text = "Thüringen" Then strBULA = "TH"
        If cbxBULA.Text = "Berlin" Then strBULA = "BE"
        If cbxBULA.Text = "Sachsen-Anhalt" Then strBULA = "ST"
    End Sub

    Private Sub butWEITER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWEITER.Click
        Try
            ' Each check that fails shows a hint and leaves the sub with the form still open, so
            ' nothing is written to the database.
            If txtSTONR.Text Is System.DBNull.Value Or txtSTONR.Text = "" Then
                strPcERRMES = "Bitte geben Sie unbedingt die Standortnummer (oder auch ein Kürzel) ein!"
                MessageBox.Show(strPcERRMES, _
                "QUISY Time Hinweis", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' strPcSTORT is set here, before the other checks run, so it holds the entered
                ' number even if a later check stops the save.
                strPcSTORT = txtSTONR.Text
            End If
            If txtSTOBEZ.Text Is System.DBNull.Value Or txtSTOBEZ.Text = "" Then
                strPcERRMES = "Bitte geben Sie unbedingt die Standortbezeichnung ein!"
                MessageBox.Show(strPcERRMES, _
                "QUISY Time Hinweis", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If cbxBULA.Text Is System.DBNull.Value Or cbxBULA.Text = "" Then
                strPcERRMES = "Bitte wählen Sie unbedingt das zum Standort passende Bundesland aus!"
                MessageBox.Show(strPcERRMES, _
                "QUISY Time Hinweis", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Clearing first means Fill loads only the current table contents into dtSO.
            dtSO.Clear()
            With cmSO
                .Connection = conFIL
                .CommandText = "tblStandort"
                .CommandType = CommandType.TableDirect
            End With
            With daSO
                .SelectCommand = cmSO
            End With

            ' AddWithKey loads the primary key into dtSO; Rows.Find needs it and throws without
            ' one.
            daSO.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daSO.Fill(dtSO)

            ' Looks the row up by site number. An existing row gets a new name and state, and an
            ' unknown number adds a new row, so saving the same number twice does not create a
            ' duplicate.
            drSO = dtSO.Rows.Find(txtSTONR.Text)
            If drSO Is Nothing Then
                drSO = dtSO.NewRow()
                drSO("SONR") = txtSTONR.Text
                drSO("SOBEZ") = txtSTOBEZ.Text
                drSO("SOBULA") = strBULA
                dtSO.Rows.Add(drSO)
            Else
                drSO("SOBEZ") = txtSTOBEZ.Text
                drSO("SOBULA") = strBULA
            End If

            ' The command builder generates the insert and update commands from the select, and
            ' Update then writes the added or changed rows of dtSO.
            cmb = New OleDbCommandBuilder(daSO)
            daSO.Update(dtSO)

            cmSO.Dispose()
            daSO.Dispose()
            dtSO.Clear()
            dtSO.Dispose()

            With cmKW
                .Connection = conFIL
                .CommandText = "tblKennwort"
                .CommandType = CommandType.TableDirect
            End With
            With daKW
                .SelectCommand = cmKW
            End With

            daKW.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daKW.Fill(dtKW)

            ' Reset on every click so a row found on this pass is never added a second time.
            bolNEU = False
            ' The same fields are filled whether the row was found or newly made, so the stored
            ' admin record always carries the latest site, employee number and password values.
            drKW = dtKW.Rows.Find("admin")
            If drKW Is Nothing Then
                drKW = dtKW.NewRow()
                bolNEU = True
            End If
            drKW("KWNAME") = "admin"
            drKW("KWMANR") = strPcMANR
            drKW("KWSTORT") = strPcSTORT
            drKW("KWKENN") = strPcQTPWD
            If bolNEU = True Then
                dtKW.Rows.Add(drKW)
            End If

            cmb = New OleDbCommandBuilder(daKW)
            daKW.Update(dtKW)

            cmKW.Dispose()
            daKW.Dispose()
            dtKW.Clear()
            dtKW.Dispose()

            '---- Nächstes Formular laden ------
            frm1150_FTP.Show()

        Catch ex As Exception
            ' Strings.Right keeps the last 50 characters of the stack trace, or the whole trace if
            ' it is shorter.
            strPcERRMES = "Fehler Eingabe Mandant: " & ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & ex.Source
            MessageBox.Show(strPcERRMES, _
            "QUISY Time Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
