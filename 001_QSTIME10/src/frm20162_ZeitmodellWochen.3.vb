Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frm20162_ZeitmodellWochen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the weekly working-time form when it loads. It labels the model number and offers 1
    ''' and 2 in all 21 break-type boxes, then calls subANZLEER. If cDB.tZT_OPEN succeeds, it copies
    ''' the model's name and short name and reads one record for each weekday 1 to 7 into that day's
    ''' controls. After the loop the reader is closed and its command, adapter and table are
    ''' released. Any exception goes to cMES.showMesForm under object number 20162, with a plain
    ''' message box as the fallback. Separately, a one-shot timer hides two labels, and a
    ''' mouse-enter handler stores the focused control's name in strAKT.
    ''' </summary>
    Private Sub frm20162_ZeitmodellWochen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Set first so that the Catch block can pass this object number to cMES.showMesForm
            ' even when a later step fails.
            lngPcOBJNR = 20162
            lbl00.Text = "Zeitmodell:    " & cDB.tZMNR

            bolPc20162 = False

            ' Each box is cleared before its items are added, so loading the form again never
            ' doubles the 1 and 2 entries. The same two choices are repeated for three break slots
            ' on each of the seven days.
            cbx1P1TYP.Items.Clear() : cbx1P1TYP.Items.Add("1") : cbx1P1TYP.Items.Add("2")
            cbx1P2TYP.Items.Clear() : cbx1P2TYP.Items.Add("1") : cbx1P2TYP.Items.Add("2")
            cbx1P3TYP.Items.Clear() : cbx1P3TYP.Items.Add("1") : cbx1P3TYP.Items.Add("2")

            cbx2P1TYP.Items.Clear() : cbx2P1TYP.Items.Add("1") : cbx2P1TYP.Items.Add("2")
            cbx2P2TYP.Items.Clear() : cbx2P2TYP.Items.Add("1") : cbx2P2TYP.Items.Add("2")
            cbx2P3TYP.Items.Clear() : cbx2P3TYP.Items.Add("1") : cbx2P3TYP.Items.Add("2")

            cbx3P1TYP.Items.Clear() : cbx3P1TYP.Items.Add("1") : cbx3P1TYP.Items.Add("2")
            cbx3P2TYP.Items.Clear() : cbx3P2TYP.Items.Add("1") : cbx3P2TYP.Items.Add("2")
            cbx3P3TYP.Items.Clear() : cbx3P3TYP.Items.Add("1") : cbx3P3TYP.Items.Add("2")

            cbx4P1TYP.Items.Clear() : cbx4P1TYP.Items.Add("1") : cbx4P1TYP.Items.Add("2")
            cbx4P2TYP.Items.Clear() : cbx4P2TYP.Items.Add("1") : cbx4P2TYP.Items.Add("2")
            cbx4P3TYP.Items.Clear() : cbx4P3TYP.Items.Add("1") : cbx4P3TYP.Items.Add("2")

            cbx5P1TYP.Items.Clear() : cbx5P1TYP.Items.Add("1") : cbx5P1TYP.Items.Add("2")
            cbx5P2TYP.Items.Clear() : cbx5P2TYP.Items.Add("1") : cbx5P2TYP.Items.Add("2")
            cbx5P3TYP.Items.Clear() : cbx5P3TYP.Items.Add("1") : cbx5P3TYP.Items.Add("2")

            cbx6P1TYP.Items.Clear() : cbx6P1TYP.Items.Add("1") : cbx6P1TYP.Items.Add("2")
            cbx6P2TYP.Items.Clear() : cbx6P2TYP.Items.Add("1") : cbx6P2TYP.Items.Add("2")
            cbx6P3TYP.Items.Clear() : cbx6P3TYP.Items.Add("1") : cbx6P3TYP.Items.Add("2")

            cbx7P1TYP.Items.Clear() : cbx7P1TYP.Items.Add("1") : cbx7P1TYP.Items.Add("2")
            cbx7P2TYP.Items.Clear() : cbx7P2TYP.Items.Add("1") : cbx7P2TYP.Items.Add("2")
            cbx7P3TYP.Items.Clear() : cbx7P3TYP.Items.Add("1") : cbx7P3TYP.Items.Add("2")

            ' Runs before any value is written. Days that are found later overwrite what it leaves
            ' in their controls, and days that are not found keep it.
            Call subANZLEER()

            ' When opening fails, only the label, the combo items and the subANZLEER state remain.
            ' The close and dispose steps below are skipped as well, because they live inside this
            ' block.
            If cDB.tZT_OPEN = True Then
              Try
                txtBEZ.Text = cDB.tZMBEZ
                txtKURZ.Text = cDB.tZMKURZ

                ' intTAG is not declared in this method. After the loop it holds 8.
                intTAG = 1
                Do While intTAG <= 7
                    ' Both lookup keys are set again on every pass, the model's running number and
                    ' the weekday, before tZT_FIND reads the matching row.
                    cDB.tZTZMLFD = cDB.tZMLFDNR
                    cDB.tZTTAG = intTAG
                    ' A day is filled only if tZT_FIND returns True and drZT holds a row.
                    ' Otherwise that day's controls stay as they were and the loop moves on.
                    If cDB.tZT_FIND = True Then
                        If Not cDB.drZT Is Nothing Then
                            Select Case intTAG
                                Case 1
                                    ' tZT_KONVLD formats the target hours, and tZT_KONVLI formats
                                    ' each start and end time. The card codes are shown with
                                    ' ToString, and the break totals are assigned directly,
                                    ' converted implicitly under Option Strict Off.
                                    txt1TAZ.Text = cDB.tZT_KONVLD(cDB.tZTAZ)
                                    txt1ANF.Text = cDB.tZT_KONVLI(cDB.tZTAANF)
                                    txt1END.Text = cDB.tZT_KONVLI(cDB.tZTAEND)
                                    txt1KZA.Text = cDB.tZTKARANF.ToString()
                                    txt1KZE.Text = cDB.tZTKAREND.ToString()
                                    ' Each day has three break slots. Every slot sets its type
                                    ' box, its start and end times through tZT_KONVLI, and its
                                    ' total.
                                    cbx1P1TYP.Text = cDB.tZTP1TYP
                                    txt1P1ANF.Text = cDB.tZT_KONVLI(cDB.tZTP1ANF)
                                    txt1P1END.Text = cDB.tZT_KONVLI(cDB.tZTP1END)
                                    txt1P1GES.Text = cDB.tZTP1GES
                                    cbx1P2TYP.Text = cDB.tZTP2TYP
                                    txt1P2ANF.Text = cDB.tZT_KONVLI(cDB.tZTP2ANF)
                                    txt1P2END.Text = cDB.tZT_KONVLI(cDB.tZTP2END)
                                    txt1P2GES.Text = cDB.tZTP2GES
                                    cbx1P3TYP.Text = cDB.tZTP3TYP
                                    txt1P3ANF.Text = cDB.tZT_KONVLI(cDB.tZTP3ANF)
                                    txt1P3END.Text = cDB.tZT_KONVLI(cDB.tZTP3END)
                                    txt1P3GES.Text = cDB.tZTP3GES
                                Case 2
                                    txt2TAZ.Text = cDB.tZT_KONVLD(cDB.tZTAZ)
                                    txt2ANF.Text = cDB.tZT_KONVLI(cDB.tZTAANF)
                                    txt2END.Text = cDB.tZT_KONVLI(cDB.tZTAEND)
                                    txt2KZA.Text = cDB.tZTKARANF.ToString()
                                    txt2KZE.Text = cDB.tZTKAREND.ToString()
                                    cbx2P1TYP.Text = cDB.tZTP1TYP
                                    txt2P1ANF.Text = cDB.tZT_KONVLI(cDB.tZTP1ANF)
                                    txt2P1END.Text = cDB.tZT_KONVLI(cDB.tZTP1END)
                                    txt2P1GES.Text = cDB.tZTP1GES
                                    cbx2P2TYP.Text = cDB.tZTP2TYP
                                    txt2P2ANF.Text = cDB.tZT_KONVLI(cDB.tZTP2ANF)
                                    txt2P2END.Text = cDB.tZT_KONVLI(cDB.tZTP2END)
                                    txt2P2GES.Text = cDB.tZTP2GES
                                    cbx2P3TYP.Text = cDB.tZTP3TYP
                                    txt2P3ANF.Text = cDB.tZT_KONVLI(cDB.tZTP3ANF)
                                    txt2P3END.Text = cDB.tZT_KONVLI(cDB.tZTP3END)
                                    txt2P3GES.Text = cDB.tZTP3GES
                                Case 3
                                    txt3TAZ.Text = cDB.tZT_KONVLD(cDB.tZTAZ)
                                    txt3ANF.Text = cDB.tZT_KONVLI(cDB.tZTAANF)
                                    txt3END.Text = cDB.tZT_KONVLI(cDB.tZTAEND)
                                    txt3KZA.Text = cDB.tZTKARANF.ToString()
                                    txt3KZE.Text = cDB.tZTKAREND.ToString()
                                    cbx3P1TYP.Text = cDB.tZTP1TYP
                                    txt3P1ANF.Text = cDB.tZT_KONVLI(cDB.tZTP1ANF)
                                    txt3P1END.Text = cDB.tZT_KONVLI(cDB.tZTP1END)
                                    txt3P1GES.Text = cDB.tZTP1GES
                                    cbx3P2TYP.Text = cDB.tZTP2TYP
                                    txt3P2ANF.Text = cDB.tZT_KONVLI(cDB.tZTP2ANF)
                                    txt3P2END.Text = cDB.tZT_KONVLI(cDB.tZTP2END)
                                    txt3P2GES.Text = cDB.tZTP2GES
                                    cbx3P3TYP.Text = cDB.tZTP3TYP
                                    txt3P3ANF.Text = cDB.tZT_KONVLI(cDB.tZTP3ANF)
                                    txt3P3END.Text = cDB.tZT_KONVLI(cDB.tZTP3END)
                                    txt3P3GES.Text = cDB.tZTP3GES
                                Case 4
                                    ' Day 4 sets the same controls as the other days, with the
                                    ' card-code boxes placed after the first break slot.
                                    txt4TAZ.Text = cDB.tZT_KONVLD(cDB.tZTAZ)
                                    txt4ANF.Text = cDB.tZT_KONVLI(cDB.tZTAANF)
                                    txt4END.Text = cDB.tZT_KONVLI(cDB.tZTAEND)
                                    cbx4P1TYP.Text = cDB.tZTP1TYP
                                    txt4P1ANF.Text = cDB.tZT_KONVLI(cDB.tZTP1ANF)
                                    txt4P1END.Text = cDB.tZT_KONVLI(cDB.tZTP1END)
                                    txt4P1GES.Text = cDB.tZTP1GES
                                    txt4KZA.Text = cDB.tZTKARANF.ToString()
                                    txt4KZE.Text = cDB.tZTKAREND.ToString()
                                    cbx4P2TYP.Text = cDB.tZTP2TYP
                                    txt4P2ANF.Text = cDB.tZT_KONVLI(cDB.tZTP2ANF)
                                    txt4P2END.Text = cDB.tZT_KONVLI(cDB.tZTP2END)
                                    txt4P2GES.Text = cDB.tZTP2GES
                                    cbx4P3TYP.Text = cDB.tZTP3TYP
                                    txt4P3ANF.Text = cDB.tZT_KONVLI(cDB.tZTP3ANF)
                                    txt4P3END.Text = cDB.tZT_KONVLI(cDB.tZTP3END)
                                    txt4P3GES.Text = cDB.tZTP3GES
                                Case 5
                                    txt5TAZ.Text = cDB.tZT_KONVLD(cDB.tZTAZ)
                                    txt5ANF.Text = cDB.tZT_KONVLI(cDB.tZTAANF)
                                    txt5END.Text = cDB.tZT_KONVLI(cDB.tZTAEND)
                                    txt5KZA.Text = cDB.tZTKARANF.ToString()
                                    txt5KZE.Text = cDB.tZTKAREND.ToString()
                                    cbx5P1TYP.Text = cDB.tZTP1TYP
                                    txt5P1ANF.Text = cDB.tZT_KONVLI(cDB.tZTP1ANF)
                                    txt5P1END.Text = cDB.tZT_KONVLI(cDB.tZTP1END)
                                    txt5P1GES.Text = cDB.tZTP1GES
                                    cbx5P2TYP.Text = cDB.tZTP2TYP
                                    txt5P2ANF.Text = cDB.tZT_KONVLI(cDB.tZTP2ANF)
                                    txt5P2END.Text = cDB.tZT_KONVLI(cDB.tZTP2END)
                                    txt5P2GES.Text = cDB.tZTP2GES
                                    cbx5P3TYP.Text = cDB.tZTP3TYP
                                    txt5P3ANF.Text = cDB.tZT_KONVLI(cDB.tZTP3ANF)
                                    txt5P3END.Text = cDB.tZT_KONVLI(cDB.tZTP3END)
                                    txt5P3GES.Text = cDB.tZTP3GES
                                Case 6
                                    txt6TAZ.Text = cDB.tZT_KONVLD(cDB.tZTAZ)
                                    txt6ANF.Text = cDB.tZT_KONVLI(cDB.tZTAANF)
                                    txt6END.Text = cDB.tZT_KONVLI(cDB.tZTAEND)
                                    txt6KZA.Text = cDB.tZTKARANF.ToString()
                                    txt6KZE.Text = cDB.tZTKAREND.ToString()
                                    cbx6P1TYP.Text = cDB.tZTP1TYP
                                    txt6P1ANF.Text = cDB.tZT_KONVLI(cDB.tZTP1ANF)
                                    txt6P1END.Text = cDB.tZT_KONVLI(cDB.tZTP1END)
                                    txt6P1GES.Text = cDB.tZTP1GES
                                    cbx6P2TYP.Text = cDB.tZTP2TYP
                                    txt6P2ANF.Text = cDB.tZT_KONVLI(cDB.tZTP2ANF)
                                    txt6P2END.Text = cDB.tZT_KONVLI(cDB.tZTP2END)
                                    txt6P2GES.Text = cDB.tZTP2GES
                                    cbx6P3TYP.Text = cDB.tZTP3TYP
                                    txt6P3ANF.Text = cDB.tZT_KONVLI(cDB.tZTP3ANF)
                                    txt6P3END.Text = cDB.tZT_KONVLI(cDB.tZTP3END)
                                    txt6P3GES.Text = cDB.tZTP3GES
                                Case 7
                                    txt7TAZ.Text = cDB.tZT_KONVLD(cDB.tZTAZ)
                                    txt7ANF.Text = cDB.tZT_KONVLI(cDB.tZTAANF)
                                    txt7END.Text = cDB.tZT_KONVLI(cDB.tZTAEND)
                                    txt7KZA.Text = cDB.tZTKARANF.ToString()
                                    txt7KZE.Text = cDB.tZTKAREND.ToString()
                                    cbx7P1TYP.Text = cDB.tZTP1TYP
                                    txt7P1ANF.Text = cDB.tZT_KONVLI(cDB.tZTP1ANF)
                                    txt7P1END.Text = cDB.tZT_KONVLI(cDB.tZTP1END)
                                    txt7P1GES.Text = cDB.tZTP1GES
                                    cbx7P2TYP.Text = cDB.tZTP2TYP
                                    txt7P2ANF.Text = cDB.tZT_KONVLI(cDB.tZTP2ANF)
                                    txt7P2END.Text = cDB.tZT_KONVLI(cDB.tZTP2END)
                                    txt7P2GES.Text = cDB.tZTP2GES
                                    cbx7P3TYP.Text = cDB.tZTP3TYP
                                    txt7P3ANF.Text = cDB.tZT_KONVLI(cDB.tZTP3ANF)
                                    txt7P3END.Text = cDB.tZT_KONVLI(cDB.tZTP3END)
                                    txt7P3GES.Text = cDB.tZTP3GES
                            End Select
                        End If
                    End If
                    ' Advancing here, after the Select, means a missing day is skipped without
                    ' ending the loop. Day 7 is the last pass.
                    intTAG += 1
                Loop
                ' The reader is closed once, after the lookups end, even when one of them fails.
                ' Then its command, adapter and table are released so the next opening starts
                ' without old rows.
              Finally
                cDB.tZT_CLOSE()

                cDB.cmZT.Dispose() : cDB.daZT.Dispose() : cDB.dtZT.Clear() : cDB.dtZT.Dispose()
              End Try
            End If

        Catch ex As Exception
            ' VB.Right keeps only the last 50 characters of the stack trace, or the whole trace if
            ' it is shorter. For example, a 300-character trace is cut to its final 50 characters.
            strPcERRMES = ex.Message & vbLf & "Reason: " & VB.Right(ex.StackTrace, 50) & vbLf & "Source: " & ex.Source
            ' showMesForm is tried first with object number 20162, type 1 and language "DE". The
            ' fallback below runs only when it returns False.
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                ' strPcERRTXT receives the German prefix plus the message, but the message box
                ' below shows strPcERRMES without that prefix.
                strPcERRTXT = "Fehler beim Öffnen Wochenmodell: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Hides both labels and then disables the timer. Each time the timer is enabled, this runs
    ''' only once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        LBL98.Visible = False
        LBL99.Visible = False
        Timer1.Enabled = False

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only for events it has been attached to with
    ''' AddHandler. Hovering over a toolbar button does not move focus, so ActiveControl is still
    ''' the control that had focus before the mouse entered.
    ''' </summary>
    Private Sub tsb06_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)

        'http://www.codeproject.com/Articles/19151/Set-the-tooltip-to-the-focused-control

        If ActiveControl IsNot Nothing Then
            ' Only the control's name is stored, not the control itself.
            strAKT = ActiveControl.Name
        Else
            ' When no control has focus, an empty string is stored instead of Nothing, so later
            ' code can read strAKT without a null check.
            strAKT = ""
        End If

    End Sub

End Class
