''' <summary>
''' Fills one grid with the records of the category named in strPcSUCHTAB and returns the
''' double-clicked row through strPcSUAUS1 and strPcSUAUS2. Load, typing and Enter all go through
''' subANZEIGEN, which dispatches to one query routine per category. Each routine sets the caption,
''' runs its SELECT, loads the rows into a fresh DataTable, binds it to dgv01, and only then names
''' and sizes the columns generated from that table. strSUCH carries the LIKE pattern from the text
''' box handlers to the staff and country queries; the other categories ignore it and simply reload
''' the same list. Most queries are restricted by strPcMANR and strPcSTORT, which must hold values
''' before the form is shown.
''' </summary>
Public Class frmSUCHE
    Private cm As New OleDb.OleDbCommand
    Private da As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' LIKE pattern used by subPERSONAL and subSTAATEN; it starts as "%" so that the first load
    ''' lists every row whose searched columns are not null.
    ''' </summary>
    Private strSUCH As String


    Private Sub frmSUCHE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strSUCH = "%"
        ' Clearing the columns before the first bind lets the DataTable's own columns become the
        ' only grid columns, so the fixed indexes 0 to 3 used below refer to the SELECT columns.
        dgv01.Columns.Clear()
        subANZEIGEN()
        txtSUCH.Focus()
    End Sub


    Private Sub subANZEIGEN()
        ' A category that matches none of these cases runs no query and leaves the grid empty.
        Select Case strPcSUCHTAB
            Case "Abteilungen"
                subABTEILUNG()
            Case "Benutzer"
                subBENUTZER()
            Case "Bundesland"
                subBUNDESLAND()
            Case "Kostenstellen"
                subKOSTENSTELLEN()
            Case "Mandanten"
                subMANDANTEN()
            Case "Objekte"
                subOBJEKTE()
            Case "Personal"
                subPERSONAL()
            Case "Staaten"
                subSTAATEN()
            Case "Standorte"
                subSTANDORTE()
            Case "Zeitmodelle"
                subZEITMODELLE()
        End Select
    End Sub

    Private Sub subABTEILUNG()
        lblTYP.Text = "suche Abteilungsbezeichnung"
        Dim strSQL As String = "SELECT tblAbteilung.ABNR, tblAbteilung.ABBEZ FROM tblAbteilung "
        strSQL = strSQL & "WHERE (((tblAbteilung.ABMANR)=?) AND ((tblAbteilung.ABSTORT)=?)) ORDER BY tblAbteilung.ABNR;"
        Dim dt As New DataTable
        ' The values follow the order of the ? placeholders, first the MANR condition and then the
        ' STORT condition.
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM(strSQL, strPcMANR, strPcSTORT)
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    ' Headers and widths can only be set after binding, because the columns come
                    ' into being from the DataTable at that moment.
                    .DataSource = dt
                    .Columns(0).HeaderText = "Abteilung"
                    .Columns(0).Width = 100
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 300
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub subBENUTZER()
        lblTYP.Text = "suche Anwender/innen"
        ' The only single-column result besides subOBJEKTE, which is why the double-click handler
        ' reads only column 0 for this category.
        Dim strSQL As String = "SELECT tblKennwort.KWNAME FROM tblKennwort WHERE (((tblKennwort.KWMANR)=?) AND ((tblKennwort.KWSTORT)=?));"
        Dim dt As New DataTable
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM(strSQL, strPcMANR, strPcSTORT)
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Name"
                    .Columns(0).Width = 200
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub subKOSTENSTELLEN()
        lblTYP.Text = "suche Kostenstellen"
        Dim strSQL As String = "SELECT tblKostenstelle.KSNR, tblKostenstelle.KSBEZ FROM tblKostenstelle "
        strSQL = strSQL & "WHERE (((tblKostenstelle.KSMANR)=?) AND ((tblKostenstelle.KSSTORT)=?)) ORDER BY tblKostenstelle.KSNR;"
        Dim dt As New DataTable
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM(strSQL, strPcMANR, strPcSTORT)
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Kostenstelle"
                    .Columns(0).Width = 100
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 300
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub subMANDANTEN()
        lblTYP.Text = "suche Mandantenbezeichnung"
        ' Lists every row without a filter, so the result does not depend on strPcMANR or
        ' strPcSTORT.
        Dim strSQL As String = "SELECT tblMandant.MANR, tblMandant.MABEZ FROM tblMandant ORDER BY tblMandant.MANR;"
        Dim dt As New DataTable
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM(strSQL)
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Mandant"
                    .Columns(0).Width = 100
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 300
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub subPERSONAL()
        lblTYP.Text = "suche Personalnummern"
        Dim strSQL As String = "SELECT tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR, tblPersonal.PNORT FROM tblPersonal "
        ' Three OR branches repeat the same MANR, STORT and department-range conditions and differ
        ' only in the LIKE column, so a row matches when its surname, first name or place contains
        ' the pattern. Example: the pattern "%berg%" finds a surname "Bergmann" as well as a place
        ' "Heidelberg".
        strSQL = strSQL & "WHERE (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND ((tblPersonal.PNABTL) Between ? And ?) AND ((tblPersonal.PNNACH) Like ?)) "
        strSQL = strSQL & "Or (((tblPersonal.PNMANR)=?) And ((tblPersonal.PNSTORT)=?) And ((tblPersonal.PNABTL) Between ? And ?) And ((tblPersonal.PNVOR) Like ?)) "
        strSQL = strSQL & "Or (((tblPersonal.PNMANR)=?) And ((tblPersonal.PNSTORT)=?) And ((tblPersonal.PNABTL) Between ? And ?) And ((tblPersonal.PNORT) Like ?)) "
        strSQL = strSQL & "ORDER BY tblPersonal.PNNR;"
        Dim dt As New DataTable
        ' Fifteen values, five per OR branch, in the exact order of the placeholders; adding a
        ' condition to one branch means inserting its value at the matching position.
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM(strSQL, strPcMANR, strPcSTORT, strPcVONABTL, strPcBISABTL, strSUCH, _
                                                     strPcMANR, strPcSTORT, strPcVONABTL, strPcBISABTL, strSUCH, _
                                                     strPcMANR, strPcSTORT, strPcVONABTL, strPcBISABTL, strSUCH)
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Pers.-Nr."
                    .Columns(0).Width = 100
                    .Columns(1).HeaderText = "Nachname"
                    .Columns(1).Width = 300
                    .Columns(2).HeaderText = "Vorname"
                    .Columns(2).Width = 300
                    .Columns(3).HeaderText = "Ort"
                    .Columns(3).Width = 300
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub subSTANDORTE()
        lblTYP.Text = "suche Standorte"
        Dim strSQL As String = "SELECT tblStandort.SONR, tblStandort.SOBEZ FROM tblStandort ORDER BY tblStandort.SONR;"
        Dim dt As New DataTable
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM(strSQL)
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Standort"
                    .Columns(0).Width = 100
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 300
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub subZEITMODELLE()
        lblTYP.Text = "suche Zeitmodelle"
        Dim strSQL As String = "SELECT tblZeitmodell.ZMNR, tblZeitmodell.ZMBEZ FROM tblZeitmodell WHERE (((tblZeitmodell.ZMMANR)=?) AND ((tblZeitmodell.ZMSTORT)=?)) "
        strSQL = strSQL & "ORDER BY tblZeitmodell.ZMNR;"
        Dim dt As New DataTable
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM(strSQL, strPcMANR, strPcSTORT)
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Zeitmodell"
                    .Columns(0).Width = 100
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 300
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub subBUNDESLAND()
        lblTYP.Text = "suche Bundesland"
        Dim strSQL As String = "SELECT tblBundesland.BLKURZ, tblBundesland.BLBEZ FROM tblBundesland ORDER BY tblBundesland.BLKURZ;"
        Dim dt As New DataTable
        ' conMES may have been closed by tBL_FIND or the Staaten/Objekte search, so it is opened when closed.
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM_MES(strSQL)
            If cm.Connection.State = ConnectionState.Closed Then cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Kürzel"
                    .Columns(0).Width = 100
                    .Columns(1).HeaderText = "Bundesland"
                    .Columns(1).Width = 300
                End With
                dr.Close()
            End Using
        End Using
    End Sub

    Private Sub subSTAATEN()
        lblTYP.Text = "suche Staaten"
        ' Rows are sorted by LDLFDNR, which is not shown in the grid, rather than by the code or
        ' the name.
        Dim strSQL As String = "SELECT tblLand.LDKURZ, tblLand.LDLAND FROM tblLand WHERE (((tblLand.LDLAND) Like ?)) ORDER BY tblLand.LDLFDNR;"
        Dim dt As New DataTable
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM_MES(strSQL, strSUCH)
            ' Opening a connection that is already open throws, so an open connection is closed
            ' first and then opened again.
            If cm.Connection.State = ConnectionState.Open Then
                cm.Connection.Close()
            End If
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Kürzel"
                    .Columns(0).Width = 100
                    .Columns(1).HeaderText = "Staat"
                    .Columns(1).Width = 300
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub subOBJEKTE()
        lblTYP.Text = "suche Funktionen"
        Dim strSQL As String = "SELECT tblObjekte.OBJBEZ FROM tblObjekte ORDER BY tblObjekte.OBJNR;"
        Dim dt As New DataTable
        Using cm As OleDb.OleDbCommand = cDB.CRECOMM_MES(strSQL)
            If cm.Connection.State = ConnectionState.Open Then
                cm.Connection.Close()
            End If
            cm.Connection.Open()
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                dt.Load(dr)
                With dgv01
                    .DataSource = dt
                    .Columns(0).HeaderText = "Funktion"
                    .Columns(0).Width = 300
                End With
            End Using
            cm.Connection.Close()
        End Using
    End Sub

    Private Sub frmSUCHE_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Half the form size, converted to Integer through Format. Example: a height of 1000 gives
        ' 500, so the panel top is 20; a height of 900 gives 450, so the panel top is -30, which
        ' is clamped to 0.
        Dim intPcHEIGHT As Integer = Format(Me.Height / 2, "0")
        Dim intPcWIDTH As Integer = Format(Me.Width / 2, "0")
        Panel1.Left = 0
        Dim yt As Integer = intPcHEIGHT - 480
        If yt < 0 Then yt = 0
        Panel1.Top = yt
        Panel1.Width = Me.Width
        ' Semi-transparent variant of the designer's SteelBlue, applied again on every resize.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
    End Sub

    Private Sub dgv01_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv01.CellDoubleClick
        ' Guards against a double-click while the grid has no current row, for example when the
        ' query returned nothing.
        If dgv01.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer = dgv01.CurrentRow.Index
        Dim j As Integer = dgv01.CurrentCell.ColumnIndex
        Select Case strPcSUCHTAB
            ' Benutzer and Objekte have only one column, so reading column 1 there would fail;
            ' every other category returns its first two columns, so for staff this is the
            ' personnel number and the surname.
            Case "Benutzer"
                strPcSUAUS1 = dgv01.Item(0, i).Value
                strPcSUAUS2 = ""
            Case "Objekte"
                strPcSUAUS1 = dgv01.Item(0, i).Value
                strPcSUAUS2 = ""
            Case Else
                strPcSUAUS1 = Convert.ToString(dgv01.Item(0, i).Value)
                strPcSUAUS2 = Convert.ToString(dgv01.Item(1, i).Value)
        End Select
        ' The caller reads strPcSUAUS1 and strPcSUAUS2 after the form closes; the form is disposed
        ' here, so it cannot be shown again.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Leaves strPcSUAUS1 and strPcSUAUS2 as they were, so the caller sees whatever values they
    ''' held before.
    ''' </summary>
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtSUCH_TextChanged(sender As Object, e As EventArgs) Handles txtSUCH.TextChanged
        ' Searches automatically only from four characters on. Example: "Mai" runs no query, while
        ' "Maie" sets the pattern to "%Maie%" and reloads.
        If txtSUCH.TextLength > 3 Then
            strSUCH = "%" & txtSUCH.Text & "%"
            subANZEIGEN()
        End If
    End Sub

    Private Sub txtSUCH_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSUCH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Spaces become wildcards, so the words must occur in that order with anything between
            ' them. Example: "van d" becomes "%van%d%". This also lets shorter terms be searched.
            strSUCH = "%" & Replace(txtSUCH.Text, " ", "%") & "%"
            subANZEIGEN()
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form, so Escape reaches this handler even while the text box or the
    ''' grid has focus.
    ''' </summary>
    Private Sub frmSUCHE_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

End Class
