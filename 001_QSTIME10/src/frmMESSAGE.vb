''' <summary>
''' Shows the pending notice held in the shared cDB object and module globals, reveals its answer
''' buttons after a half-second-based countdown, writes the chosen answer to intRESP and then
''' closes.
''' </summary>
Public Class frmMESSAGE

#Region "..Declaration.."
    ' ====================
    ' == Variableeneinträge
    Private intTIME As Integer

#End Region


#Region "..Eventhandling.."
    ' ==========================================================================
    Private Sub frmMESSAGE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' == Laden

        Dim cDATABASE As clsDB = cDB

        lblREV.Text = "Rev. " & My.Application.Info.Version.ToString

        ' == DB zuweisen
        lbl00.Text = cDATABASE.tMESHED
        txt01.Text = cDATABASE.tMESOBJ & " - " & cDATABASE.tMESNR
        ' The details box joins the revision, the message text, strPcERRMES and the two cMES
        ' exception fields; this same text is what the mail checkbox sends from every answer
        ' button.
        txt02.Text = "Rev. " & My.Application.Info.Version.ToString & ": " & vbNewLine & cDATABASE.tMESTX & vbNewLine & _
                     strPcERRMES & vbLf & cMES.strEXMES & vbLf & cMES.strEXROW
        txt03.Text = strBUG

        ' tMESSEC counts timer ticks of 500 ms, not seconds: a value of 4 gives lbl04 readings 3,
        ' 2, 1, 0 and shows the buttons after about 2 s.
        If cDATABASE.tMESSEC > 0 Then
            ' == Zeit aktivieren
            intTIME = cDATABASE.tMESSEC
            Timer1.Interval = 500
            Timer1.Enabled = True
        Else
            ' Without a countdown, intTIME starts at 1 so the first tick takes it to 0 and the
            ' buttons appear after about half a second rather than immediately in Load.
            intTIME = 1
            Timer1.Interval = 500
            Timer1.Enabled = True
        End If

        ' == Aufräumen
        cDATABASE = Nothing

    End Sub

    ' ==========================================================================
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' == Timer
        intTIME -= 1

        ' == Ticken
        lbl04.Text = intTIME

        ' Stays True only if none of the four answer flags is set, so the OK button can still be
        ' shown and the dialog always has a way to close.
        Dim boOKV As Boolean = True

        If intTIME < 1 Then

            Dim cDB As clsDB = modDECLARATIVES.cDB

            If cDB.tMESYES = True Then
                BUTH02.Visible = True
                boOKV = False
            Else
                BUTH02.Visible = False
                LBLH02.Visible = False
            End If

            If cDB.tMESNO = True Then
                BUTH03.Visible = True
                boOKV = False
            Else
                BUTH03.Visible = False
                LBLH03.Visible = False
            End If

            If cDB.tMESCAN = True Then
                BUTH01.Visible = True
                boOKV = False
            Else
                BUTH01.Visible = False
                LBLH01.Visible = False
            End If

            If cDB.tMESOK = True Then
                BUTH04.Visible = True
                boOKV = False
            Else
                BUTH04.Visible = False
            End If

            ' With every flag False, OK is shown as the only button; its separator label is never
            ' hidden, unlike the other three.
            If boOKV = True Then BUTH04.Visible = True

            ' == Fokusfaktoren
            If cDB.tMESSFY = True Then BUTH02.Focus()
            ' Each Focus call overrides the one before, so if several focus flags are set, the
            ' last one checked wins, with OK ahead of cancel, no and yes.
            If cDB.tMESSFN = True Then BUTH03.Focus()
            If cDB.tMESSFC = True Then BUTH01.Focus()
            If cDB.tMESSFO = True Then BUTH04.Focus()

            cDB = Nothing

            lbl04.Text = ""
            ' Stopping the timer here keeps later ticks from driving intTIME below zero and
            ' recomputing the buttons.
            Timer1.Enabled = False

        End If

    End Sub

    ' ==========================================================================
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        ' == Positiv

        ' == Mail providen?
        If Me.chk04.CheckState = CheckState.Checked Then
            ' When mail is checked, the pending message is cleared here and then cleared again
            ' below, so the shared fields end empty either way.
            cMES.sendERRMAIL(Me.txt02.Text)

            ' == Kill DB
            Dim cDB As clsDB = modDECLARATIVES.cDB
            cDB.tMESYES = False
            cDB.tMESNO = False
            cDB.tMESCAN = False
            cDB.tMESOK = False
            cDB.tMESTX = ""
            strPcERRMES = ""
            cMES.strEXMES = ""
            cMES.strEXROW = ""
            cDB = Nothing
        End If

        ' Yes, No, Cancel and OK store 6, 7, 2 and 0 in intRESP; OK's 0 matches DialogResult.None
        ' rather than DialogResult.OK.
        intRESP = DialogResult.Yes

        ' == Kill DB
        Dim cDB2 As clsDB = modDECLARATIVES.cDB
        ' Clearing the four answer flags, the text and the error strings stops the next notice
        ' from inheriting this one's buttons or details.
        cDB2.tMESYES = False
        cDB2.tMESNO = False
        cDB2.tMESCAN = False
        cDB2.tMESOK = False
        cDB2.tMESTX = ""
        strPcERRMES = ""
        cMES.strEXMES = ""
        cMES.strEXROW = ""
        cDB2 = Nothing

        ' == exit form
        Me.Close()

    End Sub

    ' ==========================================================================
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        ' == Negativ

        ' == Mail providen?
        If Me.chk04.CheckState = CheckState.Checked Then cMES.sendERRMAIL(Me.txt02.Text)

        intRESP = DialogResult.No

        ' == Kill DB
        Dim cDB As clsDB = modDECLARATIVES.cDB
        cDB.tMESYES = False
        cDB.tMESNO = False
        cDB.tMESCAN = False
        cDB.tMESOK = False
        cDB.tMESTX = ""
        strPcERRMES = ""
        cMES.strEXMES = ""
        cMES.strEXROW = ""
        cDB = Nothing

        ' == exit form
        Me.Close()

    End Sub

    ' ==========================================================================
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        ' == Ok

        ' == Mail providen?
        If Me.chk04.CheckState = CheckState.Checked Then cMES.sendERRMAIL(Me.txt02.Text)

        ' == Kill DB
        Dim cDB As clsDB = modDECLARATIVES.cDB
        cDB.tMESYES = False
        cDB.tMESNO = False
        cDB.tMESCAN = False
        cDB.tMESOK = False
        cDB.tMESTX = ""
        strPcERRMES = ""
        cMES.strEXMES = ""
        cMES.strEXROW = ""
        cDB = Nothing

        intRESP = 0

        ' == exit form
        Me.Close()

    End Sub

    ' ==========================================================================
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        ' == Canceln

        If Me.chk04.CheckState = CheckState.Checked Then cMES.sendERRMAIL(Me.txt02.Text)

        intRESP = vbCancel

        ' Cancel stores its answer but leaves the pending message flags and texts as they are.
        Me.Close()

    End Sub

    ' ==========================================================================
    Private Sub frmMESSAGE_Resize(sender As Object, e As EventArgs) Handles Me.Resize


        ' Format rounds half the height to a string, which is then converted to Integer; a height
        ' of 600 gives 300, so TopSet is -180 and is clamped to 0.
        Dim intVERT As Integer = Format(Me.Height / 2, "0")
        Dim intHORI As Integer = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        Dim TopSet As Integer = intVERT - 480
        If TopSet < 0 Then TopSet = 0
        Panel1.Top = TopSet
        Panel1.Width = Me.Width

        ' Alpha 180 makes the panel a translucent SteelBlue, replacing the LightSteelBlue set in
        ' the designer.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' == Buttonlayout oben!!!
        BUTH01.Left = Me.Width - 150
        ' Buttons and separators keep fixed offsets from the right edge; a width of 876 puts
        ' cancel at 726, yes at 634, no at 526 and OK at 416.
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 242
        LBLH02.Left = Me.Width - 262
        BUTH03.Left = Me.Width - 350
        LBLH03.Left = Me.Width - 370
        BUTH04.Left = Me.Width - 460

    End Sub

#End Region
End Class
