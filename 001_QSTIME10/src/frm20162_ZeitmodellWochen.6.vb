Imports QSTIME10.modDeclaratives
Partial Public Class frm20162_ZeitmodellWochen
    Inherits Form

    ''' <summary>
    ''' Writes the seven day rows of one weekly working-time model from the form's per-day controls
    ''' into the day table, one weekday at a time. For each day it sets the model number and day on
    ''' the shared cDB object, looks the row up, checks the create or change right, fills the row,
    ''' and calls tZT_UPDATE before moving to the next day, so each day is written on its own. Any
    ''' stop part-way through, whether a denied right, a failed lookup or an exception, keeps the
    ''' days already updated and closes the table. Only a run through all seven days clears
    ''' bolPc20162, shows LBL99 and starts Timer1.
    ''' </summary>
    Private Sub subSAVE()

        ' Every exception from the lookup, the conversions or the update lands in the Catch below.
        ' The loop does not resume, so the day that failed and every later day are not written.
        Try
            ' If tZT_OPEN returns False, the method does nothing: no row is touched, no flag
            ' changes and no message is shown.
            If cDB.tZT_OPEN = True Then
                'für jeden Tag
                intTAG = 1
                ' intTAG counts from 1 to 7. It is both the ZTTAG key value for the lookup and the
                ' Select Case selector that picks the controls for that day.
                While intTAG <= 7

                    ' Both key values must be set before tZT_FIND, which reads them from the same
                    ' cDB object on the next call.
                    cDB.tZTZMLFD = cDB.tZMLFDNR
                    cDB.tZTTAG = intTAG

                    'Datensätze in Tabelle ZEITMODELLTAGE
                    If cDB.tZT_FIND = True Then

                        ' A successful find that leaves drZT as Nothing means this day has no
                        ' record yet for the model, so a row must be created. Otherwise drZT is
                        ' the existing row, and it is changed in place.
                        If cDB.drZT Is Nothing Then
                            ' Creating a row needs tACNEU. Without it the method leaves at once,
                            ' even when earlier days of the same run were already updated.
                            If cDB.tACNEU = False Then
                                ' The plain MessageBox is a fallback, shown only when showMesForm
                                ' returns False.
                                If cMES.showMesForm(100, 4, "DE") = False Then
                                    strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                    MessageBox.Show(strPcERRTXT)
                                End If
                                ' Before leaving, the table is closed, and bolPc20162 keeps its
                                ' current value.
                                cDB.tZT_CLOSE()
                                Exit Sub
                            End If
                            ' The new row is added to dtZT straight away with zero window and
                            ' core-time values. It is then filled through the same drZT reference
                            ' that an existing row would use.
                            cDB.drZT = cDB.dtZT.NewRow
                            ' ZTZMLFD and ZTTAG come from the same values used for the lookup, so
                            ' the new row carries the key that tZT_FIND searched for.
                            cDB.drZT("ZTZMLFD") = cDB.tZMLFDNR
                            cDB.drZT("ZTTAG") = intTAG
                            ' The day cases below never set ZTANF or ZTEND, so a newly created row
                            ' keeps 0 in both. The other four zeroed columns are overwritten by
                            ' the day's input.
                            cDB.drZT("ZTANF") = 0
                            cDB.drZT("ZTEND") = 0
                            cDB.drZT("ZTAANF") = 0
                            cDB.drZT("ZTAEND") = 0
                            cDB.drZT("ZTKARANF") = 0
                            cDB.drZT("ZTKAREND") = 0
                            cDB.dtZT.Rows.Add(cDB.drZT)
                        Else
                            ' Changing an existing row needs tACAEN. If it is denied on, for
                            ' example, day 4, days 1 to 3 are already written by tZT_UPDATE and
                            ' days 4 to 7 stay unchanged.
                            If cDB.tACAEN = False Then
                                If cMES.showMesForm(100, 2, "DE") = False Then
                                    strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                    MessageBox.Show(strPcERRTXT)
                                End If
                                ' As with the create check, the table is closed before leaving.
                                cDB.tZT_CLOSE()
                                Exit Sub
                            End If
                        End If

                        'Daten
                        Select Case intTAG
                            ' Each case writes the same columns from the controls numbered after
                            ' the day: txt1… and cbx1… feed day 1, and txt7… and cbx7… feed day 7.
                            ' A column that is added must be handled in all seven cases.
                            Case 1
                                ' ZTAZ is converted with tZT_KONVSD, while the window and break
                                ' times use tZT_KONVSI.
                                cDB.drZT("ZTAZ") = cDB.tZT_KONVSD(txt1TAZ.Text)
                                ' ZTAANF and ZTAEND hold the attendance window. On a new row they
                                ' replace the 0 set at creation.
                                cDB.drZT("ZTAANF") = cDB.tZT_KONVSI(txt1ANF.Text)
                                cDB.drZT("ZTAEND") = cDB.tZT_KONVSI(txt1END.Text)
                                If txt1KZA.Text = "" Or Not IsNumeric(txt1KZA.Text) = True Then
                                    cDB.drZT("ZTKARANF") = 0
                                Else
                                    cDB.drZT("ZTKARANF") = CInt(txt1KZA.Text)
                                End If
                                If txt1KZA.Text = "" Then
                                    cDB.drZT("ZTKARANF") = 0
                                Else
                                    cDB.drZT("ZTKARANF") = CInt(txt1KZA.Text)
                                End If
                                ' For the core-time end, an empty box stores 0 and any other text
                                ' goes through CInt. "15" stores 15, while text CInt cannot
                                ' convert, such as "abc", throws and ends the save in the Catch.
                                If txt1KZE.Text = "" Then
                                    cDB.drZT("ZTKAREND") = 0
                                Else
                                    cDB.drZT("ZTKAREND") = CInt(txt1KZE.Text)
                                End If


                                ' Each of the three breaks takes its type from a combo box. An
                                ' empty text stores 0, any other text is converted with CInt, and
                                ' then the break's start, end and total follow through tZT_KONVSI.
                                If cbx1P1TYP.Text = "" Then
                                    cDB.drZT("ZTP1TYP") = 0
                                Else
                                    cDB.drZT("ZTP1TYP") = CInt(cbx1P1TYP.Text)
                                End If
                                ' Start, end and total are converted separately. ZTP1GES comes
                                ' from its own box and is not computed here from ZTP1ANF and
                                ' ZTP1END.
                                cDB.drZT("ZTP1ANF") = cDB.tZT_KONVSI(txt1P1ANF.Text)
                                cDB.drZT("ZTP1END") = cDB.tZT_KONVSI(txt1P1END.Text)
                                cDB.drZT("ZTP1GES") = cDB.tZT_KONVSI(txt1P1GES.Text)

                                ' The second and third breaks use the same pattern as the first,
                                ' so a break with an empty combo text is stored with type 0 and
                                ' whatever its time boxes convert to.
                                If cbx1P2TYP.Text = "" Then
                                    cDB.drZT("ZTP2TYP") = 0
                                Else
                                    cDB.drZT("ZTP2TYP") = CInt(cbx1P2TYP.Text)
                                End If
                                cDB.drZT("ZTP2ANF") = cDB.tZT_KONVSI(txt1P2ANF.Text)
                                cDB.drZT("ZTP2END") = cDB.tZT_KONVSI(txt1P2END.Text)
                                cDB.drZT("ZTP2GES") = cDB.tZT_KONVSI(txt1P2GES.Text)

                                If cbx1P3TYP.Text = "" Then
                                    cDB.drZT("ZTP3TYP") = 0
                                Else
                                    cDB.drZT("ZTP3TYP") = CInt(cbx1P3TYP.Text)
                                End If
                                cDB.drZT("ZTP3ANF") = cDB.tZT_KONVSI(txt1P3ANF.Text)
                                cDB.drZT("ZTP3END") = cDB.tZT_KONVSI(txt1P3END.Text)
                                cDB.drZT("ZTP3GES") = cDB.tZT_KONVSI(txt1P3GES.Text)

                            ' Day 2 writes the same columns as day 1. Empty core-time boxes store
                            ' 0, and any other text goes through CInt.
                            Case 2
                                cDB.drZT("ZTAZ") = cDB.tZT_KONVSD(txt2TAZ.Text)
                                cDB.drZT("ZTAANF") = cDB.tZT_KONVSI(txt2ANF.Text)
                                cDB.drZT("ZTAEND") = cDB.tZT_KONVSI(txt2END.Text)
                                ' For example, an empty txt2KZA and a txt2KZE of "30" store
                                ' ZTKARANF 0 and ZTKAREND 30.
                                If txt2KZA.Text = "" Then
                                    cDB.drZT("ZTKARANF") = 0
                                Else
                                    cDB.drZT("ZTKARANF") = CInt(txt2KZA.Text)
                                End If
                                If txt2KZE.Text = "" Then
                                    cDB.drZT("ZTKAREND") = 0
                                Else
                                    cDB.drZT("ZTKAREND") = CInt(txt2KZE.Text)
                                End If

                                ' The break type is taken from the combo's Text, not its selected
                                ' index, so the displayed text itself must be a whole number for
                                ' CInt to succeed.
                                If cbx2P1TYP.Text = "" Then
                                    cDB.drZT("ZTP1TYP") = 0
                                Else
                                    cDB.drZT("ZTP1TYP") = CInt(cbx2P1TYP.Text)
                                End If
                                cDB.drZT("ZTP1ANF") = cDB.tZT_KONVSI(txt2P1ANF.Text)
                                cDB.drZT("ZTP1END") = cDB.tZT_KONVSI(txt2P1END.Text)
                                cDB.drZT("ZTP1GES") = cDB.tZT_KONVSI(txt2P1GES.Text)

                                If cbx2P2TYP.Text = "" Then
                                    cDB.drZT("ZTP2TYP") = 0
                                Else
                                    cDB.drZT("ZTP2TYP") = CInt(cbx2P2TYP.Text)
                                End If
                                cDB.drZT("ZTP2ANF") = cDB.tZT_KONVSI(txt2P2ANF.Text)
                                cDB.drZT("ZTP2END") = cDB.tZT_KONVSI(txt2P2END.Text)
                                cDB.drZT("ZTP2GES") = cDB.tZT_KONVSI(txt2P2GES.Text)

                                If cbx2P3TYP.Text = "" Then
                                    cDB.drZT("ZTP3TYP") = 0
                                Else
                                    cDB.drZT("ZTP3TYP") = CInt(cbx2P3TYP.Text)
                                End If
                                cDB.drZT("ZTP3ANF") = cDB.tZT_KONVSI(txt2P3ANF.Text)
                                cDB.drZT("ZTP3END") = cDB.tZT_KONVSI(txt2P3END.Text)
                                cDB.drZT("ZTP3GES") = cDB.tZT_KONVSI(txt2P3GES.Text)

                            ' Day 3 uses the txt3… and cbx3… controls, with the same
                            ' empty-means-zero rule for core time and break types.
                            Case 3
                                cDB.drZT("ZTAZ") = cDB.tZT_KONVSD(txt3TAZ.Text)
                                cDB.drZT("ZTAANF") = cDB.tZT_KONVSI(txt3ANF.Text)
                                cDB.drZT("ZTAEND") = cDB.tZT_KONVSI(txt3END.Text)
                                If txt3KZA.Text = "" Then
                                    cDB.drZT("ZTKARANF") = 0
                                Else
                                    cDB.drZT("ZTKARANF") = CInt(txt3KZA.Text)
                                End If
                                If txt3KZE.Text = "" Then
                                    cDB.drZT("ZTKAREND") = 0
                                Else
                                    cDB.drZT("ZTKAREND") = CInt(txt3KZE.Text)
                                End If

                                If cbx3P1TYP.Text = "" Then
                                    cDB.drZT("ZTP1TYP") = 0
                                Else
                                    cDB.drZT("ZTP1TYP") = CInt(cbx3P1TYP.Text)
                                End If
                                cDB.drZT("ZTP1ANF") = cDB.tZT_KONVSI(txt3P1ANF.Text)
                                cDB.drZT("ZTP1END") = cDB.tZT_KONVSI(txt3P1END.Text)
                                cDB.drZT("ZTP1GES") = cDB.tZT_KONVSI(txt3P1GES.Text)

                                If cbx3P2TYP.Text = "" Then
                                    cDB.drZT("ZTP2TYP") = 0
                                Else
                                    cDB.drZT("ZTP2TYP") = CInt(cbx3P2TYP.Text)
                                End If
                                cDB.drZT("ZTP2ANF") = cDB.tZT_KONVSI(txt3P2ANF.Text)
                                cDB.drZT("ZTP2END") = cDB.tZT_KONVSI(txt3P2END.Text)
                                cDB.drZT("ZTP2GES") = cDB.tZT_KONVSI(txt3P2GES.Text)

                                If cbx3P3TYP.Text = "" Then
                                    cDB.drZT("ZTP3TYP") = 0
                                Else
                                    cDB.drZT("ZTP3TYP") = CInt(cbx3P3TYP.Text)
                                End If
                                cDB.drZT("ZTP3ANF") = cDB.tZT_KONVSI(txt3P3ANF.Text)
                                cDB.drZT("ZTP3END") = cDB.tZT_KONVSI(txt3P3END.Text)
                                cDB.drZT("ZTP3GES") = cDB.tZT_KONVSI(txt3P3GES.Text)

                            ' Day 4 uses the txt4… and cbx4… controls.
                            Case 4
                                cDB.drZT("ZTAZ") = cDB.tZT_KONVSD(txt4TAZ.Text)
                                cDB.drZT("ZTAANF") = cDB.tZT_KONVSI(txt4ANF.Text)
                                cDB.drZT("ZTAEND") = cDB.tZT_KONVSI(txt4END.Text)
                                If txt4KZA.Text = "" Then
                                    cDB.drZT("ZTKARANF") = 0
                                Else
                                    cDB.drZT("ZTKARANF") = CInt(txt4KZA.Text)
                                End If
                                If txt4KZE.Text = "" Then
                                    cDB.drZT("ZTKAREND") = 0
                                Else
                                    cDB.drZT("ZTKAREND") = CInt(txt4KZE.Text)
                                End If

                                If cbx4P1TYP.Text = "" Then
                                    cDB.drZT("ZTP1TYP") = 0
                                Else
                                    cDB.drZT("ZTP1TYP") = CInt(cbx4P1TYP.Text)
                                End If
                                cDB.drZT("ZTP1ANF") = cDB.tZT_KONVSI(txt4P1ANF.Text)
                                cDB.drZT("ZTP1END") = cDB.tZT_KONVSI(txt4P1END.Text)
                                cDB.drZT("ZTP1GES") = cDB.tZT_KONVSI(txt4P1GES.Text)

                                If cbx4P2TYP.Text = "" Then
                                    cDB.drZT("ZTP2TYP") = 0
                                Else
                                    cDB.drZT("ZTP2TYP") = CInt(cbx4P2TYP.Text)
                                End If
                                cDB.drZT("ZTP2ANF") = cDB.tZT_KONVSI(txt4P2ANF.Text)
                                cDB.drZT("ZTP2END") = cDB.tZT_KONVSI(txt4P2END.Text)
                                cDB.drZT("ZTP2GES") = cDB.tZT_KONVSI(txt4P2GES.Text)

                                If cbx4P3TYP.Text = "" Then
                                    cDB.drZT("ZTP3TYP") = 0
                                Else
                                    cDB.drZT("ZTP3TYP") = CInt(cbx4P3TYP.Text)
                                End If
                                cDB.drZT("ZTP3ANF") = cDB.tZT_KONVSI(txt4P3ANF.Text)
                                cDB.drZT("ZTP3END") = cDB.tZT_KONVSI(txt4P3END.Text)
                                cDB.drZT("ZTP3GES") = cDB.tZT_KONVSI(txt4P3GES.Text)


                            ' Day 5 uses the txt5… and cbx5… controls.
                            Case 5
                                cDB.drZT("ZTAZ") = cDB.tZT_KONVSD(txt5TAZ.Text)
                                cDB.drZT("ZTAANF") = cDB.tZT_KONVSI(txt5ANF.Text)
                                cDB.drZT("ZTAEND") = cDB.tZT_KONVSI(txt5END.Text)
                                If txt5KZA.Text = "" Then
                                    cDB.drZT("ZTKARANF") = 0
                                Else
                                    cDB.drZT("ZTKARANF") = CInt(txt5KZA.Text)
                                End If
                                If txt5KZE.Text = "" Then
                                    cDB.drZT("ZTKAREND") = 0
                                Else
                                    cDB.drZT("ZTKAREND") = CInt(txt5KZE.Text)
                                End If

                                If cbx5P1TYP.Text = "" Then
                                    cDB.drZT("ZTP1TYP") = 0
                                Else
                                    cDB.drZT("ZTP1TYP") = CInt(cbx5P1TYP.Text)
                                End If
                                cDB.drZT("ZTP1ANF") = cDB.tZT_KONVSI(txt5P1ANF.Text)
                                cDB.drZT("ZTP1END") = cDB.tZT_KONVSI(txt5P1END.Text)
                                cDB.drZT("ZTP1GES") = cDB.tZT_KONVSI(txt5P1GES.Text)

                                If cbx5P2TYP.Text = "" Then
                                    cDB.drZT("ZTP2TYP") = 0
                                Else
                                    cDB.drZT("ZTP2TYP") = CInt(cbx5P2TYP.Text)
                                End If
                                cDB.drZT("ZTP2ANF") = cDB.tZT_KONVSI(txt5P2ANF.Text)
                                cDB.drZT("ZTP2END") = cDB.tZT_KONVSI(txt5P2END.Text)
                                cDB.drZT("ZTP2GES") = cDB.tZT_KONVSI(txt5P2GES.Text)

                                If cbx5P3TYP.Text = "" Then
                                    cDB.drZT("ZTP3TYP") = 0
                                Else
                                    cDB.drZT("ZTP3TYP") = CInt(cbx5P3TYP.Text)
                                End If
                                cDB.drZT("ZTP3ANF") = cDB.tZT_KONVSI(txt5P3ANF.Text)
                                cDB.drZT("ZTP3END") = cDB.tZT_KONVSI(txt5P3END.Text)
                                cDB.drZT("ZTP3GES") = cDB.tZT_KONVSI(txt5P3GES.Text)

                            ' Day 6 uses the txt6… and cbx6… controls.
                            Case 6
                                cDB.drZT("ZTAZ") = cDB.tZT_KONVSD(txt6TAZ.Text)
                                cDB.drZT("ZTAANF") = cDB.tZT_KONVSI(txt6ANF.Text)
                                cDB.drZT("ZTAEND") = cDB.tZT_KONVSI(txt6END.Text)
                                If txt6KZA.Text = "" Then
                                    cDB.drZT("ZTKARANF") = 0
                                Else
                                    cDB.drZT("ZTKARANF") = CInt(txt6KZA.Text)
                                End If
                                If txt6KZE.Text = "" Then
                                    cDB.drZT("ZTKAREND") = 0
                                Else
                                    cDB.drZT("ZTKAREND") = CInt(txt6KZE.Text)
                                End If

                                If cbx6P1TYP.Text = "" Then
                                    cDB.drZT("ZTP1TYP") = 0
                                Else
                                    cDB.drZT("ZTP1TYP") = CInt(cbx6P1TYP.Text)
                                End If
                                cDB.drZT("ZTP1ANF") = cDB.tZT_KONVSI(txt6P1ANF.Text)
                                cDB.drZT("ZTP1END") = cDB.tZT_KONVSI(txt6P1END.Text)
                                cDB.drZT("ZTP1GES") = cDB.tZT_KONVSI(txt6P1GES.Text)

                                If cbx6P2TYP.Text = "" Then
                                    cDB.drZT("ZTP2TYP") = 0
                                Else
                                    cDB.drZT("ZTP2TYP") = CInt(cbx6P2TYP.Text)
                                End If
                                cDB.drZT("ZTP2ANF") = cDB.tZT_KONVSI(txt6P2ANF.Text)
                                cDB.drZT("ZTP2END") = cDB.tZT_KONVSI(txt6P2END.Text)
                                cDB.drZT("ZTP2GES") = cDB.tZT_KONVSI(txt6P2GES.Text)

                                If cbx6P3TYP.Text = "" Then
                                    cDB.drZT("ZTP3TYP") = 0
                                Else
                                    cDB.drZT("ZTP3TYP") = CInt(cbx6P3TYP.Text)
                                End If
                                cDB.drZT("ZTP3ANF") = cDB.tZT_KONVSI(txt6P3ANF.Text)
                                cDB.drZT("ZTP3END") = cDB.tZT_KONVSI(txt6P3END.Text)
                                cDB.drZT("ZTP3GES") = cDB.tZT_KONVSI(txt6P3GES.Text)
                            ' Day 7 is the last pass. After it, intTAG becomes 8 and the loop
                            ' ends.
                            Case 7
                                cDB.drZT("ZTAZ") = cDB.tZT_KONVSD(txt7TAZ.Text)
                                cDB.drZT("ZTAANF") = cDB.tZT_KONVSI(txt7ANF.Text)
                                cDB.drZT("ZTAEND") = cDB.tZT_KONVSI(txt7END.Text)
                                If txt7KZA.Text = "" Then
                                    cDB.drZT("ZTKARANF") = 0
                                Else
                                    cDB.drZT("ZTKARANF") = CInt(txt7KZA.Text)
                                End If
                                If txt7KZE.Text = "" Then
                                    cDB.drZT("ZTKAREND") = 0
                                Else
                                    cDB.drZT("ZTKAREND") = CInt(txt7KZE.Text)
                                End If

                                If cbx7P1TYP.Text = "" Then
                                    cDB.drZT("ZTP1TYP") = 0
                                Else
                                    cDB.drZT("ZTP1TYP") = CInt(cbx7P1TYP.Text)
                                End If
                                cDB.drZT("ZTP1ANF") = cDB.tZT_KONVSI(txt7P1ANF.Text)
                                cDB.drZT("ZTP1END") = cDB.tZT_KONVSI(txt7P1END.Text)
                                cDB.drZT("ZTP1GES") = cDB.tZT_KONVSI(txt7P1GES.Text)

                                If cbx7P2TYP.Text = "" Then
                                    cDB.drZT("ZTP2TYP") = 0
                                Else
                                    cDB.drZT("ZTP2TYP") = CInt(cbx7P2TYP.Text)
                                End If
                                cDB.drZT("ZTP2ANF") = cDB.tZT_KONVSI(txt7P2ANF.Text)
                                cDB.drZT("ZTP2END") = cDB.tZT_KONVSI(txt7P2END.Text)
                                cDB.drZT("ZTP2GES") = cDB.tZT_KONVSI(txt7P2GES.Text)

                                If cbx7P3TYP.Text = "" Then
                                    cDB.drZT("ZTP3TYP") = 0
                                Else
                                    cDB.drZT("ZTP3TYP") = CInt(cbx7P3TYP.Text)
                                End If
                                cDB.drZT("ZTP3ANF") = cDB.tZT_KONVSI(txt7P3ANF.Text)
                                cDB.drZT("ZTP3END") = cDB.tZT_KONVSI(txt7P3END.Text)
                                cDB.drZT("ZTP3GES") = cDB.tZT_KONVSI(txt7P3GES.Text)

                        End Select
                        ' Writes this day's row before the next day is read, so a later denial,
                        ' failed lookup or exception leaves this day as written.
                        cDB.tZT_UPDATE()
                    Else
                        ' A failed lookup closes the table and releases the command, adapter and
                        ' table, then leaves without clearing bolPc20162 and without any
                        ' message.
                        cDB.tZT_CLOSE()
                        cDB.cmZT.Dispose()
                        cDB.daZT.Dispose()
                        cDB.dtZT.Clear()
                        cDB.dtZT.Dispose()
                        Exit Sub
                    End If

                    ' Moves on to the next day. Without this increment the loop would write the
                    ' same day forever.
                    intTAG += 1
                End While

                'Ende Speichern
                bolPc20162 = False
                ' This path runs only after all seven days were updated. bolPc20162 has just been
                ' cleared, and LBL99 and Timer1 are switched on only here.
                LBL99.Visible = True
                Timer1.Enabled = True

                ' The table is closed first. Then the command and adapter are disposed, and dtZT
                ' is cleared of its rows before it is disposed.
                cDB.tZT_CLOSE()
                cDB.cmZT.Dispose()
                cDB.daZT.Dispose()
                cDB.dtZT.Clear()
                cDB.dtZT.Dispose()
            End If

        Catch ex As Exception
            ' The table is closed before the message is shown.
            cDB.tZT_CLOSE()
            ' Microsoft.VisualBasic.Right keeps only the last 50 characters of the stack trace, so
            ' a long trace is cut from the front.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & ex.Source
            ' As with the permission messages, the error box is a fallback shown only when
            ' showMesForm, called here with lngPcOBJNR, returns False.
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Wochenmodell: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

End Class
