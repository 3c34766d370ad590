Imports System.Data.SqlClient
Imports combit.ListLabel19
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frm20162_ZeitmodellWochen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when BUTH01 is clicked. When the shared flag bolPc20162 is set, it first offers to save
    ''' and then always closes the form, whether or not the user chose to save.
    ''' </summary>
    Private Sub BUTH01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH01.Click
        ' With bolPc20162 False the prompt and the save are skipped, and the form closes straight
        ' away.
        If bolPc20162 = True Then
            ' Shows message 5 for the current object number lngPcOBJNR in German. The answer is
            ' read from the shared intRESP on the next line, so that field must hold the user's
            ' reply once this call returns.
            cMES.showMesForm(lngPcOBJNR, 5, "DE")
            ' Only a Yes answer leads to subSAVE. Any other value in intRESP skips the save, and
            ' the close still follows.
            If intRESP = vbYes Then
                subSAVE()
            End If
        End If

        ' Reached on every path, so the form closes no matter what subSAVE does or what the user
        ' answered.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs when BUTH02 is clicked. It checks each weekday in turn, from 1 (Monday) to 7 (Sunday),
    ''' and calls subSAVE only when no day failed. Every day uses the same steps: read the target,
    ''' the start, the end and three break fields from that day's text boxes, turn the target and
    ''' the start-end span into minutes, then compare.
    ''' </summary>
    Private Sub BUTH02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH02.Click

        Dim intPcDAY As Integer
        Dim strPcDAY As String = ""

        Dim strPcSOLL As String = ""
        Dim i As Integer

        Dim intPcSOLL As Integer
        Dim intPcTAZH As Integer
        Dim intPcTAZM As Integer

        Dim intPcANFS As Integer
        Dim intPcANFH As Integer
        Dim intPcANFM As Integer

        Dim intPcENDS As Integer
        Dim intPcENDH As Integer
        Dim intPcENDM As Integer

        Dim intPcPAUS As Integer
        Dim intPcP1 As Integer
        Dim intPcP2 As Integer
        Dim intPcP3 As Integer
        ' Set by any failing day and never cleared inside the loop. One bad day therefore blocks
        ' the save even when all later days pass.
        Dim bolERRORF1 As Boolean = False

        ' The loop does not stop at the first failing day. Each bad day shows its own message box,
        ' so the user may have to dismiss several before the method ends.
        For i = 1 To 7

            ' These are reset for each day. intPcSOLL and intPcPAUS are built up by adding inside
            ' the loops below, so without the reset the previous day's minutes would carry over.
            ' intPcTAZH and the break values need no reset because each case assigns them before
            ' use.
            intPcSOLL = 0                                                       'Gesamteingabe aller Felder Soll, Anfang, End, Pausen
            intPcANFS = 0                                                       'Anfangszeit Sekunden als Berechnungsbasis ermitteln
            intPcENDS = 0
            intPcPAUS = 0

            ' The seven cases differ only in which text boxes they read (txt1… to txt7…) and in
            ' the day name used in the message. A change to the calculation must be made in all
            ' seven.
            Select Case i
                Case 1                                                          'Montag
                    strPcDAY = "Montag"

                    ' Removing colons makes "08:00" and "0800" the same. Empty or non-numeric text
                    ' counts as a target of 0 minutes, which always passes the check below unless
                    ' the net time is negative.
                    strPcSOLL = Trim(Replace(txt1TAZ.Text, ":", ""))
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then          'Prüfen ob Eingabe gemacht wurde
                        intPcSOLL = 0
                    Else
                        ' The colon-free text is read as an hhmm number, so "08:00" becomes 800
                        ' and "7:45" becomes 745.
                        intPcTAZH = CInt(strPcSOLL)

                        ' Turns hhmm into minutes by taking away 100 (one hour) and adding 60
                        ' until fewer than 60 remain. For 745 it runs seven times, giving 420, and
                        ' leaves 45. For 800 it runs eight times, giving 480, and leaves 0.
                        Do Until intPcTAZH < 60
                            intPcSOLL = intPcSOLL + 60
                            intPcTAZH = intPcTAZH - 100
                        Loop
                        ' Adds the leftover minutes. 745 becomes 420 + 45 = 465 minutes, and 800
                        ' becomes 480.
                        intPcSOLL = intPcSOLL + intPcTAZH
                    End If

                    ' The start time is kept as a raw hhmm number, for example 730 for 07:30. It
                    ' is only changed into minutes by the span loop below.
                    strPcSOLL = Trim(Replace(txt1ANF.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcANFS = 0
                    Else
                        intPcANFS = CInt(strPcSOLL)
                    End If

                    ' An empty end field counts as 0. Because 0 is below any start time, the span
                    ' loop then does not run and the span comes out negative.
                    strPcSOLL = Trim(Replace(txt1END.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcENDS = 0
                    Else
                        intPcENDS = CInt(strPcSOLL)
                    End If

                    ' Counts whole hours between start and end by moving the start forward one
                    ' hour (100 in hhmm) and adding 60 minutes each time. This works even when the
                    ' minute parts differ. For start 730 and end 1615 it runs nine times, giving
                    ' 540 with the start at 1630.
                    Do Until intPcENDS - intPcANFS < 60                         'End - Anfang = in Sekunden aufgehen lassen
                        intPcPAUS = intPcPAUS + 60
                        intPcANFS = intPcANFS + 100
                    Loop
                    ' Adds the remainder in minutes, which can be negative. Continuing the example,
                    ' 540 + 15 − 30 = 525 minutes, the length of 07:30–16:15. For 755 to 1600 the loop
                    ' stops at 1555 with 480, and 480 + 60 − 55 = 485. Despite its name, intPcPAUS
                    ' holds this start-to-end span in minutes.
                    intPcPAUS = intPcPAUS + (intPcENDS \ 100 - intPcANFS \ 100) * 60 + intPcENDS Mod 100 - intPcANFS Mod 100


                    ' The three break fields are read as plain numbers after removing colons. They
                    ' do not go through the hour-to-minute loop used for the target and the span,
                    ' so "0:30" counts as 30 and "0:45" as 45.
                    strPcSOLL = Trim(Replace(txt1P1GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP1 = 0
                    Else
                        intPcP1 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt1P2GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP2 = 0
                    Else
                        intPcP2 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt1P3GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP3 = 0
                    Else
                        intPcP3 = CInt(strPcSOLL)
                    End If

                    ' Fails when the target is larger than the span minus the three breaks. With
                    ' span 525, breaks 30 and 15, and target 480, the result is 480 − (525 − 45) =
                    ' 0, so the day passes. With a target of 510 (08:30) the result is 30 and the
                    ' day fails. A day without a span (no times, or over midnight) is not checked.
                    If intPcPAUS > 0 And intPcSOLL - (intPcPAUS - intPcP1 - intPcP2 - intPcP3) > 0 Then               'Prüfen der SollZeit gegen Differenz Soll zu -Pausenzeit
                        bolERRORF1 = True
                        ' strPcERRMES is not declared in this method, so it is a field shared with
                        ' the rest of the class. Each failure overwrites it with the current day's
                        ' text.
                        strPcERRMES = "Bitte prüfen Sie Ihre Eingabe für " & strPcDAY & "!"
                        MessageBox.Show(strPcERRMES, "Falsche Eingabe", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Hand)
                    End If


                ' Tuesday follows exactly the same steps as Monday, reading the txt2… text boxes.
                Case 2                                                          'Dienstag
                    strPcDAY = "Dienstag"
                    ' Repeats the reset already done at the top of the loop, so it has no effect
                    ' on the result.
                    intPcSOLL = 0
                    strPcSOLL = Trim(Replace(txt2TAZ.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcSOLL = 0
                    Else
                        ' Same hhmm-to-minutes step as for Monday, for example 830 becomes 480 +
                        ' 30 = 510.
                        intPcTAZH = CInt(strPcSOLL)
                        Do Until intPcTAZH < 60
                            intPcSOLL = intPcSOLL + 60
                            intPcTAZH = intPcTAZH - 100
                        Loop
                        intPcSOLL = intPcSOLL + intPcTAZH
                    End If

                    strPcSOLL = Trim(Replace(txt2ANF.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcANFS = 0
                    Else
                        intPcANFS = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt2END.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcENDS = 0
                    Else
                        intPcENDS = CInt(strPcSOLL)
                    End If

                    Do Until intPcENDS - intPcANFS < 60                         'End - Anfang = in Sekunden aufgehen lassen
                        intPcPAUS = intPcPAUS + 60
                        intPcANFS = intPcANFS + 100
                    Loop
                    intPcPAUS = intPcPAUS + (intPcENDS \ 100 - intPcANFS \ 100) * 60 + intPcENDS Mod 100 - intPcANFS Mod 100

                    strPcSOLL = Trim(Replace(txt2P1GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP1 = 0
                    Else
                        intPcP1 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt2P2GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP2 = 0
                    Else
                        intPcP2 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt2P3GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP3 = 0
                    Else
                        intPcP3 = CInt(strPcSOLL)
                    End If

                    If intPcPAUS > 0 And intPcSOLL - (intPcPAUS - intPcP1 - intPcP2 - intPcP3) > 0 Then               'Prüfen der SollZeit gegen Differenz Soll zu -Pausenzeit
                        bolERRORF1 = True
                        strPcERRMES = "Bitte prüfen Sie Ihre Eingabe für " & strPcDAY & "!"
                        MessageBox.Show(strPcERRMES, "Falsche Eingabe", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Hand)
                    End If

                ' Wednesday follows the same steps, reading the txt3… text boxes.
                Case 3                                                          'Mittwoch
                    strPcDAY = "Mittwoch"
                    strPcSOLL = Trim(Replace(txt3TAZ.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcSOLL = 0
                    Else
                        intPcTAZH = CInt(strPcSOLL)
                        Do Until intPcTAZH < 60
                            intPcSOLL = intPcSOLL + 60
                            intPcTAZH = intPcTAZH - 100
                        Loop
                        intPcSOLL = intPcSOLL + intPcTAZH
                    End If

                    strPcSOLL = Trim(Replace(txt3ANF.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcANFS = 0
                    Else
                        intPcANFS = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt3END.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcENDS = 0
                    Else
                        intPcENDS = CInt(strPcSOLL)
                    End If

                    ' Same span calculation as for Monday. With start 900 and end 1730 it runs
                    ' eight times, giving 480, and the remainder 1730 − 1700 = 30 makes 510
                    ' minutes.
                    Do Until intPcENDS - intPcANFS < 60                         'End - Anfang = in Sekunden aufgehen lassen
                        intPcPAUS = intPcPAUS + 60
                        intPcANFS = intPcANFS + 100
                    Loop
                    intPcPAUS = intPcPAUS + (intPcENDS \ 100 - intPcANFS \ 100) * 60 + intPcENDS Mod 100 - intPcANFS Mod 100

                    strPcSOLL = Trim(Replace(txt3P1GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP1 = 0
                    Else
                        intPcP1 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt3P2GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP2 = 0
                    Else
                        intPcP2 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt3P3GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP3 = 0
                    Else
                        intPcP3 = CInt(strPcSOLL)
                    End If

                    If intPcPAUS > 0 And intPcSOLL - (intPcPAUS - intPcP1 - intPcP2 - intPcP3) > 0 Then               'Prüfen der SollZeit gegen Differenz Soll zu -Pausenzeit
                        bolERRORF1 = True
                        strPcERRMES = "Bitte prüfen Sie Ihre Eingabe für " & strPcDAY & "!"
                        MessageBox.Show(strPcERRMES, "Falsche Eingabe", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Hand)
                    End If

                ' Thursday follows the same steps, reading the txt4… text boxes.
                Case 4                                                          'Donnerstag
                    strPcDAY = "Donnerstag"
                    strPcSOLL = Trim(Replace(txt4TAZ.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcSOLL = 0
                    Else
                        intPcTAZH = CInt(strPcSOLL)
                        Do Until intPcTAZH < 60
                            intPcSOLL = intPcSOLL + 60
                            intPcTAZH = intPcTAZH - 100
                        Loop
                        intPcSOLL = intPcSOLL + intPcTAZH
                    End If

                    strPcSOLL = Trim(Replace(txt4ANF.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcANFS = 0
                    Else
                        intPcANFS = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt4END.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcENDS = 0
                    Else
                        intPcENDS = CInt(strPcSOLL)
                    End If

                    Do Until intPcENDS - intPcANFS < 60                         'End - Anfang = in Sekunden aufgehen lassen
                        intPcPAUS = intPcPAUS + 60
                        intPcANFS = intPcANFS + 100
                    Loop
                    intPcPAUS = intPcPAUS + (intPcENDS \ 100 - intPcANFS \ 100) * 60 + intPcENDS Mod 100 - intPcANFS Mod 100

                    strPcSOLL = Trim(Replace(txt4P1GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP1 = 0
                    Else
                        intPcP1 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt4P2GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP2 = 0
                    Else
                        intPcP2 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt4P3GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP3 = 0
                    Else
                        intPcP3 = CInt(strPcSOLL)
                    End If

                    If intPcPAUS > 0 And intPcSOLL - (intPcPAUS - intPcP1 - intPcP2 - intPcP3) > 0 Then               'Prüfen der SollZeit gegen Differenz Soll zu -Pausenzeit
                        bolERRORF1 = True
                        strPcERRMES = "Bitte prüfen Sie Ihre Eingabe für " & strPcDAY & "!"
                        MessageBox.Show(strPcERRMES, "Falsche Eingabe", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Hand)
                    End If

                ' Friday follows the same steps, reading the txt5… text boxes.
                Case 5                                                          'Freitag
                    strPcDAY = "Freitag"
                    strPcSOLL = Trim(Replace(txt5TAZ.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcSOLL = 0
                    Else
                        intPcTAZH = CInt(strPcSOLL)
                        Do Until intPcTAZH < 60
                            intPcSOLL = intPcSOLL + 60
                            intPcTAZH = intPcTAZH - 100
                        Loop
                        intPcSOLL = intPcSOLL + intPcTAZH
                    End If

                    strPcSOLL = Trim(Replace(txt5ANF.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcANFS = 0
                    Else
                        intPcANFS = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt5END.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcENDS = 0
                    Else
                        intPcENDS = CInt(strPcSOLL)
                    End If

                    Do Until intPcENDS - intPcANFS < 60                         'End - Anfang = in Sekunden aufgehen lassen
                        intPcPAUS = intPcPAUS + 60
                        intPcANFS = intPcANFS + 100
                    Loop
                    intPcPAUS = intPcPAUS + (intPcENDS \ 100 - intPcANFS \ 100) * 60 + intPcENDS Mod 100 - intPcANFS Mod 100

                    strPcSOLL = Trim(Replace(txt5P1GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP1 = 0
                    Else
                        intPcP1 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt5P2GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP2 = 0
                    Else
                        intPcP2 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt5P3GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP3 = 0
                    Else
                        intPcP3 = CInt(strPcSOLL)
                    End If

                    If intPcPAUS > 0 And intPcSOLL - (intPcPAUS - intPcP1 - intPcP2 - intPcP3) > 0 Then               'Prüfen der SollZeit gegen Differenz Soll zu -Pausenzeit
                        bolERRORF1 = True
                        strPcERRMES = "Bitte prüfen Sie Ihre Eingabe für " & strPcDAY & "!"
                        MessageBox.Show(strPcERRMES, "Falsche Eingabe", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Hand)
                    End If

                ' Saturday follows the same steps, reading the txt6… text boxes. A day left fully
                ' empty has target 0 and span 0, so it passes the check.
                Case 6                                                          'Samstag
                    strPcDAY = "Samstag"
                    strPcSOLL = Trim(Replace(txt6TAZ.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcSOLL = 0
                    Else
                        intPcTAZH = CInt(strPcSOLL)
                        Do Until intPcTAZH < 60
                            intPcSOLL = intPcSOLL + 60
                            intPcTAZH = intPcTAZH - 100
                        Loop
                        intPcSOLL = intPcSOLL + intPcTAZH
                    End If

                    strPcSOLL = Trim(Replace(txt6ANF.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcANFS = 0
                    Else
                        intPcANFS = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt6END.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcENDS = 0
                    Else
                        intPcENDS = CInt(strPcSOLL)
                    End If

                    Do Until intPcENDS - intPcANFS < 60                         'End - Anfang = in Sekunden aufgehen lassen
                        intPcPAUS = intPcPAUS + 60
                        intPcANFS = intPcANFS + 100
                    Loop
                    intPcPAUS = intPcPAUS + (intPcENDS \ 100 - intPcANFS \ 100) * 60 + intPcENDS Mod 100 - intPcANFS Mod 100

                    strPcSOLL = Trim(Replace(txt6P1GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP1 = 0
                    Else
                        intPcP1 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt6P2GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP2 = 0
                    Else
                        intPcP2 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt6P3GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP3 = 0
                    Else
                        intPcP3 = CInt(strPcSOLL)
                    End If

                    If intPcPAUS > 0 And intPcSOLL - (intPcPAUS - intPcP1 - intPcP2 - intPcP3) > 0 Then               'Prüfen der SollZeit gegen Differenz Soll zu -Pausenzeit
                        bolERRORF1 = True
                        strPcERRMES = "Bitte prüfen Sie Ihre Eingabe für " & strPcDAY & "!"
                        MessageBox.Show(strPcERRMES, "Falsche Eingabe", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Hand)
                    End If

                ' Sunday follows the same steps, reading the txt7… text boxes. It is the last day
                ' checked before the save decision.
                Case 7                                                          'Sonntag
                    strPcDAY = "Sonntag"
                    strPcSOLL = Trim(Replace(txt7TAZ.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcSOLL = 0
                    Else
                        intPcTAZH = CInt(strPcSOLL)
                        Do Until intPcTAZH < 60
                            intPcSOLL = intPcSOLL + 60
                            intPcTAZH = intPcTAZH - 100
                        Loop
                        intPcSOLL = intPcSOLL + intPcTAZH
                    End If

                    strPcSOLL = Trim(Replace(txt7ANF.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcANFS = 0
                    Else
                        intPcANFS = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt7END.Text, ":", ""))            'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcENDS = 0
                    Else
                        intPcENDS = CInt(strPcSOLL)
                    End If

                    Do Until intPcENDS - intPcANFS < 60                         'End - Anfang = in Sekunden aufgehen lassen
                        intPcPAUS = intPcPAUS + 60
                        intPcANFS = intPcANFS + 100
                    Loop
                    intPcPAUS = intPcPAUS + (intPcENDS \ 100 - intPcANFS \ 100) * 60 + intPcENDS Mod 100 - intPcANFS Mod 100

                    strPcSOLL = Trim(Replace(txt7P1GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde 
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP1 = 0
                    Else
                        intPcP1 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt7P2GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP2 = 0
                    Else
                        intPcP2 = CInt(strPcSOLL)
                    End If

                    strPcSOLL = Trim(Replace(txt7P3GES.Text, ":", ""))          'Prüfen ob Eingabe gemacht wurde
                    If strPcSOLL = "" Or Not IsNumeric(strPcSOLL) Then
                        intPcP3 = 0
                    Else
                        intPcP3 = CInt(strPcSOLL)
                    End If

                    ' Same comparison as on the other days. A failure here still counts toward the
                    ' overall result because bolERRORF1 is only tested after the loop.
                    If intPcPAUS > 0 And intPcSOLL - (intPcPAUS - intPcP1 - intPcP2 - intPcP3) > 0 Then               'Prüfen der SollZeit gegen Differenz Soll zu -Pausenzeit
                        bolERRORF1 = True
                        strPcERRMES = "Bitte prüfen Sie Ihre Eingabe für " & strPcDAY & "!"
                        MessageBox.Show(strPcERRMES, "Falsche Eingabe", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Hand)
                    End If

            End Select

        Next

        ' The save runs only when all seven days passed. If any day failed, nothing is saved and
        ' the form stays open so the user can correct the input.
        If bolERRORF1 = False Then
            subSAVE()
        End If

    End Sub

    Private Sub tsb04_Click(sender As Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Lays out the panel and the buttons relative to the current form size. The button and label
    ''' positions are measured back from the right edge, so they follow the right border as the form
    ''' grows or shrinks.
    ''' </summary>
    Private Sub frm20162_ZeitmodellWochen_Resize(sender As Object, e As EventArgs)

        ' Format gives back a string that is converted to Integer when assigned. The result is
        ' half the form height, rounded to a whole number.
        Dim lngPcH2 As Integer = Format(Me.Height / 2, "0")
        Dim lngPcW2 As Integer = Format(Me.Width / 2, "0")

        Me.Panel1.Left = 0
        ' Places the panel's top 480 pixels above the form's vertical middle. For a height of 1200
        ' this gives 600 − 480 = 120.
        Dim lngPcTop As Integer = lngPcH2 - 480

        ' On small forms the value would be negative. For a height of 800 it is 400 − 480 = −80,
        ' so it is clamped to 0 to keep the panel's top edge inside the form.
        If lngPcTop < 0 Then lngPcTop = 0
        Me.Panel1.Top = lngPcTop
        ' Stretches the panel across the full form width, matching Left = 0 above.
        Me.Panel1.Width = Me.Width
        ' Alpha 180 makes the SteelBlue panel colour partly transparent.
        Me.Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' Each label sits 20 pixels to the left of its button. BUTH01 and its label are 150/170
        ' pixels from the right edge, and BUTH02 and its label 300/320.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320

        ' BUTH03 follows the same rule, 520 pixels from the right edge, but no label is moved with
        ' it.
        BUTH03.Left = Me.Width - 520

    End Sub

End Class
