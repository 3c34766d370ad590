Public Class frm40150_AnwesenheitsListe

    ''' <summary>
    ''' Runs on every close, including the ZURÜCK button; any failure is only traced, so closing is
    ''' never blocked.
    ''' </summary>
    Private Sub frm40150_AnwesenheitsListe_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Größe
            My.Settings.frm40150_AnwesenheitsListe_Size = Me.Size
            My.Settings.frm40110_Personallisten_Position = Me.Location
            ' Schreibt die aktuellen Application-Settings in den permanenten Speicher
            My.Settings.Save()

            ' Verbindungen trennen
            cDB.tPN_CLOSE_SQL()

        Catch ex As Exception
            Debug.Assert(False)
            Trace.WriteLine("Fehler: Wo: " & ex.StackTrace & " Was: " & ex.Message)
        End Try
    End Sub

    Private Sub frm40150_AnwesenheitsListe_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try

        Catch exc As Exception
            strPcERRMES = exc.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(exc.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right(exc.StackTrace, 50)
            ' If showMesForm returns False, the same error text is shown in a plain message box
            ' instead.
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen AnwesendMonat: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which saves the size and closes the connection.
    ''' </summary>
    Private Sub BUTH01_Click(sender As System.Object, e As System.EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    Private Sub frm40150_AnwesenheitsListe_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        Dim s As Integer          '// (Screen) 
        Dim wer As Integer          '// (Weite) 
        Dim h As Integer          '// (Höhe) 
        '// Bildleiste anpassen
        s = Format((Me.Height / 2), "0")
        wer = Format((Me.Width / 2), "0")

        '// Bildleiste anpassen
        Panel1.Left = 0
        ' The panel's top sits 480 pixels above the vertical middle, clamped at zero: height 1100
        ' gives s 550 and Top 70, while height 900 gives Top 0.
        h = s - 480
        If h < 0 Then h = 0
        Panel1.Top = h
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' Header items keep fixed offsets from the right edge: width 1000 puts BUTH01 at 850,
        ' LBLH01 at 830 and BUTH02 at 700.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 300
    End Sub
End Class
