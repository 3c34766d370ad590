Partial Public Class frm20170_Personal
    Inherits System.Windows.Forms.Form

    'Auszahlungen (Minuten), die der angezeigte Saldo schon abzieht; beim Speichern wieder dazu
    Private intZKAUSZ As Integer

    ''' <summary>
    ''' Carries no Handles clause, so it fires only when attached with AddHandler; it simply closes
    ''' the form.
    ''' </summary>
    Private Sub tsb01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The object number is set first so the message lookups in the catch report under 20170;
    ''' licence, access rights and record loading follow in that order, and denied access ends the
    ''' method before any record is touched.
    ''' </summary>
    Private Sub frm20170_Personal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lngPcOBJNR = 20170
        subLIZENZ()
        ' Once intPcGES has reached intLCKEY107 the BUTH04 button is disabled; below that value
        ' the button keeps its designer state.
        If intPcGES < intLCKEY107 Then
        Else
            BUTH04.Enabled = False
        End If
        Try
            ' The rights check runs only when tAC_READ returns True; otherwise the form goes
            ' straight on to loading the record.
            If cDB.tAC_READ Then
                If cDB.tACOFF = False Then
                    ' Message 100 is tried first, and the yes/no box appears only if the message
                    ' form reports False; its answer in intRESP does not change the outcome,
                    ' because the form closes either way.
                    If cMES.showMesForm(100, 1, "DE") = False Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' A non-empty tPNNR selects an existing employee for display, while an empty one
            ' starts a blank new record through subNEU.
            If cDB.tPNNR <> "" Then
                subPOSANZ()
            Else
                Call subNEU()
            End If
        Catch ex As Exception
            ' Reason and Source both carry only the last 50 characters of the stack trace, so a
            ' long trace is cut to its tail.
            strPcERRMES = ex.Message & vbLf &
            "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf &
            "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            ' Message 1 of object 20170 is shown if the message form can show it; otherwise a
            ' plain error box with strPcERRMES appears.
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Suche Personal: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills every control from the current employee record in cDB, first turning the cost-centre,
    ''' department, time-model and country numbers into their names through separate lookups, then
    ''' copying the plain fields and computing derived values.
    ''' </summary>
    Private Sub subPOSANZ()
        Try
            ' Guards direct calls; the Load handler already checks this before calling.
            If cDB.tPNNR = "" Then Exit Sub

            ' bolANZEIGEN stays True while the controls are filled by code, and it is cleared
            ' together with bolAEND at the end of the normal path; an exception skips that reset
            ' and also skips tPN_CLOSE.
            bolANZEIGEN = True

            If cDB.tPN_OPEN Then
                If cDB.tPN_FIND Then
                    ' Kostenstelle zur Personalnummer suchen und anzeigen
                    txtKST.Text = " "
                    ' The description box is first set to a single space so that a missing or
                    ' unresolved cost centre never leaves the previous employee's text behind.
                    If cDB.tPNKST <> "" Then
                        If cDB.tKS_OPEN Then
                            cDB.tKSNR = cDB.tPNKST
                            ' Rows in the in-memory table dtKS are matched by strPcMANR,
                            ' strPcSTORT and the cost-centre number; only the first match is used,
                            ' and a DBNull description leaves the placeholder space.
                            strPcKRIT = "KSMANR = '" & strPcMANR & "' AND KSSTORT = '" & strPcSTORT & "' AND KSNR = '" & cDB.tKSNR & "'"
                            dtROWS = cDB.dtKS.Select(strPcKRIT)
                            If dtROWS.Length > 0 Then
                                If IsDBNull(dtROWS(0).Item("KSBEZ")) = False Then
                                    txtKST.Text = dtROWS(0).Item("KSBEZ")
                                End If
                            End If
                            cDB.tKS_CLOSE()
                        End If
                    End If
                    ' Abteilung zur Personalnummer suchen und anzeigen
                    txtABTL.Text = " "
                    If cDB.tPNABTL <> "" Then
                        cDB.tABNR = cDB.tPNABTL
                        ' VB's And does not short-circuit, so tAB_FIND is called even when
                        ' tAB_OPEN returns False; the name is shown only when both return True.
                        If cDB.tAB_OPEN And cDB.tAB_FIND Then
                            If cDB.tABBEZ <> "" Then
                                txtABTL.Text = cDB.tABBEZ
                            End If
                            cDB.tAB_CLOSE()
                        End If
                    End If
                    ' Zeitmodell zur Personalnummer suchen und anzeigen
                    txtZMTEXT.Text = " "
                    If cDB.tPNZMNR <> "" Then
                        cDB.tZMNR = cDB.tPNZMNR
                        ' Same pattern as the department: the key is copied into tZMNR before the
                        ' find, and an empty description leaves the placeholder space.
                        If cDB.tZM_OPEN And cDB.tZM_FIND Then
                            If cDB.tZMBEZ <> "" Then
                                txtZMTEXT.Text = cDB.tZMBEZ
                            End If
                        End If
                    End If
                    ' Land zur Personalnummer suchen und anzeigen
                    txtNAT.Text = " "
                    If cDB.tPNNAT <> "" Then
                        ' The country lookup is keyed through the shared strPcLDKURZ rather than a
                        ' cDB field, so that shared value is overwritten here.
                        strPcLDKURZ = cDB.tPNNAT
                        If cDB.tLD_OPEN And cDB.tLD_FIND Then
                            If cDB.tLDLAND <> "" Then
                                txtNAT.Text = cDB.tLDLAND
                            End If
                        End If
                    End If
                    txtNR.Text = cDB.tPNNR
                    chkAKTIV.Checked = cDB.tPNAKTIV
                    txtANREDE.Text = cDB.tPNANREDE
                    txtTITEL.Text = cDB.tPNTITEL
                    txtNACH.Text = cDB.tPNNACH
                    txtVOR.Text = cDB.tPNVOR
                    txtZUSATZ.Text = cDB.tPNZUSATZ
                    txtSTRASSE.Text = cDB.tPNSTRASSE
                    txtHAUSNR.Text = cDB.tPNHAUSNR
                    txtPLZ.Text = cDB.tPNPLZ
                    txtORT.Text = cDB.tPNORT
                    txtLAND.Text = cDB.tPNLAND
                    txtTELEFON.Text = cDB.tPNTELEFON
                    txtMOBIL.Text = cDB.tPNMOBIL
                    txtEMAIL.Text = cDB.tPNEMAIL
                    txtABNR.Text = cDB.tPNABTL
                    txtKSNR.Text = cDB.tPNKST
                    txtABTLTEL.Text = cDB.tPNABTLTEL
                    txtABTLPOS.Text = cDB.tPNABTLPOS
                    txtGEBURT.Text = cDB.tPNGEBURT
                    txtGEBORT.Text = cDB.tPNGEBORT

                    txtGESCHLECHT.Text = cDB.tPNGESCHLECHT

                    ' Only "0" and "1" set the married box; any other value leaves the box as it
                    ' was.
                    Select Case cDB.tPNFAMSTA.ToString
                        Case "0" : chkHEIRAT.Checked = False
                        Case "1" : chkHEIRAT.Checked = True
                    End Select

                    ' For strings, = Nothing is also True for an empty string, so both null and ""
                    ' fall back to the default here and in the similar checks below.
                    If cDB.tPNNAT = Nothing Then
                        txtNATKURZ.Text = "DE"
                    Else
                        txtNATKURZ.Text = cDB.tPNNAT
                    End If

                    If cDB.tPNBEMERKUNG = Nothing Then
                        txtBEMERKUNG.Text = ""
                    Else
                        txtBEMERKUNG.Text = cDB.tPNBEMERKUNG
                    End If


                    ' Both values are stored as minutes and turned into display text by
                    ' funMinutesToTime.
                    txtWOAZ.Text = funMinutesToTime(cDB.tPNWOAZ, 2)
                    txtZWURL.Text = funMinutesToTime(cDB.tPNZWURL, 2)
                    If cDB.tPNFLEX Then
                        chkFLEX.Checked = True
                    Else
                        chkFLEX.Checked = False
                    End If

                    ' The monthly maximum is derived from the weekly figure read back from the
                    ' text box, multiplied by 4.333; for example, 2400 weekly minutes give
                    ' 10399.2, which funRUNDEN rounds to zero places.
                    Dim MONATSMINUTEN As Integer = funTimeToMinutes(txtWOAZ.Text)
                    Dim MONATSWOCHEN As Double = funRUNDEN(MONATSMINUTEN * 4.333, 0) 'je 30,33 Tage
                    ' Assigning the Double back to the Integer converts implicitly; the rounding
                    ' above has already made the value whole.
                    MONATSMINUTEN = MONATSWOCHEN
                    txtMAXAZMO.Text = funMinutesToTime(MONATSMINUTEN, 3)

                    ' Zero working days per week is treated as unset and shown as 5.
                    If cDB.tPNARBTAG = 0 Then
                        txtARBTAG.Text = "5"
                    Else
                        txtARBTAG.Text = cDB.tPNARBTAG.ToString
                    End If

                    If cDB.tPNURLTAGE = 0 Then
                        txtURLTAGE.Text = "0"
                    Else
                        txtURLTAGE.Text = cDB.tPNURLTAGE
                    End If

                    If cDB.tPNRESTURL = 0 Then
                        txtRESTURL.Text = "0"
                    Else
                        txtRESTURL.Text = cDB.tPNRESTURL
                    End If

                    ' tPNURLANF holds its digits in year, month, day order, so YYYYMMDD is
                    ' rearranged into DD.MM.YYYY; a value of 0 shows an empty box.
                    If cDB.tPNURLANF = 0 Then
                        txtURLANF.Text = ""
                    Else
                        txtURLANF.Text = Microsoft.VisualBasic.Right(cDB.tPNURLANF, 2) & "." & Microsoft.VisualBasic.Mid(cDB.tPNURLANF, 5, 2) & "." & Microsoft.VisualBasic.Left(cDB.tPNURLANF, 4)
                    End If

                    ' Zeitkontosaldo berechnen
                    Dim intZKSALDO As Integer = cDB.tPNZKSALDO
                    ' The balance start is read from tPNZKABDAT, with the first four characters as
                    ' the year and the next two as the month; without a start (0) both are 0.
                    Dim intAUSAB As Integer = Val(Strings.Left(cDB.tPNZKABDAT.ToString, 4))
                    Dim intMONAB As Integer = Val(Mid(cDB.tPNZKABDAT.ToString, 5, 2))
                    Dim intAKTMON As Integer = Today.Month
                    Dim intAKTYEA As Integer = Today.Year

                    ' If the start lies in an earlier year, every month of the current year from
                    ' January is deducted. For example, start month 3 of this year with today in
                    ' May subtracts tPNUEAUS03 to tPNUEAUS05, while a start month after the
                    ' current month subtracts nothing.
                    If intAUSAB < intAKTYEA Then intMONAB = 1
                    ' Each month's payout goes through funDezToMinute before it is subtracted from
                    ' the stored balance in minutes.
                    For intMON As Integer = intMONAB To intAKTMON
                        Select Case intMON
                            Case 1 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS01)
                            Case 2 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS02)
                            Case 3 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS03)
                            Case 4 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS04)
                            Case 5 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS05)
                            Case 6 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS06)
                            Case 7 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS07)
                            Case 8 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS08)
                            Case 9 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS09)
                            Case 10 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS10)
                            Case 11 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS11)
                            Case 12 : intZKSALDO = intZKSALDO - funDezToMinute(cDB.tPNUEAUS12)
                        End Select
                    Next

                    ' The balance is shown whether or not the time-account flag below is set.
                    txtZKSALDO.Text = funMinutesToTime(intZKSALDO, 4)
                    intZKAUSZ = cDB.tPNZKSALDO - intZKSALDO

                    ' With the account switched off, txtZKABDAT and txtZKANF are not written and
                    ' keep their previous text.
                    If cDB.tPNZKTO Then
                        chkZKKTO.Checked = True
                        txtZKABDAT.Text = cDB.tPNZKABDAT
                        txtZKANF.Text = funMinutesToTime(cDB.tPNZKANF, 4)
                    Else
                        chkZKKTO.Checked = False
                    End If

                    ' Each of the three EIN and AUS values shows as an empty box when it is null
                    ' or empty.
                    If cDB.tPNEIN1 = Nothing Then
                        txtEIN1.Text = ""
                    Else
                        txtEIN1.Text = cDB.tPNEIN1
                    End If

                    If cDB.tPNEIN2 = Nothing Then
                        txtEIN2.Text = ""
                    Else
                        txtEIN2.Text = cDB.tPNEIN2
                    End If

                    If cDB.tPNEIN3 = Nothing Then
                        txtEIN3.Text = ""
                    Else
                        txtEIN3.Text = cDB.tPNEIN3
                    End If

                    If cDB.tPNAUS1 = Nothing Then
                        txtAUS1.Text = ""
                    Else
                        txtAUS1.Text = cDB.tPNAUS1
                    End If

                    If cDB.tPNAUS2 = Nothing Then
                        txtAUS2.Text = ""
                    Else
                        txtAUS2.Text = cDB.tPNAUS2
                    End If

                    If cDB.tPNAUS3 = Nothing Then
                        txtAUS3.Text = ""
                    Else
                        txtAUS3.Text = cDB.tPNAUS3
                    End If

                    ' The photo is loaded only when the path is non-empty and the file exists;
                    ' otherwise both path and picture are cleared. Image.FromFile keeps the file
                    ' open for as long as the image is in use.
                    If cDB.tPNPICPATH <> "" Then
                        If System.IO.File.Exists(cDB.tPNPICPATH) Then
                            txtPICPATH.Text = cDB.tPNPICPATH
                            img = Image.FromFile(cDB.tPNPICPATH)
                            pbxBILD.Image = img
                        Else
                            txtPICPATH.Text = ""
                            pbxBILD.Image = Nothing
                        End If
                    Else
                        txtPICPATH.Text = ""
                        pbxBILD.Image = Nothing
                    End If

                    txtZMNR.Text = cDB.tPNZMNR

                    ' A zero colour puts a default number in the text box, but the preview label
                    ' is still coloured from the stored value itself.
                    If cDB.tPNFARBE = 0 Then
                        txtFARBE.Text = "-16777216"
                    Else
                        txtFARBE.Text = cDB.tPNFARBE
                    End If
                    lblFARBE_ANZ.BackColor = Color.FromArgb(cDB.tPNFARBE)
                    ' A stored value of -1 gives the preview label a single border.
                    If CInt(cDB.tPNFARBE) = -1 Then
                        lblFARBE_ANZ.BorderStyle = BorderStyle.FixedSingle
                    End If

                    ' The font colour follows the same scheme as the background colour: zero shows
                    ' -1 in the box, the preview uses the stored value, and -1 adds a border.
                    If cDB.tPNFONT = 0 Then
                        txtFONT.Text = "-1"
                    Else
                        txtFONT.Text = cDB.tPNFONT
                    End If
                    lblFONT_ANZ.BackColor = Color.FromArgb(cDB.tPNFONT)
                    If CInt(cDB.tPNFONT) = -1 Then
                        lblFONT_ANZ.BorderStyle = BorderStyle.FixedSingle
                    End If

                Else
                    ' When no record is found for the number, these controls are reset and the
                    ' employee defaults to active; controls not listed here keep whatever they
                    ' showed before.
                    txtNR.Text = ""
                    chkAKTIV.Checked = True
                    txtANREDE.Text = ""
                    txtTITEL.Text = ""
                    txtNACH.Text = ""
                    txtVOR.Text = ""
                    txtZUSATZ.Text = ""
                    txtSTRASSE.Text = ""
                    txtPLZ.Text = ""
                    txtORT.Text = ""
                    txtLAND.Text = ""
                    txtTELEFON.Text = ""
                    txtMOBIL.Text = ""
                    txtEMAIL.Text = ""
                    txtABNR.Text = ""
                    txtABTL.Text = ""
                    txtKSNR.Text = ""
                    txtKST.Text = ""
                    txtABTLTEL.Text = ""
                    txtABTLPOS.Text = ""
                    txtGEBURT.Text = ""
                    txtGEBORT.Text = ""

                    txtGESCHLECHT.Text = ""

                    txtURLTAGE.Text = ""
                    txtURLANF.Text = ""
                    txtEIN1.Text = ""
                    txtAUS1.Text = ""
                    txtEIN2.Text = ""
                    txtAUS2.Text = ""
                    txtEIN3.Text = ""
                    txtAUS3.Text = ""
                    txtZMNR.Text = ""
                    txtZMTEXT.Text = ""
                    txtPICPATH.Text = ""
                End If
            End If
            ' Runs whether or not tPN_OPEN succeeded.
            cDB.tPN_CLOSE()

            bolAEND = False
            bolANZEIGEN = False

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf &
            "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf &
            "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            ' Message 2 of object 20170 reports display errors, with the plain error box as the
            ' fallback.
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Fehler beim Anzeigen Personaldaten: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Keystrokes that do not match reNUMDEZ are marked handled and never reach the box; the Char
    ''' converts implicitly to a one-character string for IsMatch.
    ''' </summary>
    Private Sub txtURLTAGE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtURLTAGE.KeyPress
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

End Class
