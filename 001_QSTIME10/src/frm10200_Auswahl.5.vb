Imports QSTIME10
Imports combit.ListLabel19
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports sev.Mail
Imports sev.Events
Imports sev.Lock
Imports sev.Files.Conversions
Imports sev.Files

Namespace Global.QSTIME10
Partial Public Class frm10200_Auswahl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the planning, order-time and vacation screens from menu entries and a button, each
    ''' only after an access check, and polls for vacation requests on a timer. Every opener writes
    ''' its object number to the shared lngPcOBJNR, then asks cDB.tAC_READ and cDB.tACOFF whether to
    ''' go on. If access is refused, it resets lngPcOBJNR to 10100 and returns. The timer handler
    ''' turns itself off, runs a parameterised query through cDB, shows the popup form when rows
    ''' come back, then re-arms itself for five minutes. Opening vacation management from the button
    ''' also stops that timer.
    ''' </summary>

    '---------------------------------------------------------------
    Private Sub ÜBERNAHMEPLANZEITENToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜBERNAHMEPLANZEITENToolStripMenuItem.Click
        '---------------------------------------------------------------
        lngPcOBJNR = 30200
        ' The screen is refused only when tAC_READ returns True and tACOFF is False; if tAC_READ
        ' returns False, the form opens with no further check.
        If cDB.tAC_READ() Then
            If cDB.tACOFF = False Then
                ' The fixed error text appears only when showMesForm returns False, but in either
                ' case the handler resets lngPcOBJNR and leaves without opening the screen.
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm30200_PEP_Stempeluhr.Show()
        frm30200_PEP_Stempeluhr.WindowState = FormWindowState.Maximized

    End Sub
    '---------------------------------------------------------------
    Private Sub AUFTRAGSLISTEToolStripMenuItem_Click(sender As Object, e As EventArgs)
        '---------------------------------------------------------------
        lngPcOBJNR = 40500
        ' Same access check as the other openers, keyed by object number 40500; this method
        ' carries no Handles clause.
        If cDB.tAC_READ() Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm40500_Auftragszeiten.Show()
        frm40500_Auftragszeiten.WindowState = FormWindowState.Maximized

    End Sub
    '---------------------------------------------------------------
    Private Sub timURLAUB_Tick(sender As Object, e As EventArgs) Handles timURLAUB.Tick
        '---------------------------------------------------------------
        Dim frm1 As New frm80100_POPUP_URLAUB
        Try
            ' The timer is stopped first so that no further tick can fire while the query runs or
            ' the modal popup is open.
            timURLAUB.Enabled = False
            ' Closing before building the query releases any result set left over from an earlier
            ' tick.
            cDB.tUA2_CLOSE_SQL()
            strPcSQL = "SELECT tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR, tblUrlaubsantrag.UAVONDAT, tblUrlaubsantrag.UABISDAT, "
            strPcSQL += "tblUrlaubsantrag.UAURLTYP, tblUrlaubsantrag.UAERFDAT, tblUrlaubsantrag.UABEARBDAT, tblUrlaubsantrag.UAGENDAT, tblUrlaubsantrag.UAABGELDAT, "
            strPcSQL += "tblUrlaubsantrag.UABESCHDAT, tblUrlaubsantrag.UALOESCH, tblUrlaubsantrag.UALOECHEF, tblUrlaubsantrag.UABEMERK "
            strPcSQL += "From tblUrlaubsantrag "
            ' A row qualifies when its status is below 2 (0 or 1), or when it is 9 and UALOESCH is
            ' still Null; a status of 2, or a status-9 row with UALOESCH set, is left out.
            strPcSQL += "WHERE (((tblUrlaubsantrag.UAMANR) Like ?) AND ((tblUrlaubsantrag.UASTORT) Like ?) AND ((tblUrlaubsantrag.UASTATUS)<2)) OR "
            strPcSQL += "(((tblUrlaubsantrag.UAMANR) Like ?) AND ((tblUrlaubsantrag.UASTORT) Like ?) AND ((tblUrlaubsantrag.UASTATUS)=9) AND ((tblUrlaubsantrag.UALOESCH) Is Null));"

            ' The ? placeholders are positional, so employee number and location are passed twice,
            ' once for each OR branch and in the same order.
            cDB.cmUAF2 = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, strPcMANR, strPcSTORT)

            If cDB.tUA2_OPEN_SQL Then
                ' The row count is kept in the shared intPcGES, and the popup opens only when it
                ' is at least 1; ShowDialog blocks until the popup closes.
                intPcGES = cDB.dtUAF2.Rows.Count
                If intPcGES > 0 Then
                    frm1.ShowDialog()
                End If
            End If

            cDB.tUA2_CLOSE_SQL()
        Catch ex As Exception
            ' Only the last 100 characters of the stack trace are kept as the location.
            strPcERRTXT = "Fehler bei Prüfung Urlaubsantrag: " & ex.Message & " / Ort: " & Microsoft.VisualBasic.Right(ex.StackTrace, 100)

            MessageBox.Show(strPcERRTXT)

        Finally
            frm1.Dispose()
            ' Re-arming happens on every path, so the timer runs again even after an exception.
            timURLAUB.Interval = 300000 ' 5 Minuten
            timURLAUB.Enabled = True
        End Try
    End Sub
    '---------------------------------------------------------------
    Private Sub BUT63_Click_1(sender As Object, e As EventArgs) Handles BUT63.Click
        '---------------------------------------------------------------
        lngPcOBJNR = 30300
        If cDB.tAC_READ() Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        ' Unlike the menu entry for the same screen, this button checks object number 30300
        ' instead of 30400 and also stops the vacation timer.
        timURLAUB.Enabled = False
        frm30400_Urlaubsverwaltung.Show()
        frm30400_Urlaubsverwaltung.WindowState = FormWindowState.Maximized

    End Sub
    '---------------------------------------------------------------
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
        '---------------------------------------------------------------

    End Sub

    '---------------------------------------------------------------
    Private Sub URLAUBSPLANUNGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles URLAUBSPLANUNGToolStripMenuItem.Click
        '---------------------------------------------------------------
        lngPcOBJNR = 30400
        If cDB.tAC_READ() Then
            If cDB.tACOFF = False Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 10100
                Exit Sub
            End If
        End If
        frm30400_Urlaubsverwaltung.Show()
        frm30400_Urlaubsverwaltung.WindowState = FormWindowState.Maximized

    End Sub

    '---------------------------------------------------------------
    Private Sub BUTH06_Click(sender As Object, e As EventArgs) Handles BUTH06.Click
        '---------------------------------------------------------------
        subSHELLOPEN("https://zeiterfassung.example/haeufig-gestellte-fragen")

    End Sub
    '---------------------------------------------------------------
    Private Sub BUTH07_Click(sender As Object, e As EventArgs) Handles BUTH07.Click
        '---------------------------------------------------------------
        subSHELLOPEN("https://zeiterfassung.example/grundschulung")
    End Sub

    Private Sub ContextMenuStrip2_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip2.Opening

    End Sub
End Class
End Namespace
