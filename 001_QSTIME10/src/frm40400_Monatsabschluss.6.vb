Partial Public Class frm40400_Monatsabschluss
	Inherits System.Windows.Forms.Form

	Private intWOTAG As Integer
	Private datDATUM As Date

	''' <summary>
	''' bytTAG is the day counter of the subALLETAGE loop and bytMAXTAG its last day, so bytMAXTAG
	''' must be the number of days in intMONAT.
	''' </summary>
	Private bytTAG As Byte
	''' <summary>
	''' Set per day only by subALLETAGE; subFEIERTAGE declares a local bolFREI that hides this
	''' field.
	''' </summary>
	Private bolFREI As Boolean
	Private strDATUM As String


	''' <summary>
	''' Target minutes per weekday, indexed by the Weekday number 1 to 7, so the array must reach
	''' index 7. A zero entry falls back to intPNWOAZ / dblPNARBTAG, and for time-account employees
	''' without flex it marks the day free.
	''' </summary>
	Private intZMSOLLAZ(8) As Integer

	''' <summary>
	''' Adjusts an hours-and-minutes value held as HHMM digits, for example 0800, by iMINUTE minutes
	''' in the direction given by sADDSUB.
	''' </summary>
	Function funDIFFZEIT(ByVal iANFZEIT As Integer, ByVal iMINUTE As Integer, ByVal sADDSUB As String) As Integer

		Select Case sADDSUB

			Case "+"
				' Whole hours are moved first as steps of 100. For example, 0800 plus 130 minutes
				' becomes 1000 with 10 minutes left, and the single-minute loop below then gives
				' 1010.
				While Not (iMINUTE < 60)
					If iMINUTE >= 60 Then
						iANFZEIT = iANFZEIT + 100
						iMINUTE = iMINUTE - 60
					End If
				End While

				While iMINUTE <> 0
					iANFZEIT = iANFZEIT + 1
					If Strings.Right(Format(iANFZEIT, "0000"), 2) = "60" Then
						iANFZEIT = iANFZEIT + 100
						iANFZEIT = iANFZEIT - 60
					End If
					iMINUTE = iMINUTE - 1
				End While

			Case "-"
				While Not (iMINUTE < 60)
					If iMINUTE >= 60 Then
						iANFZEIT = iANFZEIT - 100
						iMINUTE = iMINUTE - 60
					End If
				End While

				While iMINUTE <> 0
					iANFZEIT = iANFZEIT - 1
					If Strings.Right(Format(iANFZEIT, "0000"), 2) > "60" Then iANFZEIT = iANFZEIT - 40
					If Strings.Left(Format(iANFZEIT, "0000"), 2) = "60" Then
						iANFZEIT = iANFZEIT - 100
						iANFZEIT = iANFZEIT - 60
					End If
					iMINUTE = iMINUTE - 1
				End While
		End Select

		' Any sADDSUB other than "+" or "-" returns iANFZEIT unchanged.
		funDIFFZEIT = iANFZEIT

	End Function

	''' <summary>
	''' Totals worked minutes and target minutes over all of the employee's day rows and writes the
	''' totals back onto every row. It needs the rows from subALLETAGE, and holiday hours count only
	''' if subFEIERTAGE has already filled AMARBZEIT.
	''' </summary>
	Private Sub subSUMARBZEIT()

		Dim sSQL As String
		Dim iGESARBMIN As Integer = 0
		Dim iAMAZSOLL As Integer = 0
		Dim iAMDETZSNMIN As Integer = 0

		Using cnPfad As New OleDb.OleDbConnection(strPcCONTMP)

			sSQL = "SELECT ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMARBZEIT, ttmpAnwesendMonat.AMAZSOLL, ttmpAnwesendMonat.AMBEMERK "
			sSQL += "FROM ttmpAnwesendMonat "
			sSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
			Using cmListe As New OleDb.OleDbCommand(sSQL, cnPfad)
				cmListe.Parameters.AddWithValue("@p1", strPNNR)

				cnPfad.Open()

				Dim drListe As OleDb.OleDbDataReader = cmListe.ExecuteReader

				Do While drListe.Read

					' Days with a null or empty AMARBZEIT add nothing. All others are converted to
					' minutes by funTimeToMinutes.
					If drListe.Item("AMARBZEIT") Is DBNull.Value Then
					Else
						If drListe.Item("AMARBZEIT").ToString = "" Then
						Else
							iGESARBMIN = iGESARBMIN + funTimeToMinutes(drListe.Item("AMARBZEIT").ToString)
						End If
					End If

					' For flex employees, days marked "freier Tag" are left out of the target.
					' Otherwise every row's AMAZSOLL counts, including the zeros subALLETAGE
					' stored on free days.
					If bolPNFLEX Then
						If drListe.Item("AMBEMERK").ToString = "freier Tag" Then
						Else
							iAMAZSOLL = iAMAZSOLL + CInt(drListe.Item("AMAZSOLL"))
						End If
					Else
						iAMAZSOLL = iAMAZSOLL + CInt(drListe.Item("AMAZSOLL"))
					End If

				Loop

				cmListe.Dispose()
				cnPfad.Close()
				cnPfad.Dispose()

				Using cnPfadS As New OleDb.OleDbConnection(strPcCONTMP)

					' Each row of the employee gets the same totals: AMGESARB as time text and
					' AMAZBRU as minutes. Flex employees also get AMSUSOLL and AMTXSOLL, which
					' replace the monthly total that subALLETAGE wrote.
					If bolPNFLEX Then
						sSQL = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMGESARB = ?, ttmpAnwesendMonat.AMAZBRU = ?, "
						sSQL += "ttmpAnwesendMonat.AMSUSOLL = ?, ttmpAnwesendMonat.AMTXSOLL = ? "
						sSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
						Using cmUpdate As New OleDb.OleDbCommand(sSQL, cnPfadS)
							With cmUpdate
								.Parameters.AddWithValue("@1", funMinutesToTime(iGESARBMIN, 1))
								.Parameters.AddWithValue("@2", iGESARBMIN)
								.Parameters.AddWithValue("@3", iAMAZSOLL)
								.Parameters.AddWithValue("@4", funMinutesToTime(iAMAZSOLL, 1))
								.Parameters.AddWithValue("@5", strPNNR)
							End With

							cnPfadS.Open()
							cmUpdate.ExecuteNonQuery()
							cnPfadS.Close()
							cnPfadS.Dispose()
						End Using
					Else
						sSQL = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMGESARB = ?, ttmpAnwesendMonat.AMAZBRU = ? "
						sSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
						Using cmUpdate As New OleDb.OleDbCommand(sSQL, cnPfadS)
							With cmUpdate
								.Parameters.AddWithValue("@1", funMinutesToTime(iGESARBMIN, 1))
								.Parameters.AddWithValue("@2", iGESARBMIN)
								.Parameters.AddWithValue("@3", strPNNR)
							End With

							cnPfadS.Open()
							cmUpdate.ExecuteNonQuery()
							cnPfadS.Close()
							cnPfadS.Dispose()
						End Using
					End If


				End Using
			End Using
		End Using

		' The time-account balance is computed only for employees who are both flex and on a time
		' account.
		If bolPNFLEX And bolPNZKTO Then
			Using cnPfad As New OleDb.OleDbConnection(strPcCONTMP)

				sSQL = "SELECT ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMSUSOLL, ttmpAnwesendMonat.AMAZBRU "
				sSQL += "FROM ttmpAnwesendMonat "
				sSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
				Using cmListe As New OleDb.OleDbCommand(sSQL, cnPfad)
					cmListe.Parameters.AddWithValue("@p1", strPNNR)

					cnPfad.Open()

					Dim drListe As OleDb.OleDbDataReader = cmListe.ExecuteReader

					Do While drListe.Read
						' Only the first row is read, because the update above gave every row the
						' same AMSUSOLL and AMAZBRU. For example, a target of 9600 and 9720 worked
						' gives -120.
						iAMDETZSNMIN = CInt(funRUNDEN(CDbl(drListe.Item("AMSUSOLL")) - CDbl(drListe.Item("AMAZBRU")), 0))
						Exit Do
					Loop

					cmListe.Dispose()
					cnPfad.Close()
					cnPfad.Dispose()

					Using cnPfadS As New OleDb.OleDbConnection(strPcCONTMP)

						If bolPNFLEX Then
							sSQL = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMGESZSNMIN = ?, ttmpAnwesendMonat.AMGESZSNTX = ? "
							sSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
							Using cmUpdate As New OleDb.OleDbCommand(sSQL, cnPfadS)
								With cmUpdate
									' New balance = carry-over minus (target minus worked). For
									' example, a carry-over of 120 and a difference of -120 store
									' 240 minutes in AMGESZSNMIN and its time text in AMGESZSNTX.
									.Parameters.AddWithValue("@1", intPNZKVORTRAG - iAMDETZSNMIN)
									.Parameters.AddWithValue("@2", funMinutesToTime(intPNZKVORTRAG - iAMDETZSNMIN, 1))
									.Parameters.AddWithValue("@3", strPNNR)
								End With

								cnPfadS.Open()
								cmUpdate.ExecuteNonQuery()
								cnPfadS.Close()
								cnPfadS.Dispose()
							End Using
						Else
							sSQL = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMGESARB = ?, ttmpAnwesendMonat.AMAZBRU = ? "
							sSQL += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
							Using cmUpdate As New OleDb.OleDbCommand(sSQL, cnPfadS)
								With cmUpdate
									.Parameters.AddWithValue("@1", funMinutesToTime(iGESARBMIN, 1))
									.Parameters.AddWithValue("@2", iGESARBMIN)
									.Parameters.AddWithValue("@3", strPNNR)
								End With

								cnPfadS.Open()
								cmUpdate.ExecuteNonQuery()
								cnPfadS.Close()
								cnPfadS.Dispose()
							End Using
						End If


					End Using
				End Using
			End Using
		End If

	End Sub
	''' <summary>
	''' Writes each public holiday from tblFeiertage onto the matching day row: the holiday name,
	''' type 11, time-account value 0, and as worked time either "00:00" on a day off or that day's
	''' target.
	''' </summary>
	Private Sub subFEIERTAGE()

		Dim sSQL As String

		Dim iZMSOLLAZ As Integer = 0
		Dim bolFREI As Boolean = False

		'	GESETZLICHE FEIERTAGE UEBERNEHMEN

		Using cnPfadFT As New OleDb.OleDbConnection(strPcCONFIL)

			' Holidays are filtered with Like on client and location and by FTDATLNG between
			' lngPcANFDAT and lngPcENDDAT, so only holidays of the processed period are read.
			sSQL = "SELECT FTDATUM, FTBEZ FROM tblFeiertage WHERE ((FTMANR Like ?) And (FTSTORT Like ?) And (FTDATLNG Between ? And ?)) "
			sSQL += "ORDER BY FTLFDNR;"

			Using cmFeiertage As New OleDb.OleDbCommand(sSQL, cnPfadFT)
				With cmFeiertage
					.Parameters.AddWithValue("@p1", strPcMANR)
					.Parameters.AddWithValue("@p2", strPcSTORT)
					.Parameters.AddWithValue("@p3", lngPcANFDAT)
					.Parameters.AddWithValue("@p4", lngPcENDDAT)
				End With

				cnPfadFT.Open()

				Dim drFeiertage As OleDb.OleDbDataReader = cmFeiertage.ExecuteReader

				Do While drFeiertage.Read


					' A separate connection to the temporary table is opened for each holiday
					' while the holiday reader stays open on its own connection.
					Using cnPfadS As New OleDb.OleDbConnection(strPcCONTMP)

						If bolPNZKTO Then
							datDATUM = drFeiertage.Item("FTDATUM")
							' Weekday with FirstDayOfWeek.System counts from the system's first
							' weekday, so 1 means Monday only when the system week starts on
							' Monday.
							intWOTAG = Weekday(datDATUM, FirstDayOfWeek.System)
							bolFREI = False

							'	NUR AN FREIEN WOCHENTAGEN EINEN FREIEN TAG EINTRAGEN
							Select Case intWOTAG
								Case 1	'	MONTAG
									If bolFREIMO Then bolFREI = True
								Case 2	'	DIENSTAG
									If bolFREIDI Then bolFREI = True
								Case 3	'	MITTWOCH
									If bolFREIMI Then bolFREI = True
								Case 4	'	DONNERSTAG
									If bolFREIDO Then bolFREI = True
								Case 5	'	FREITAG
									If bolFREIFR Then bolFREI = True
								Case 6	'	SAMSTAG
									If bolFREISA Then bolFREI = True
								Case 7	'	SONNTAG
									If bolFREISO Then bolFREI = True
							End Select

							'	11.09.2013
							If intZMARBZEIT > 0 Then
								iZMSOLLAZ = intZMSOLLAZ(intWOTAG)
							Else
								iZMSOLLAZ = funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)
							End If
						Else
							' Without a time account the local bolFREI stays False, so every
							' holiday is credited with the weekly-based target.
							iZMSOLLAZ = funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)
						End If

						'	EINTRAG AM WEEKEND USW. AM NAECHSTEN TAG
						sSQL = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMBEMERK = ?, AMARBZEIT = ?, AMTAGTYP = 11, AMZEITKTO = 0 "
						sSQL += "WHERE (((ttmpAnwesendMonat.AMTAG)=?) And ((ttmpAnwesendMonat.AMPNNR)=?));"

						Using cmUpdate As New OleDb.OleDbCommand(sSQL, cnPfadS)
							With cmUpdate
								.Parameters.AddWithValue("@1", CStr(drFeiertage.Item("FTBEZ")))

								If bolFREI Then
									.Parameters.AddWithValue("@2", "00:00")
								Else
									.Parameters.AddWithValue("@2", funMinutesToTime(iZMSOLLAZ, 1))
								End If

								' The day number is taken from the first two characters of FTDATUM
								' as text, which needs a day-first, two-digit date form. Rows are
								' matched only by day and employee number.
								.Parameters.AddWithValue("@3", CByte(drFeiertage.Item("FTDATUM").ToString.Substring(0, 2)))
								.Parameters.AddWithValue("@4", strPNNR)

							End With

							cnPfadS.Open()
							cmUpdate.ExecuteNonQuery()
							cnPfadS.Close()
							cnPfadS.Dispose()
						End Using
					End Using

				Loop


				cmFeiertage.Dispose()
				cnPfadFT.Close()
				cnPfadFT.Dispose()

			End Using
		End Using

	End Sub

	''' <summary>
	''' Inserts one row per calendar day for the employee. Each row gets a free or missing-booking
	''' remark, a daily target, a time-account debit and the carry-over. With a time account, the
	''' month's target total is then written onto all of the employee's rows.
	''' </summary>
	Private Sub subALLETAGE()

		Dim sSQL As String
		Dim intZMSOLLAZT As Integer

		'	#########################
		'	KALENDERTAGE	AUF REFERENZTABELLE SCHREIBEN
		'	#########################

		Using cnPfad As New OleDb.OleDbConnection(strPcCONTMP)

			'	#########################
			'	KALENDERTAGE	UEBERNEHMEN
			'	#########################
			cnPfad.Open()
			intZMSOLLAZT = 0

			' All inserts share the single connection opened above.
			For bytTAG = 1 To bytMAXTAG
				strDATUM = Format(bytTAG, "00") & "." & Format(intMONAT, "00") & "." & intJAHR.ToString

				' The dd.MM.yyyy text is converted to Date with the current culture, so that
				' culture must read the day first.
				datDATUM = strDATUM
				intWOTAG = Weekday(datDATUM, FirstDayOfWeek.System)
				bolFREI = False

				' Refresh repaints the label at once, because the loop holds the UI thread.
				lblSTAT.Text = strDATUM
				lblSTAT.Refresh()

				'	ERMITTELN OB ER EIN FREIER TAG IST,
				'	DENN DER MUSS UNBEDINGT EINEN EINTRAG IN ttmpAnwesendMonat
				'	ERHALTEN AUCH WENN ER ANDERE STATUS HAT (URLAUB, KRANK, ...)
				'	WOCHENTAGABFRAGE			1: MONTAG		2: DIENSTAG
				Select Case intWOTAG
					Case 1	'	MONTAG
						If bolFREIMO Then bolFREI = True
					Case 2	'	DIENSTAG
						If bolFREIDI Then bolFREI = True
					Case 3	'	MITTWOCH
						If bolFREIMI Then bolFREI = True
					Case 4	'	DONNERSTAG
						If bolFREIDO Then bolFREI = True
					Case 5	'	FREITAG
						If bolFREIFR Then bolFREI = True
					Case 6	'	SAMSTAG
						If bolFREISA Then bolFREI = True
					Case 7	'	SONNTAG
						If bolFREISO Then bolFREI = True
				End Select

				'	28.11.2017:
				If bolPNZKTO And Not bolPNFLEX Then
					If intZMSOLLAZ(intWOTAG) = 0 Then
						bolFREI = True
					End If
				End If

				'	EINTRAG IN ZEITTABELLE ANWESEND MONAT (ttmpAnwesendMonat)
				sSQL = "INSERT INTO ttmpAnwesendMonat ( AMJAHR, AMMONAT, AMMAND, AMSTORT, AMPNNR, AMPNNAME, AMTAG, "
				sSQL += "AMBEMERK, AMMONURL, AMGESURL, AMMONKRA, AMGESKRA, AMMONSON, AMGESSON, AMURLANSPR, AMURLVERF, AMAZMIN, AMAZSOLL, AMARBZEIT, "
				sSQL += "AMABTLNR, AMABTLTX, AMUEAUS01, AMUEAUS02, AMUEAUS03, AMUEAUS04, AMUEAUS05, AMUEAUS06, AMUEAUS07, AMUEAUS08, AMUEAUS09, "
				sSQL += "AMUEAUS10, AMUEAUS11, AMUEAUS12, AMZEITKTO, AMGESZSAMIN, AMGESZSATX ) "
				sSQL += "Values (@1, @2, @3, @4, @5, @6, @7, @8, @9, @10, @11, @12, @13, @14, @15, @16, @17, @18, @19, @20, @21, "
				sSQL += "@22, @23, @24, @25, @26, @27, @28, @29, @30, @31, @32, @33, @34, @35, @36) "

				Using cmListe As New OleDb.OleDbCommand(sSQL, cnPfad)

					With cmListe
						.Parameters.AddWithValue("@1", intJAHR)
						.Parameters.AddWithValue("@2", intMONAT)
						.Parameters.AddWithValue("@3", strPcMANR)	'	10.10.2013
						.Parameters.AddWithValue("@4", strPcSTORT)	'	10.10.2013
						.Parameters.AddWithValue("@5", strPNNR)
						.Parameters.AddWithValue("@6", strPNNAME)
						.Parameters.AddWithValue("@7", bytTAG)
						' Free days are marked "freier Tag", which subSUMARBZEIT uses to leave
						' flex targets out. All other days start as "Buchung fehlt".
						If bolFREI Then
							.Parameters.AddWithValue("@8", "freier Tag")
						Else
							.Parameters.AddWithValue("@8", "Buchung fehlt")	'	28.11.2017: "" -> "Buchung fehlt"
						End If

						.Parameters.AddWithValue("@9", 0)		'	AMMONURL
						.Parameters.AddWithValue("@10", 0)		'	AMGESURL
						.Parameters.AddWithValue("@11", 0)		'	AMMONKRA
						.Parameters.AddWithValue("@12", 0)		'	AMGESKRA
						.Parameters.AddWithValue("@13", 0)		'	AMMONSON
						.Parameters.AddWithValue("@14", 0)		'	AMGESSON
						.Parameters.AddWithValue("@15", 0)		'	AMURLANSPR
						.Parameters.AddWithValue("@16", 0)		'	AMURLVERF
						.Parameters.AddWithValue("@17", 0)		'	AMAZMIN

						' With a time account, free days get a target of 0 and other days get the
						' weekday target or the weekly fallback. The same value is added to the
						' monthly total intZMSOLLAZT.
						If bolPNZKTO Then
							If bolFREI Then
								.Parameters.AddWithValue("@18", 0)	'	AMAZSOLL
							Else
								If intZMSOLLAZ(intWOTAG) > 0 Then
									.Parameters.AddWithValue("@18", intZMSOLLAZ(intWOTAG))
									intZMSOLLAZT = intZMSOLLAZT + intZMSOLLAZ(intWOTAG)
								Else
									.Parameters.AddWithValue("@18", CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)))
									intZMSOLLAZT = intZMSOLLAZT + CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0))
								End If
							End If
						Else
							If bolPNFLEX Then		'	09.03.2013
								.Parameters.AddWithValue("@18", CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)))	'	AMAZSOLL
							Else
								.Parameters.AddWithValue("@18", 0)	'	09.03.2013
							End If

							If intZMSOLLAZ(intWOTAG) > 0 Then
								intZMSOLLAZT = intZMSOLLAZT + intZMSOLLAZ(intWOTAG)
							Else
								intZMSOLLAZT = intZMSOLLAZT + CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0))
							End If
						End If

						.Parameters.AddWithValue("@19", "")	'	AMARBZEIT

						.Parameters.AddWithValue("@20", strPNABTL)	'	AMABTLNR
						.Parameters.AddWithValue("@21", strABBZEZ)	'	AMABTLTX

						.Parameters.AddWithValue("@22", dblPNUEAUS01)	'	AMUEAUS01
						.Parameters.AddWithValue("@23", dblPNUEAUS02)	'	AMUEAUS02
						.Parameters.AddWithValue("@24", dblPNUEAUS03)	'	AMUEAUS03
						.Parameters.AddWithValue("@25", dblPNUEAUS04)	'	AMUEAUS04
						.Parameters.AddWithValue("@26", dblPNUEAUS05)	'	AMUEAUS05
						.Parameters.AddWithValue("@27", dblPNUEAUS06)	'	AMUEAUS06
						.Parameters.AddWithValue("@28", dblPNUEAUS07)	'	AMUEAUS07
						.Parameters.AddWithValue("@29", dblPNUEAUS08)	'	AMUEAUS08
						.Parameters.AddWithValue("@30", dblPNUEAUS09)	'	AMUEAUS09
						.Parameters.AddWithValue("@31", dblPNUEAUS10)	'	AMUEAUS10
						.Parameters.AddWithValue("@32", dblPNUEAUS11)	'	AMUEAUS11
						.Parameters.AddWithValue("@33", dblPNUEAUS12)	'	AMUEAUS12

						' Working days of time-account employees without flex start with the day's
						' target as a negative value, for example -480. Free days, flex employees
						' and employees without a time account get 0.
						If bolPNZKTO Then
							If bolFREI Then
								.Parameters.AddWithValue("@34", 0)					'	AMZEITKTO
							Else
								If bolPNFLEX = False Then		'	09.03.2013		: VORTRAG AUSZAHLUNG (NUR NICHT FLEX ARBEITSZEIT)
									If intZMSOLLAZ(intWOTAG) > 0 Then
										.Parameters.AddWithValue("@34", intZMSOLLAZ(intWOTAG) * -1)
									Else
										.Parameters.AddWithValue("@34", CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG * -1, 0)))
									End If
								Else
									.Parameters.AddWithValue("@34", 0)
								End If
							End If
						Else
							'	CHECK OB ZEITKONTO UEBERHAUPT BENUTZT WIRD
							.Parameters.AddWithValue("@34", 0)
						End If

						.Parameters.AddWithValue("@35", intPNZKVORTRAG)
						.Parameters.AddWithValue("@36", funMinutesToTime(intPNZKVORTRAG, 1))

					End With

					cmListe.ExecuteNonQuery()
				End Using
			Next

			'	16.09.2013
			cnPfad.Close()
			cnPfad.Dispose()
		End Using

		' Writes the month's target total to every row of the employee for this year and month.
		' For example, 20 working days of 480 give 9600 minutes.
		If bolPNZKTO Then
			Using cnPfad As New OleDb.OleDbConnection(strPcCONTMP)

				sSQL = "UPDATE ttmpAnwesendMonat SET "
				sSQL += "ttmpAnwesendMonat.AMSUSOLL = ?, "
				sSQL += "ttmpAnwesendMonat.AMTXSOLL = ? "
				sSQL += "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
				sSQL += " And AMPNNR = ? ;"

				Using cmListe As New OleDb.OleDbCommand(sSQL, cnPfad)

					With cmListe
						.Parameters.AddWithValue("@s1", intZMSOLLAZT)
						.Parameters.AddWithValue("@s2", funMinutesToTime(intZMSOLLAZT, 1))
						.Parameters.AddWithValue("@1", intJAHR)
						.Parameters.AddWithValue("@2", intMONAT)
						.Parameters.AddWithValue("@3", strPNNR)
					End With

					cnPfad.Open()
					cmListe.ExecuteNonQuery()
					cnPfad.Close()
					cnPfad.Dispose()
				End Using
			End Using
		End If

		lblSTAT.Text = ""
		lblSTAT.Refresh()

	End Sub

End Class
