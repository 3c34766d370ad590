Public Class frm20172_PersonalFarbe

    ''' <summary>
    ''' Loads the staff of the current company and site into the read-only grid, then paints each
    ''' colour cell in its stored colour.
    ''' </summary>
    Private Sub frm20172_PersonalFarbe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim intC As Integer
        Dim lngP As Integer

        ' Puts this screen's number into the shared object number.
        lngPcOBJNR = 20172
        ' The two ? placeholders are filled in order from strPcMANR and strPcSTORT. The column
        ' positions 0 to 4 used below follow this SELECT list.
        strPcSQL = "SELECT PNNR, PNNACH, PNVOR, PNFARBE, PNFONT FROM tblPersonal WHERE (((PNMANR)=?) AND ((PNSTORT)=?)) ORDER BY PNNR;"
        With cDB
            ' Closes the previous second personnel query before its command is replaced.
            .tPN_CLOSE_SQL_2()
            .cmPNF2 = .CRECOMM(strPcSQL, strPcMANR, strPcSTORT)
            If .tPN_OPEN_SQL_2 Then
                With dgv01
                    .DataSource = cDB.dtPNF2
                    .Columns(0).HeaderText = "Pers.-Nr."
                    .Columns(1).HeaderText = "Name"
                    .Columns(2).HeaderText = "Vorname"
                    .Columns(3).HeaderText = "Hintergrund"
                    .Columns(4).HeaderText = "Schrift"
                End With
                For intC = 0 To dgv01.Rows.Count - 1
                    ' Rows with no stored background colour keep the default cell style.
                    If dgv01.Rows(intC).Cells(3).Value IsNot DBNull.Value Then
                        lngP = dgv01.Item(3, intC).Value
                        ' Back colour and fore colour get the same value, so the number is hidden
                        ' and the cell shows only a colour patch. FromArgb reads the integer as a
                        ' full ARGB value, alpha byte included.
                        dgv01.Rows(intC).Cells(3).Style.BackColor = Color.FromArgb(lngP)
                        dgv01.Rows(intC).Cells(3).Style.ForeColor = Color.FromArgb(lngP)

                        If dgv01.Rows(intC).Cells(4).Value IsNot DBNull.Value Then
                            lngP = dgv01.Item(4, intC).Value
                            dgv01.Rows(intC).Cells(4).Style.BackColor = Color.FromArgb(lngP)
                            dgv01.Rows(intC).Cells(4).Style.ForeColor = Color.FromArgb(lngP)
                        End If

                    End If
                Next

            End If
        End With
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub
End Class
