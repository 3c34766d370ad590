''' <summary>
''' Fills the help window on load from shared license and path values and restores its saved size
''' and place, which closing stores again; buttons launch the manual, support tool or a service-desk
''' mail draft.
''' </summary>
Public Class frm90100_Hilfe
    Dim strLIZTX1 As String = "Ihre QUISY Time-Lizenz können Sie mit der QUISY Time-Systemwartung beantragen."
    Dim strLIZTX2 As String = "QUISY Time ist lizenziert:Ö"

    Private Sub butENDE_Click(sender As Object, e As EventArgs) Handles butENDE.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub frm90100_Hilfe_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing


        ' Saved on every close so the next Load restores this size and place.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.frm90100_Hilfe_Size = Me.Size
            My.Settings.frm90100_Hilfe_Position = Me.Location
        Else
            My.Settings.frm90100_Hilfe_Size = Me.RestoreBounds.Size
            My.Settings.frm90100_Hilfe_Position = Me.RestoreBounds.Location
        End If
        My.Settings.Save()

    End Sub

    Private Sub frm90100_Hilfe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblREV.Text = ("Rev. " & My.Application.Info.Version.ToString)

        ' An empty (0,0) position means nothing was saved, so designer size and centred start
        ' stay.
        If (My.Settings.frm90100_Hilfe_Position.IsEmpty) Then
        Else
            Me.StartPosition = FormStartPosition.Manual ' Mono zentriert sonst erst nach Load
            Me.Size = My.Settings.frm90100_Hilfe_Size
            Me.Location = My.Settings.frm90100_Hilfe_Position
        End If


        ' Without a license key only the application hint shows; otherwise license fields are
        ' joined with middle dots.
        If strLCKEY199 Is DBNull.Value Or strLCKEY199 = "" Then
            lbl01.Text = strLIZTX1
        Else
            lbl01.Text = strLIZTX2 + vbLf + strLCKEY102 + " " + Chr(183) + " " + strLCKEY103 + " " + Chr(183) + " " + strLCKEY104 + " " + Chr(183) + " " + strLCKEY105 + "  " + strLCKEY106
            txtLIZ.Text = strLCKEY199
        End If

        lblBASEPATH.Text = strPcBASEPATH
    End Sub

    Private Sub butFERN_Click(sender As Object, e As EventArgs) Handles butFERN.Click
        Dim strPPPathFW As String
        ' fernwartung aufrufen
        strPPPathFW = Replace(strPcPROGPATH, "QSTIME10", "QSYSUP70")
        Diagnostics.Process.Start(strPPPathFW)
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim strFrage As String

        ' A non-empty customer value is put into the mail subject; the mailto URI opens the
        ' default mail program.
        If strLCKEY201 <> "" Then
            strFrage = "mailto:service@helpdesk.example?subject='QUISY Time / Frage von Kunde '" + strLCKEY201 + "&body='Bitte geben Sie hier Ihre Frage ein'"
        Else
            strFrage = "mailto:service@helpdesk.example?subject='QUISY Time / Frage zum Programm'&body='Bitte geben Sie hier Ihre Frage ein'"
        End If
        subSHELLOPEN(strFrage)
    End Sub

    Private Sub butHANDBUCH_Click(sender As Object, e As EventArgs) Handles butHANDBUCH.Click
        Dim strPPPathHB As String
        ' strPcPROGPATH = PROGPATH QUISY Time 6 \ QSTIME10.exe
        strPPPathHB = Replace(strPcPROGPATH, "QSTIME10.EXE", "QT_HANDBUCH.PDF")
        subSHELLOPEN(strPPPathHB)
    End Sub
End Class
