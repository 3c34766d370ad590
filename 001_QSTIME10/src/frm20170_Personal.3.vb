Partial Public Class frm20170_Personal
    Inherits Form

    ''' <summary>
    ''' Validates the required fields in a fixed order and stops at the first gap with one
    ''' numbered subINPERR call, so a form missing both surname and first name raises only code
    ''' 2. Once all checks pass, it loads or creates the employee row keyed by txtNR and copies
    ''' every form field into drPN. Changes to working-time, vacation and time-account values
    ''' are audited through funPROT_DSGVO, and the row is written back with tPN_UPDATE.
    ''' </summary>
    Private Sub subSPEICHERN()
        If txtNACH.Text = "" Then
            subINPERR(2)
        ElseIf txtVOR.Text = "" Then
            subINPERR(3)
        ElseIf txtSTRASSE.Text = "" Then
            subINPERR(4)
        ElseIf txtPLZ.Text = "" Then
            subINPERR(5)
        ElseIf txtORT.Text = "" Then
            subINPERR(6)
        ElseIf txtABNR.Text = "" Then
            subINPERR(7)
        ElseIf txtGESCHLECHT.Text = "" Then
            subINPERR(8)
        ElseIf txtZMNR.Text = "" Then
            subINPERR(9)
        ElseIf txtURLTAGE.Text = "" Then
            subINPERR(10)
        ElseIf Not IsDate(txtGEBURT.Text) Then
            subINPERR(12)
        ElseIf Not IsDate(txtEIN1.Text) Then
            subINPERR(14)
        Else
            Try
                ' tPN_FIND relies on tPNNR to locate the row. VB's And does not short-circuit,
                ' so both tPN_OPEN and tPN_FIND always run before the result is tested.
                modDECLARATIVES.cDB.tPNNR = txtNR.Text
                If modDECLARATIVES.cDB.tPN_OPEN() And modDECLARATIVES.cDB.tPN_FIND() Then
                    ' drPN being Nothing after the find means no record exists for this
                    ' number, so the save becomes a create; otherwise the found row is edited
                    ' in place.
                    If modDECLARATIVES.cDB.drPN Is Nothing Then
                        ' tACNEU gates creation. Without it the method leaves here and nothing
                        ' is written. The plain German message box appears only when
                        ' showMesForm returns False.
                        If Not modDECLARATIVES.cDB.tACNEU Then
                            If Not modDECLARATIVES.cMES.showMesForm(100, 4, "DE") Then
                                modDECLARATIVES.strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                MessageBox.Show(modDECLARATIVES.strPcERRTXT)
                            End If
                            Exit Sub
                        End If
                        ' NewRow only builds a detached row with dtPN's schema. It joins the
                        ' table at the end of this block, once every column has been filled.
                        modDECLARATIVES.cDB.drPN = modDECLARATIVES.cDB.dtPN.NewRow()
                        ' The first two key columns come from the module-level values
                        ' strPcMANR and strPcSTORT, and the number from txtNR. These three are
                        ' set only on creation and are never touched when editing.
                        modDECLARATIVES.cDB.drPN("PNMANR") = modDECLARATIVES.strPcMANR
                        modDECLARATIVES.cDB.drPN("PNSTORT") = modDECLARATIVES.strPcSTORT
                        modDECLARATIVES.cDB.drPN("PNNR") = txtNR.Text
                        ' bolPcNEW is module-level state that outlives this call and later
                        ' decides whether the row must be added to dtPN. For that reason both
                        ' branches set it explicitly.
                        modDECLARATIVES.bolPcNEW = True
                    Else
                        ' tACAEN gates editing an existing row in the same way tACNEU gates
                        ' creation.
                        If Not modDECLARATIVES.cDB.tACAEN Then
                            If Not modDECLARATIVES.cMES.showMesForm(100, 2, "DE") Then
                                modDECLARATIVES.strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                MessageBox.Show(modDECLARATIVES.strPcERRTXT)
                            End If
                            Exit Sub
                        End If
                        modDECLARATIVES.bolPcNEW = False
                    End If

                    ' PNAKTIV and PNFLEX are stored as Booleans, while marital state further
                    ' down is stored as the strings "1" and "0".
                    If chkAKTIV.Checked Then
                        modDECLARATIVES.cDB.drPN("PNAKTIV") = True
                    Else
                        modDECLARATIVES.cDB.drPN("PNAKTIV") = False
                    End If
                    ' Every text field here follows one pattern: non-empty Text is copied,
                    ' otherwise an empty string is stored. These columns therefore never
                    ' receive DBNull from this method.
                    If txtANREDE.Text IsNot DBNull.Value And txtANREDE.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNANREDE") = txtANREDE.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNANREDE") = ""
                    End If
                    If txtTITEL.Text IsNot DBNull.Value And txtTITEL.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNTITEL") = txtTITEL.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNTITEL") = ""
                    End If
                    If txtNACH.Text IsNot DBNull.Value And txtNACH.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNNACH") = txtNACH.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNNACH") = ""
                    End If
                    If txtVOR.Text IsNot DBNull.Value And txtVOR.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNVOR") = txtVOR.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNVOR") = ""
                    End If
                    If txtZUSATZ.Text IsNot DBNull.Value And txtZUSATZ.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNZUSATZ") = txtZUSATZ.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNZUSATZ") = ""
                    End If
                    If txtSTRASSE.Text IsNot DBNull.Value And txtSTRASSE.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNSTRASSE") = txtSTRASSE.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNSTRASSE") = ""
                    End If
                    If txtHAUSNR.Text IsNot DBNull.Value And txtHAUSNR.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNHAUSNR") = txtHAUSNR.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNHAUSNR") = ""
                    End If
                    If txtORT.Text IsNot DBNull.Value And txtORT.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNORT") = txtORT.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNORT") = ""
                    End If
                    If txtPLZ.Text IsNot DBNull.Value And txtPLZ.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNPLZ") = txtPLZ.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNPLZ") = ""
                    End If
                    If txtLAND.Text IsNot DBNull.Value And txtLAND.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNLAND") = txtLAND.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNLAND") = ""
                    End If
                    If txtTELEFON.Text IsNot DBNull.Value And txtTELEFON.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNTELEFON") = txtTELEFON.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNTELEFON") = ""
                    End If
                    If txtMOBIL.Text IsNot DBNull.Value And txtMOBIL.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNMOBIL") = txtMOBIL.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNMOBIL") = ""
                    End If
                    If txtEMAIL.Text IsNot DBNull.Value And txtEMAIL.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNEMAIL") = txtEMAIL.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNEMAIL") = ""
                    End If
                    ' Control and column names differ here: txtKSNR feeds PNKST and txtABNR
                    ' feeds PNABTL.
                    If txtKSNR.Text IsNot DBNull.Value And txtKSNR.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNKST") = txtKSNR.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNKST") = ""
                    End If
                    If txtABNR.Text IsNot DBNull.Value And txtABNR.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNABTL") = txtABNR.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNABTL") = ""
                    End If
                    If txtABTLTEL.Text IsNot DBNull.Value And txtABTLTEL.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNABTLTEL") = txtABTLTEL.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNABTLTEL") = ""
                    End If
                    If txtABTLPOS.Text IsNot DBNull.Value And txtABTLPOS.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNABTLPOS") = txtABTLPOS.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNABTLPOS") = ""
                    End If
                    ' PNGEBURT is assigned the text as entered; it was already required to
                    ' pass IsDate, so the empty-string branch is not reached for it.
                    If txtGEBURT.Text IsNot DBNull.Value And txtGEBURT.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNGEBURT") = txtGEBURT.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNGEBURT") = ""
                    End If
                    If txtGEBORT.Text IsNot DBNull.Value And txtGEBORT.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNGEBORT") = txtGEBORT.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNGEBORT") = ""
                    End If
                    ' Marital state is written as "1" or "0" from the checkbox, with no audit
                    ' entry.
                    modDECLARATIVES.cDB.drPN("PNFAMSTA") = If(chkHEIRAT.Checked, "1", "0")
                    modDECLARATIVES.cDB.drPN("PNGESCHLECHT") = If(txtGESCHLECHT.Text IsNot DBNull.Value And txtGESCHLECHT.Text <> "", txtGESCHLECHT.Text, "")
                    modDECLARATIVES.cDB.drPN("PNNAT") = If(txtNATKURZ.Text IsNot DBNull.Value And txtNATKURZ.Text <> "", txtNATKURZ.Text, "")
                    modDECLARATIVES.cDB.drPN("PNBEMERKUNG") = If(txtBEMERKUNG.Text IsNot DBNull.Value And txtBEMERKUNG.Text <> "", txtBEMERKUNG.Text, "")

                    ' funTimeToMinutes turns the entered weekly time into whole minutes. The
                    ' stored value is compared before it is overwritten so the audit gets both
                    ' old and new values; for example, stored 2400 and an entry converting to
                    ' 2310 logs "2400" and "2310".
                    Dim intMinuten As Integer = modDECLARATIVES.funTimeToMinutes(txtWOAZ.Text)
                    ' A DBNull old value, as on a freshly created row, skips the audit.
                    ' Creating an employee therefore writes no audit entries for this field or
                    ' the others guarded the same way.
                    If modDECLARATIVES.cDB.drPN("PNWOAZ") IsNot DBNull.Value Then
                        If CInt(modDECLARATIVES.cDB.drPN("PNWOAZ")) <> intMinuten Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Wochenarbeitszeit Minuten", modDECLARATIVES.cDB.drPN("PNWOAZ").ToString, intMinuten.ToString, "Änderung Stammdaten")
                    End If
                    ' CObj boxes both branches so the If operator yields Object; the column
                    ' receives either the minutes or 0.
                    modDECLARATIVES.cDB.drPN("PNWOAZ") = If(txtWOAZ.Text IsNot DBNull.Value And txtWOAZ.Text <> "", CObj(intMinuten), CObj(0))

                    ' intMinuten is reused for the second time value, so it must be recomputed
                    ' before the comparison below.
                    intMinuten = modDECLARATIVES.funTimeToMinutes(txtZWURL.Text)
                    If modDECLARATIVES.cDB.drPN("PNZWURL") IsNot DBNull.Value Then
                        If CInt(modDECLARATIVES.cDB.drPN("PNZWURL")) <> intMinuten Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Zeitwert Urlaubstag Minuten", modDECLARATIVES.cDB.drPN("PNZWURL").ToString, intMinuten.ToString, "Änderung Stammdaten")
                    End If
                    modDECLARATIVES.cDB.drPN("PNZWURL") = If(txtZWURL.Text IsNot DBNull.Value And txtZWURL.Text <> "", CObj(intMinuten), CObj(0))

                    If chkFLEX.Checked Then
                        modDECLARATIVES.cDB.drPN("PNFLEX") = True
                    Else
                        modDECLARATIVES.cDB.drPN("PNFLEX") = False
                    End If
                    ' PNARBTAG defaults to 5 when empty. CInt throws on non-numeric text,
                    ' which lands in the Catch before tPN_UPDATE, leaving drPN partly modified
                    ' in memory.
                    modDECLARATIVES.cDB.drPN("PNARBTAG") = If(txtARBTAG.Text IsNot DBNull.Value And txtARBTAG.Text <> "", CInt(txtARBTAG.Text), 5)

                    If modDECLARATIVES.cDB.drPN("PNURLTAGE") IsNot DBNull.Value Then
                        ' The comparison is textual: the stored number's ToString against the
                        ' raw entry. An equal value typed in another form, such as with a
                        ' trailing decimal zero, is still logged as a change.
                        If modDECLARATIVES.cDB.drPN("PNURLTAGE").ToString <> txtURLTAGE.Text Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Anzahl Urlaubstage", modDECLARATIVES.cDB.drPN("PNURLTAGE").ToString, txtURLTAGE.Text, "Änderung Stammdaten")
                    End If
                    ' CDbl allows fractional vacation days; non-numeric text throws into the
                    ' Catch.
                    modDECLARATIVES.cDB.drPN("PNURLTAGE") = If(txtURLTAGE.Text IsNot DBNull.Value And txtURLTAGE.Text <> "", CObj(CDbl(txtURLTAGE.Text)), CObj(0))

                    ' Remaining vacation from the previous year is audited and stored the same
                    ' way as the vacation days, also as a Double.
                    If modDECLARATIVES.cDB.drPN("PNRESTURL") IsNot DBNull.Value Then
                        If modDECLARATIVES.cDB.drPN("PNRESTURL").ToString <> txtRESTURL.Text Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Resturlaub aus Vorjahr", modDECLARATIVES.cDB.drPN("PNRESTURL").ToString, txtRESTURL.Text, "Änderung Stammdaten")
                    End If
                    modDECLARATIVES.cDB.drPN("PNRESTURL") = If(txtRESTURL.Text IsNot DBNull.Value And txtRESTURL.Text <> "", CObj(CDbl(txtRESTURL.Text)), CObj(0))

                    ' PNURLANF holds a number built as year, month, day digits, while the form
                    ' shows day.month.year. The stored value is reformatted before comparing:
                    ' digits 7 and 8 become the day, 5 and 6 the month, and 1 to 4 the year.
                    If modDECLARATIVES.cDB.drPN("PNURLANF") IsNot DBNull.Value Then
                        Dim strDatum As String = modDECLARATIVES.cDB.drPN("PNURLANF").ToString
                        ' The length guard leaves a stored 0 as "0". That never equals an
                        ' entered date, so replacing 0 with a date is always logged.
                        If Len(strDatum) > 1 Then strDatum = Strings.Right(strDatum, 2) & "." & Mid(strDatum, 5, 2) & "." & Strings.Left(strDatum, 4)
                        If strDatum <> txtURLANF.Text Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Beginn Urlaubsanspruch", strDatum, txtURLANF.Text, "Änderung Stammdaten")
                    End If
                    ' Reverses a day.month.year entry into a yyyymmdd Long by taking the last
                    ' four, middle two and first two characters. Text starting with two
                    ' spaces, or empty text, stores 0. CLng throws if those slices are not
                    ' digits.
                    modDECLARATIVES.cDB.drPN("PNURLANF") = If(txtURLANF.Text IsNot DBNull.Value And txtURLANF.Text <> "" And Strings.Left(txtURLANF.Text, 2) <> "  ", CObj(CLng(Strings.Right(txtURLANF.Text, 4) & Mid(txtURLANF.Text, 4, 2) & Strings.Left(txtURLANF.Text, 2))), CObj(0))

                    ' PNZKABDAT is compared as text. The column is written only when the
                    ' time-account box is checked and the entry is neither empty nor "0";
                    ' otherwise the stored value stays untouched.
                    If modDECLARATIVES.cDB.drPN("PNZKABDAT") IsNot DBNull.Value Then
                        If modDECLARATIVES.cDB.drPN("PNZKABDAT").ToString <> txtZKABDAT.Text Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Zeitkonto saldieren ab TT.MM.JJJJ", modDECLARATIVES.cDB.drPN("PNZKABDAT").ToString, txtZKABDAT.Text, "Änderung Stammdaten")
                    End If
                    If chkZKKTO.Checked Then
                        ' Entries at or below 202000 are stored as 0, larger ones as entered.
                        ' CInt throws on non-numeric text.
                        If txtZKABDAT.Text <> "" And txtZKABDAT.Text <> "0" Then modDECLARATIVES.cDB.drPN("PNZKABDAT") = If(CInt(txtZKABDAT.Text) <= 202000, 0, CInt(txtZKABDAT.Text))
                    End If

                    ' The audit records the old and new states as "True" and "False" strings.
                    If modDECLARATIVES.cDB.drPN("PNZKTO") IsNot DBNull.Value Then
                        If CBool(modDECLARATIVES.cDB.drPN("PNZKTO")) <> chkZKKTO.Checked Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Zeitkonto verwalten", CBool(modDECLARATIVES.cDB.drPN("PNZKTO")).ToString, chkZKKTO.Checked.ToString, "Änderung Stammdaten")
                    End If
                    ' CBool of 1 or 0 stores exactly the checkbox state.
                    modDECLARATIVES.cDB.drPN("PNZKTO") = CBool(If(chkZKKTO.Checked, 1, 0))

                    ' The balance is converted with funTimeToMinutes twice for the comparison
                    ' and log, and once more for storing. All three calls see the same text,
                    ' so they agree.
                    If modDECLARATIVES.cDB.drPN("PNZKSALDO") IsNot DBNull.Value Then
                        If CInt(modDECLARATIVES.cDB.drPN("PNZKSALDO")) <> modDECLARATIVES.funTimeToMinutes(txtZKSALDO.Text) + intZKAUSZ Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Saldo Zeitkonto", modDECLARATIVES.cDB.drPN("PNZKSALDO").ToString, (modDECLARATIVES.funTimeToMinutes(txtZKSALDO.Text) + intZKAUSZ).ToString, "Änderung Stammdaten")
                    End If
                    ' An empty entry resets the balance to 0 minutes rather than DBNull.
                    If txtZKSALDO.Text IsNot "" Then
                        modDECLARATIVES.cDB.drPN("PNZKSALDO") = modDECLARATIVES.funTimeToMinutes(txtZKSALDO.Text) + intZKAUSZ
                    Else
                        modDECLARATIVES.cDB.drPN("PNZKSALDO") = 0
                    End If

                    ' The opening balance of the time account follows the same
                    ' audit-then-store pattern as the balance above.
                    If modDECLARATIVES.cDB.drPN("PNZKANF") IsNot DBNull.Value Then
                        If CInt(modDECLARATIVES.cDB.drPN("PNZKANF")) <> modDECLARATIVES.funTimeToMinutes(txtZKANF.Text) Then modDECLARATIVES.cDB.funPROT_DSGVO(0, "Anfangswert Zeitkonto", modDECLARATIVES.cDB.drPN("PNZKANF").ToString, modDECLARATIVES.funTimeToMinutes(txtZKANF.Text).ToString, "Änderung Stammdaten")
                    End If
                    If txtZKANF.Text IsNot "" Then
                        modDECLARATIVES.cDB.drPN("PNZKANF") = modDECLARATIVES.funTimeToMinutes(txtZKANF.Text)
                    Else
                        modDECLARATIVES.cDB.drPN("PNZKANF") = 0
                    End If

                    ' Entry and exit dates become DBNull when empty or when they start with
                    ' two spaces, unlike the text fields, which get empty strings.
                    If txtEIN1.Text IsNot "" And Strings.Left(txtEIN1.Text, 2) <> "  " Then
                        modDECLARATIVES.cDB.drPN("PNEIN1") = txtEIN1.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNEIN1") = DBNull.Value
                    End If
                    ' With no vacation-entitlement start given (stored 0), the first entry
                    ' date is used instead, reversed the same way. That slicing assumes
                    ' txtEIN1 is laid out as dd.mm.yyyy, not just any text IsDate accepted.
                    If CLng(modDECLARATIVES.cDB.drPN("PNURLANF")) = 0 Then modDECLARATIVES.cDB.drPN("PNURLANF") = CLng(Strings.Right(txtEIN1.Text, 4) & Mid(txtEIN1.Text, 4, 2) & Strings.Left(txtEIN1.Text, 2))
                    If txtEIN2.Text IsNot "" And Strings.Left(txtEIN2.Text, 2) <> "  " Then
                        modDECLARATIVES.cDB.drPN("PNEIN2") = txtEIN2.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNEIN2") = DBNull.Value
                    End If
                    If txtEIN3.Text IsNot "" And Strings.Left(txtEIN3.Text, 2) <> "  " Then
                        modDECLARATIVES.cDB.drPN("PNEIN3") = txtEIN3.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNEIN3") = DBNull.Value
                    End If
                    If txtAUS1.Text IsNot "" And Strings.Left(txtAUS1.Text, 2) <> "  " Then
                        modDECLARATIVES.cDB.drPN("PNAUS1") = txtAUS1.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNAUS1") = DBNull.Value
                    End If
                    If txtAUS2.Text IsNot "" And Strings.Left(txtAUS2.Text, 2) <> "  " Then
                        modDECLARATIVES.cDB.drPN("PNAUS2") = txtAUS2.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNAUS2") = DBNull.Value
                    End If
                    If txtAUS3.Text IsNot "" And Strings.Left(txtAUS3.Text, 2) <> "  " Then
                        modDECLARATIVES.cDB.drPN("PNAUS3") = txtAUS3.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNAUS3") = DBNull.Value
                    End If
                    ' txtZMNR is required by the checks above, so in practice the entered
                    ' value is always stored.
                    If txtZMNR.Text IsNot "" And txtZMNR.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNZMNR") = txtZMNR.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNZMNR") = ""
                    End If
                    If txtPICPATH.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNPICPATH") = txtPICPATH.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNPICPATH") = ""
                    End If
                    If txtFARBE.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNFARBE") = txtFARBE.Text
                    Else
                        ' With no colour chosen, a fixed default value is stored; the font
                        ' column below uses the same default.
                        modDECLARATIVES.cDB.drPN("PNFARBE") = "-16777216"
                    End If
                    If txtFONT.Text <> "" Then
                        modDECLARATIVES.cDB.drPN("PNFONT") = txtFONT.Text
                    Else
                        modDECLARATIVES.cDB.drPN("PNFONT") = "-16777216"
                    End If
                    ' Every save, new or edit, stamps the current user from strPcUSER and the
                    ' current time.
                    modDECLARATIVES.cDB.drPN("PNAENDUSR") = modDECLARATIVES.strPcUSER
                    modDECLARATIVES.cDB.drPN("PNAENDDAT") = Now
                    ' The new row joins dtPN only now, after all columns are set, so the
                    ' update sees it as added. An edited row is already part of the table.
                    If modDECLARATIVES.bolPcNEW Then modDECLARATIVES.cDB.dtPN.Rows.Add(modDECLARATIVES.cDB.drPN)
                End If
                ' On success lbl99 is shown and Timer1 is enabled; on failure neither happens,
                ' and no message is shown from here.
                If modDECLARATIVES.cDB.tPN_UPDATE() Then
                    lbl99.Visible = True
                    Timer1.Enabled = True
                End If
                ' bolAEND is cleared whether or not tPN_UPDATE succeeded, so the
                ' form then counts as unchanged.
                bolAEND = False
                ' Focus returns to the employee number so the next record can be entered.
                txtNR.Focus()
            Catch ex As Exception
                ' The error text combines the exception message with the last 50 characters of
                ' its stack trace.
                modDECLARATIVES.strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & ex.Source
                ' showMesForm is tried first with the module object number lngPcOBJNR; the
                ' MessageBox only appears when it returns False.
                If Not modDECLARATIVES.cMES.showMesForm(modDECLARATIVES.lngPcOBJNR, 4, "DE") Then
                    modDECLARATIVES.strPcERRTXT = "Fehler beim Speichern Personaldaten: " & modDECLARATIVES.strPcERRMES
                    MessageBox.Show(modDECLARATIVES.strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End If
            Finally
                modDECLARATIVES.cDB.tPN_CLOSE()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if attached elsewhere with
    ''' AddHandler. The same holds for cbxKST and cbxABTL.
    ''' </summary>
    Private Sub cbxANREDE_TextChanged(sender As Object, e As EventArgs)
        bolAEND = True
    End Sub

    ''' <summary>
    ''' Each TextChanged handler sets the shared bolAEND flag, which only subSPEICHERN clears,
    ''' so any edit marks the form as changed.
    ''' </summary>
    Private Sub txtTITEL_TextChanged(sender As Object, e As EventArgs) Handles txtTITEL.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtNACH_TextChanged(sender As Object, e As EventArgs) Handles txtNACH.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtVOR_TextChanged(sender As Object, e As EventArgs) Handles txtVOR.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtZUSATZ_TextChanged(sender As Object, e As EventArgs) Handles txtZUSATZ.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtSTRASSE_TextChanged(sender As Object, e As EventArgs) Handles txtSTRASSE.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtHAUSNR_TextChanged(sender As Object, e As EventArgs) Handles txtHAUSNR.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtPLZ_TextChanged(sender As Object, e As EventArgs) Handles txtPLZ.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtORT_TextChanged(sender As Object, e As EventArgs) Handles txtORT.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtLAND_TextChanged(sender As Object, e As EventArgs) Handles txtLAND.TextChanged
        bolAEND = True
    End Sub

    ''' <summary>
    ''' No Handles clause; it takes effect only if wired with AddHandler.
    ''' </summary>
    Private Sub cbxKST_TextChanged(sender As Object, e As EventArgs)
        bolAEND = True
    End Sub

    Private Sub cbxABTL_TextChanged(sender As Object, e As EventArgs)
        bolAEND = True
    End Sub

    Private Sub txtABTLTEL_TextChanged(sender As Object, e As EventArgs) Handles txtABTLTEL.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtABTLPOS_TextChanged(sender As Object, e As EventArgs) Handles txtABTLPOS.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtTELEFON_TextChanged(sender As Object, e As EventArgs) Handles txtTELEFON.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtMOBIL_TextChanged(sender As Object, e As EventArgs) Handles txtMOBIL.TextChanged
        bolAEND = True
    End Sub

    Private Sub txtEMAIL_TextChanged(sender As Object, e As EventArgs) Handles txtEMAIL.TextChanged
        bolAEND = True
    End Sub

    ''' <summary>
    ''' Changing the picture path also counts as an edit, even though no audit entry is written
    ''' for it on save.
    ''' </summary>
    Private Sub txtPICPATH_TextChanged(sender As Object, e As EventArgs) Handles txtPICPATH.TextChanged
        bolAEND = True
    End Sub

    ''' <summary>
    ''' Setting a date field programmatically also raises TextChanged and so marks the form as
    ''' changed.
    ''' </summary>
    Private Sub txtGEBURT_TextChanged(sender As Object, e As EventArgs) Handles txtGEBURT.TextChanged
        bolAEND = True
    End Sub

    ''' <summary>
    ''' Sex is a required field on save, and editing it marks the form as changed like every
    ''' other field.
    ''' </summary>
    Private Sub txtGESCHLECHT_TextChanged(sender As Object, e As EventArgs) Handles txtGESCHLECHT.TextChanged
        bolAEND = True
    End Sub

End Class
