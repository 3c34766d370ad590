Partial Public Class frm30110_PEP_Woche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The object number is set again here so that a new preference row written below gets LEOBJNR
    ''' 30110. The order number is saved only after tUP_CLOSE has run.
    ''' </summary>
    Private Sub frm30110_PEP_Woche_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lngPcOBJNR = 30110
        cDB.tUP_CLOSE()
        ' If the field is empty, nothing is written, so any order number saved earlier stays as it
        ' was.
        If txtABNR.Text IsNot DBNull.Value And txtABNR.Text <> "" Then
            If cDB.tLE_OPEN Then
                If cDB.tLE_FIND Then
                    ' After a find, a tLEOBJNR of 0 means this window has no row yet, so a new row
                    ' is built and added. Otherwise the current drLE row gets the new number.
                    If cDB.tLEOBJNR = 0 Then
                        cDB.drLE = cDB.dtLE.NewRow
                        cDB.drLE("LEOBJNR") = lngPcOBJNR
                        cDB.drLE("LEF01") = txtABNR.Text
                        cDB.dtLE.Rows.Add(cDB.drLE)
                    Else
                        cDB.drLE("LEF01") = txtABNR.Text
                    End If
                End If
                ' This writes the added or changed row back. It also runs when tLE_FIND returns
                ' false, and then no row was touched.
                cDB.tLE_UPDATE()
            End If
        End If
    End Sub

    Private Sub frm30110_PEP_Woche_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lngPcOBJNR = 30110

    End Sub

End Class
