#Region "Imports"
Imports System.Windows

#End Region

Partial Public Class frm10200_Auswahl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hintergrundbild
    ''' </summary>
    Private Sub frm1020_Auswahl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The background image is loaded only when every check passes: .tPF_OPEN, then .tPF_FIND,
        ' then a non-empty .tPFBILD path that exists on disk. If any of them fails, the form keeps
        ' its designer background.
        With cDB
            If .tPF_OPEN Then
                If .tPF_FIND Then
                    If .tPFBILD <> "" Then
                        If IO.File.Exists(.tPFBILD) Then
                            Me.BackgroundImage = Image.FromFile(.tPFBILD)
                        End If
                    End If
                End If
            End If
        End With

        ' The title and heading setup is wrapped in Try. A failure here goes to the message
        ' handling in Catch instead of stopping the form from loading.
        Try

            ' Weeks start on Monday, and week 1 is the first week with at least four days in the
            ' new year, as ISO 8601 counts them. So 1 January on a Friday still belongs to the
            ' last week of the previous year.
            Dim intKW As Integer = DatePart(DateInterval.WeekOfYear, Now.AddDays(4 - Weekday(Now, FirstDayOfWeek.Monday)), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)

            ' The shared strPcERRTXT is reused to build the caption: the long date in the current
            ' culture, the calendar week and the assembly version. Any earlier error text held in
            ' it is overwritten.
            strPcERRTXT = Format(Now, "D") + " - KW.: " + CStr(intKW) + "  Rev. " + My.Application.Info.Version.ToString
            Me.Text = "NORDEVIK Time - " + strPcERRTXT

            ''Überschriften füllen
            lbl02.Text = strPcBTRBEZ + " in " + vbCrLf + strPcSTOBEZ

        Catch ex As Exception
            ' When cMES.showMesForm returns True, the handler stops and builds nothing more. Only
            ' on False does it fall back to a plain MessageBox carrying the exception text.
            If cMES.showMesForm(lngPcOBJNR, 3, "DE") Then Exit Sub
            ' Right keeps only the last 100 characters of the stack trace. A shorter trace is kept
            ' whole.
            strPcERRTXT = "Fehler bei Kennworteingabe: " + ex.Message + " / Ort: " + Microsoft.VisualBasic.Right(ex.StackTrace, 100)
            MessageBox.Show(strPcERRTXT)
        End Try
    End Sub

    Private Sub but01_Click(sender As System.Object, e As System.EventArgs)

        ' The flag is set before Application.Exit, because Exit raises the closing events of the
        ' open forms. Any handler that reads bolCLOSE there already sees True.
        bolCLOSE = True ' für REGISTRY WRITE
        Windows.Forms.Application.Exit()

    End Sub

    ''' <summary>
    ''' Every panel and button is re-placed from the current client size, so the layout follows the
    ''' window. Most controls sit at fixed offsets from the right edge (Me.Width - n) or from the
    ''' bottom (Me.Height - n).
    ''' </summary>
    Private Sub frm10200_Auswahl_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize

        ' This is half the height, rounded to an integer through Format. For example, a height of
        ' 900 gives intTOP = 450, which the top navigation bar uses further down.
        Dim intTOP As Integer = CInt(Format(Me.Height / 2, "0"))
        Dim intLeft As Integer = CInt(Format(Me.Width / 2, "0"))

        ' This shows the current size for checking the layout. It is overwritten again further
        ' down with the same text plus intNAVTOP.
        Label1.Text = "Width = " & Me.Width & "  Height = " & Me.Height

        BUT11.BackColor = Color.Transparent
        BUT12.BackColor = Color.Transparent
        BUT13.BackColor = Color.Transparent

        ''Anmelden
        BUT11.Left = Me.Width - 700
        ' The three main buttons are right-aligned 200 pixels apart. With Width 1600 they land at
        ' Left 900, 1100 and 1300.
        BUT12.Left = Me.Width - 500
        BUT13.Left = Me.Width - 300

        ''Stammdaten Ausklappen
        Panel1.Left = 0
        ' All the sliding panels share this Top of Height - 350 and the full width, so they lie on
        ' top of each other. The click handlers keep only one of them visible at a time. Height
        ' 900 gives Top 550.
        Panel1.Top = Me.Height - 350
        Panel1.Width = Me.Width
        ' Alpha 180 out of 255 makes the steel-blue strip partly see-through, so the background
        ' image shows through it. Every sliding panel uses the same colour.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ''Stammdaten Stammdaten
        PLSDAUS.Left = 0
        PLSDAUS.Top = Me.Height - 350
        PLSDAUS.Width = Me.Width
        PLSDAUS.BackColor = Color.FromArgb(180, Color.SteelBlue)

        BUT21.Left = 50
        ' The sub-buttons of the master data row follow the same 200-pixel spacing from the right
        ' edge. The back button BUT21 stays fixed at Left 50.
        BUT22.Left = Me.Width - 700
        BUT23.Left = Me.Width - 500
        BUT24.Left = Me.Width - 300

        ' The three text panels share one spot: 150 pixels above the button strips, 720×75, and
        ' right-aligned at Width - 900. Only the one that belongs to the open section is made
        ' visible.
        PLSDTX.Top = Me.Height - 500
        PLSDTX.Left = Me.Width - 900
        PLSDTX.Width = 720
        PLSDTX.Height = 75

        PLAWTX.Top = Me.Height - 500
        PLAWTX.Left = Me.Width - 900
        PLAWTX.Width = 720
        PLAWTX.Height = 75

        PLPLTX.Top = Me.Height - 500
        PLPLTX.Left = Me.Width - 900
        PLPLTX.Width = 720
        PLPLTX.Height = 75

        ''Stammdaten PEP
        PLSDAUS2.Left = 0
        PLSDAUS2.Top = Me.Height - 350
        PLSDAUS2.Width = Me.Width
        ' Unlike Panel1, PLSDAUS and PLPLAUS, these panels get their height of 166 here on every
        ' resize. The other panels only get 166 when their section is opened.
        PLSDAUS2.Height = 166
        PLSDAUS2.BackColor = Color.FromArgb(180, Color.SteelBlue)

        BUT31.Left = 50
        ' This row has five buttons, so spacing starts one step further left, at Width - 900. At
        ' Width 1600, BUT32 to BUT35 sit at Left 700, 900, 1100 and 1300.
        BUT32.Left = Me.Width - 900
        BUT33.Left = Me.Width - 700
        BUT34.Left = Me.Width - 500
        BUT35.Left = Me.Width - 300

        ''Stammdaten Verwaltung
        PLSDAUS3.Left = 0
        PLSDAUS3.Top = Me.Height - 350
        PLSDAUS3.Width = Me.Width
        PLSDAUS3.Height = 166
        PLSDAUS3.BackColor = Color.FromArgb(180, Color.SteelBlue)

        BUT41.Left = 50
        BUT42.Left = Me.Width - 900
        BUT43.Left = Me.Width - 700
        BUT44.Left = Me.Width - 500
        BUT45.Left = Me.Width - 300

        ''Stammdaten Administration
        PLSDAUS4.Left = 0
        PLSDAUS4.Top = Me.Height - 350
        PLSDAUS4.Width = Me.Width
        PLSDAUS4.Height = 166
        PLSDAUS4.BackColor = Color.FromArgb(180, Color.SteelBlue)

        BUT51.Left = 50
        BUT52.Left = Me.Width - 900
        BUT53.Left = Me.Width - 700
        BUT54.Left = Me.Width - 500
        BUT55.Left = Me.Width - 300

        ''PEP
        PLPLAUS.Left = 0
        PLPLAUS.Top = Me.Height - 350
        PLPLAUS.Width = Me.Width

        BUT61.Left = 50
        ' Only BUT63 to BUT65 are placed here. BUT62, which opens the weekly planning screen,
        ' keeps its designer position.
        BUT63.Left = Me.Width - 700
        BUT64.Left = Me.Width - 500
        BUT65.Left = Me.Width - 300

        PLPLAUS.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ''Auswertungen
        PLAWAUS.Left = 0
        PLAWAUS.Top = Me.Height - 350
        PLAWAUS.Width = Me.Width

        BUT71.Left = 50
        ' The reports row has six buttons, so it starts at Width - 1100. At Width 1600, BUT72 sits
        ' at Left 500 and BUT76 at Left 1300.
        BUT72.Left = Me.Width - 1100
        BUT73.Left = Me.Width - 900
        BUT74.Left = Me.Width - 700
        BUT75.Left = Me.Width - 500
        BUT76.Left = Me.Width - 300

        PLAWAUS.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ''Überschriften füllen

        Label6.BackColor = Color.Transparent
        lbl02.BackColor = Color.Transparent

        ''Hilfe -----------------------------------------
        Panel2.Left = 0
        ' The help bar is anchored 78 pixels above the bottom edge and spans the full width.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width
        Dim intNAVTOP As Integer
        ' intNAVTOP is only computed further down, so at this point the text shows its default of
        ' 0.
        Label1.Text = "Width = " & Me.Width & "  Height = " & Me.Height & "  intTOP = " & intNAVTOP

        ' The help and contact controls move only when the window is wider than 1510. The leftmost
        ' offset, Width - 1500, then stays positive: at Width 1600, PICFON lands at Left 100.
        ' Narrower windows keep the designer positions.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If

        ''Navigationsleiste oben -----------------------------------------
        Panel3.Left = 0
        ' The top bar is placed 480 pixels above the vertical middle. It is clamped to 0 so it
        ' never leaves the top edge: Height 900 gives 450 - 480 = -30, which becomes 0, while
        ' Height 1200 gives 120.
        intNAVTOP = intTOP - 480
        If intNAVTOP < 0 Then
            intNAVTOP = 0
        End If
        Panel3.Top = intNAVTOP
        Panel3.Width = Me.Width
        Panel3.BackColor = Color.FromArgb(180, Color.SteelBlue)

        BUTH05.BackColor = Color.Transparent
        Label9.BackColor = Color.Transparent
        BUTH07.BackColor = Color.Transparent
        Label3.BackColor = Color.Transparent
        BUTH06.BackColor = Color.Transparent
        Label4.BackColor = Color.Transparent
        BUTH04.BackColor = Color.Transparent
        Label7.BackColor = Color.Transparent
        BUTH03.BackColor = Color.Transparent
        Label8.BackColor = Color.Transparent
        BUTH02.BackColor = Color.Transparent
        LBLH02.BackColor = Color.Transparent
        BUTH01.BackColor = Color.Transparent


        ' The header buttons and their labels are right-aligned in pairs. Each label is placed 15
        ' pixels left of its button, so the caption lines up with the icon above it.
        BUTH05.Left = Me.Width - 160
        Label9.Left = Me.Width - 175
        BUTH07.Left = Me.Width - 330
        Label3.Left = Me.Width - 345
        BUTH06.Left = Me.Width - 495
        Label4.Left = Me.Width - 510
        BUTH04.Left = Me.Width - 645
        Label7.Left = Me.Width - 660
        BUTH03.Left = Me.Width - 760
        Label8.Left = Me.Width - 775
        BUTH02.Left = Me.Width - 905
        LBLH02.Left = Me.Width - 920
        BUTH01.Left = Me.Width - 990

    End Sub

    ''Stammdaten
    Private Sub BUT11_Click(sender As System.Object, e As System.EventArgs) Handles BUT11.Click
        ' The main strip (Panel1) is swapped for the master data strip. BUTH02 is coloured to mark
        ' the active section in the top bar.
        Panel1.Visible = False
        PLSDAUS.Visible = True
        BUTH01.ForeColor = Color.White
        BUTH02.ForeColor = Color.DarkOrange
        ' The height is set on opening, because the resize handler places this panel but never
        ' sizes it.
        PLSDAUS.Height = 166
        PLSDTX.Visible = True

    End Sub

    ''' <summary>
    ''' This goes back from the master data row to the main buttons. It hides BUT21 to BUT24 and
    ''' shows BUT11, BUT12, BUT13 and BUT15.
    ''' </summary>
    Private Sub BUT21_Click(sender As System.Object, e As System.EventArgs)
        BUT21.Visible = False
        BUT22.Visible = False
        BUT23.Visible = False
        BUT24.Visible = False
        BUT11.Visible = True
        BUT12.Visible = True
        BUT13.Visible = True
        BUT15.Visible = True
    End Sub
    ''' <summary>
    ''' This switches the master data row to its planning sub-row (BUT31 to BUT35). Both rows live
    ''' on PLSDAUS, and only one set of buttons is visible at a time.
    ''' </summary>
    Private Sub BUT22_Click(sender As System.Object, e As System.EventArgs)
        BUT21.Visible = False
        BUT22.Visible = False
        BUT23.Visible = False
        BUT24.Visible = False
        BUT31.Visible = True
        BUT32.Visible = True
        BUT33.Visible = True
        BUT34.Visible = True
        BUT35.Visible = True
    End Sub
    ''' <summary>
    ''' This returns from the planning sub-row to the master data row, the reverse of BUT22_Click.
    ''' </summary>
    Private Sub BUT31_Click(sender As System.Object, e As System.EventArgs)
        BUT31.Visible = False
        BUT32.Visible = False
        BUT33.Visible = False
        BUT34.Visible = False
        BUT35.Visible = False
        BUT21.Visible = True
        BUT22.Visible = True
        BUT23.Visible = True
        BUT24.Visible = True
    End Sub

    Private Sub BUT35_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' This returns from the BUT41 to BUT45 sub-row to the master data row.
    ''' </summary>
    Private Sub BUT41_Click(sender As System.Object, e As System.EventArgs)
        BUT41.Visible = False
        BUT42.Visible = False
        BUT43.Visible = False
        BUT44.Visible = False
        BUT45.Visible = False
        BUT21.Visible = True
        BUT22.Visible = True
        BUT23.Visible = True
        BUT24.Visible = True
    End Sub

    ''Stammdaten PEP
    Private Sub BUT42_Click(sender As System.Object, e As System.EventArgs)
        ' lngPcOBJNR is set to the target screen's number before the check. When access is
        ' refused, it is put back to 10100 before leaving, so the shared value never keeps
        ' pointing at a screen that did not open.
        lngPcOBJNR = 20110
        With cDB
            ' Opening is refused only when .tAC_READ is True and .tACOFF is False. If .tAC_READ is
            ' False, the form opens without any further check.
            If .tAC_READ Then
                If Not .tACOFF Then
                    ' The fallback MessageBox is shown only if cMES.showMesForm returns False.
                    ' Either way, the handler then leaves without opening the form.
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        ' The form is shown without a dialog and then maximised. The menu stays usable while it is
        ' open.
        frm20110_Mandanten.Show()
        frm20110_Mandanten.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, here for object 20120.
    ''' </summary>
    Private Sub BUT43_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 20120
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm20120_Standorte.Show()
        frm20120_Standorte.WindowState = FormWindowState.Maximized

    End Sub
    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, here for object 20130.
    ''' </summary>
    Private Sub BUT44_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 20130
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm20130_Feiertage.Show()
        frm20130_Feiertage.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' This returns from the BUT51 to BUT55 sub-row to the master data row, the reverse of
    ''' BUT24_Click.
    ''' </summary>
    Private Sub BUT51_Click(sender As System.Object, e As System.EventArgs)
        BUT21.Visible = True
        BUT22.Visible = True
        BUT23.Visible = True
        BUT24.Visible = True
        BUT51.Visible = False
        BUT52.Visible = False
        BUT53.Visible = False
        BUT54.Visible = False
        BUT55.Visible = False
    End Sub

    ''' <summary>
    ''' This switches the master data row to the BUT51 to BUT55 sub-row on the same panel.
    ''' </summary>
    Private Sub BUT24_Click(sender As System.Object, e As System.EventArgs)
        BUT21.Visible = False
        BUT22.Visible = False
        BUT23.Visible = False
        BUT24.Visible = False
        BUT51.Visible = True
        BUT52.Visible = True
        BUT53.Visible = True
        BUT54.Visible = True
        BUT55.Visible = True
    End Sub

    ''Stammdaten Verwaltung
    Private Sub BUT52_Click(sender As System.Object, e As System.EventArgs)
        ' This uses the same permission sequence as BUT42_Click: set the object number, ask cDB,
        ' and on refusal restore 10100 and exit.
        lngPcOBJNR = 20105
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm20105_Einstellungen.Show()
        frm20105_Einstellungen.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Access here depends on the stored right for 20190, as in BUT53_Click_1.
    ''' </summary>
    Private Sub BUT53_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 20190
        If cDB.tAC_READ AndAlso Not cDB.tACOFF Then
            If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                MessageBox.Show(strPcERRTXT)
            End If
            lngPcOBJNR = 10100
            Exit Sub
        End If
        frm20190_Benutzerkonten.Show()
        frm20190_Benutzerkonten.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BUT54_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 20107
        ' This is a plain <> comparison with strPcADMIN and no UCase, unlike BUT53_Click. Casing
        ' matters here unless the project compiles with Option Compare Text.
        If strPcUSER <> strPcADMIN Then
            If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                MessageBox.Show(strPcERRTXT)
            End If
            lngPcOBJNR = 10100
            Exit Sub
        End If
        frm20107_Kennwörter.Show()
        frm20107_Kennwörter.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' This opens the planning strip in place of the main strip and highlights BUTH03, in the same
    ''' way BUT11_Click does for master data.
    ''' </summary>
    Private Sub BUT12_Click(sender As System.Object, e As System.EventArgs) Handles BUT12.Click
        Panel1.Visible = False
        PLPLAUS.Visible = True
        BUTH01.ForeColor = Color.White
        BUTH03.ForeColor = Color.Orange
        PLPLAUS.Height = 166
        PLPLTX.Visible = True
    End Sub

    ''PEP
    Private Sub BUT61_Click(sender As System.Object, e As System.EventArgs)
        BUT61.Visible = False
        BUT63.Visible = False
        BUT64.Visible = False
        BUT65.Visible = False
        BUT11.Visible = True
        BUT12.Visible = True
        BUT13.Visible = True
        BUT15.Visible = True
    End Sub

    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, for object 30110.
    ''' </summary>
    Private Sub BUT62_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 30110
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm30110_PEP_Woche.Show()
        frm30110_PEP_Woche.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' This opens the reports strip in place of the main strip and highlights BUTH04.
    ''' </summary>
    Private Sub BUT13_Click(sender As System.Object, e As System.EventArgs) Handles BUT13.Click
        Panel1.Visible = False
        PLAWAUS.Visible = True
        BUTH01.ForeColor = Color.White
        BUTH04.ForeColor = Color.Gold
        PLAWAUS.Height = 166
        PLAWTX.Visible = True
    End Sub

    ''Personal als Liste
    Private Sub BUT72_Click(sender As System.Object, e As System.EventArgs)
        ' This uses the same permission sequence as BUT42_Click, for object 40110. Unlike the
        ' master data screens, the form opens in Normal window state.
        lngPcOBJNR = 40110
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm40110_Personallisten.Show()
        frm40110_Personallisten.WindowState = FormWindowState.Normal

    End Sub

    Private Sub BUT73_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''Auswertungen
    Private Sub BUT71_Click(sender As System.Object, e As System.EventArgs)
        BUT71.Visible = False
        BUT72.Visible = False
        BUT73.Visible = False
        BUT74.Visible = False
        BUT75.Visible = False
        BUT76.Visible = False
        BUT11.Visible = True
        BUT12.Visible = True
        BUT13.Visible = True
        BUT15.Visible = True
    End Sub

    ''PEP   
    Private Sub BUT63_Click(sender As System.Object, e As System.EventArgs)
        ' This uses the same permission sequence as BUT42_Click. Here the form opens with
        ' ShowDialog, so this handler blocks until the form is closed.
        lngPcOBJNR = 30200
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm30200_PEP_Stempeluhr.WindowState = FormWindowState.Normal
        frm30200_PEP_Stempeluhr.StartPosition = FormStartPosition.CenterScreen
        frm30200_PEP_Stempeluhr.ShowDialog()
    End Sub

    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, for object 40400, and opens the form
    ''' modally.
    ''' </summary>
    Private Sub BUT75_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 40400
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm40400_Monatsabschluss.WindowState = FormWindowState.Normal
        frm40400_Monatsabschluss.StartPosition = FormStartPosition.CenterScreen
        frm40400_Monatsabschluss.ShowDialog()
    End Sub

    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, for object 20200.
    ''' </summary>
    Private Sub BUT45_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 20200
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm20200_Aufträge.Show()
        frm20200_Aufträge.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, for object 20210.
    ''' </summary>
    Private Sub BUT55_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 20210
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm20210_Stempeluhren.Show()
        frm20210_Stempeluhren.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, for object 40500, and opens the form
    ''' modally.
    ''' </summary>
    Private Sub BUT76_Click(sender As System.Object, e As System.EventArgs)
        lngPcOBJNR = 40500
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm40500_Auftragszeiten.WindowState = FormWindowState.Normal
        frm40500_Auftragszeiten.StartPosition = FormStartPosition.CenterScreen
        frm40500_Auftragszeiten.ShowDialog()

    End Sub

    ''Hilfeanfrage

    Private Sub BUTHELP_Click_1(sender As System.Object, e As System.EventArgs) Handles BUTHELP.Click
        ' The help form is modal, so the menu waits until it is closed.
        frm90100_Hilfe.ShowDialog()
    End Sub

    ''Schaltet Haupthbutton um
    Private Sub BUTH05_Click(sender As System.Object, e As System.EventArgs) Handles BUTH05.Click
        ' This does the same as but01_Click: the flag is set first, so closing handlers see it
        ' during Exit.
        bolCLOSE = True ' für REGISTRY WRITE
        Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>
    ''' This closes the master data strip and its text panel, brings the main strip back and resets
    ''' the BUTH02 highlight.
    ''' </summary>
    Private Sub BUT21_Click_1(sender As System.Object, e As System.EventArgs) Handles BUT21.Click
        PLSDAUS.Visible = False
        PLSDTX.Visible = False
        Panel1.Visible = True
        BUTH02.ForeColor = Color.White
        BUTH01.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' This closes the planning strip and its text panel, brings the main strip back and resets the
    ''' BUTH03 highlight.
    ''' </summary>
    Private Sub BUT61_Click_1(sender As System.Object, e As System.EventArgs) Handles BUT61.Click
        PLPLAUS.Visible = False
        Panel1.Visible = True
        BUTH03.ForeColor = Color.White
        BUTH01.ForeColor = Color.White
        PLPLTX.Visible = False
    End Sub

    ''unterer Bereich manipulieren
    Private Sub PLAWAUS_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PLAWAUS.Paint

    End Sub

    ''' <summary>
    ''' This closes the reports strip and its text panel, brings the main strip back and resets the
    ''' BUTH04 highlight.
    ''' </summary>
    Private Sub BUT71_Click_1(sender As System.Object, e As System.EventArgs) Handles BUT71.Click
        PLAWAUS.Visible = False
        Panel1.Visible = True
        BUTH04.ForeColor = Color.White
        BUTH01.ForeColor = Color.White
        PLAWTX.Visible = False
    End Sub

    ''ContextMenüstrip
    Private Sub BUTH02_Click(sender As System.Object, e As System.EventArgs) Handles BUTH02.Click
        ' The offset (0, BUTH02.Height) opens the menu at the lower-left corner of the button, so
        ' it drops down directly below it.
        ContextMenuStrip1.Show(BUTH02, 0, BUTH02.Height)

    End Sub

    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, for object 20140.
    ''' </summary>
    Private Sub BUT32_Click_1(sender As System.Object, e As System.EventArgs) Handles BUT32.Click
        lngPcOBJNR = 20140
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm20140_Abteilungen.Show()
        frm20140_Abteilungen.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, for object 20150.
    ''' </summary>
    Private Sub BUT33_Click(sender As System.Object, e As System.EventArgs) Handles BUT33.Click
        lngPcOBJNR = 20150
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm20150_Kostenstelle.Show()
        frm20150_Kostenstelle.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' This uses the same permission sequence as BUT42_Click, for object 20160.
    ''' </summary>
    Private Sub BUT34_Click(sender As System.Object, e As System.EventArgs) Handles BUT34.Click
        lngPcOBJNR = 20160
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With
        frm20160_Zeitmodelle.Show()
        frm20160_Zeitmodelle.WindowState = FormWindowState.Maximized

    End Sub


    ''' <summary>
    ''' This uses the same permission check as BUT42_Click. After it passes, the value in cDB.tPNNR
    ''' decides which form opens.
    ''' </summary>
    Private Sub BUT35_Click_1(sender As System.Object, e As System.EventArgs) Handles BUT35.Click
        lngPcOBJNR = 20170
        With cDB
            If .tAC_READ Then
                If Not .tACOFF Then
                    If Not cMES.showMesForm(CLng(100), 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    lngPcOBJNR = 10100
                    Exit Sub
                End If
            End If
        End With


        ' The personnel form opens directly only when tPNNR holds a non-empty value. Otherwise the
        ' search form opens, with strPcWOHER set to "PERSONAL" first, so the search knows which
        ' caller it serves.
        If Not cDB.tPNNR Is System.DBNull.Value AndAlso cDB.tPNNR <> "" Then
            frm20170_Personal.Show()
            frm20170_Personal.WindowState = FormWindowState.Maximized

        Else
            strPcWOHER = "PERSONAL"
            frm20175_PersonalSuch.Show()
            frm20175_PersonalSuch.WindowState = FormWindowState.Normal
        End If
    End Sub
End Class
