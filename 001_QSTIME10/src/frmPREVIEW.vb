Imports System.Data.OleDb
Imports System.IO
Imports combit.ListLabel19
Imports combit.ListLabel19.DataProviders

Public Class frmPREVIEW
    ' Flag, das anzeigt, ob es sich um den Druck oder die Druck vorbereitende Anzeige handelt.
    Private bolIsNotPrinting As Boolean

    ''' <summary>
    ''' Loads the rows from strPcSQLDRU on cDB.conFIL, hands them to the List &amp; Label engine
    ''' with the footer variables, and prints them into the embedded preview. The variables are
    ''' added before Design and Print so that both can use them.
    ''' </summary>
    Private Sub frmPREVIEW_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' definierte Drucklistendatei lesen 
            Dim strREPNAME As String = (Replace(strPcPROGPATH, "QSTIME10.EXE", "REPORTS\" & strPcREPNR & ".lst"))

            ' Linking the engine to LLPreview makes the print output show inside this form.
            LL.PreviewControl = LLPreview
            LL.LicensingInfo = "<LICENSE-KEY>"
            LLPreview.Height = Me.Height - 200
            LLPreview.Width = Me.Width - 500

            '    ' Verbindung und Data Adapter sowie Namen für das Tabellenobjekt bestimmen
            Dim cmdFIL As OleDbCommand = New OleDbCommand(strPcSQLDRU, cDB.conFIL)
            Dim daFIL As OleDbDataAdapter = New OleDbDataAdapter(cmdFIL)
            Dim dtFIL As DataTable = New DataTable("QSYPRINT")

            ' FillSchema copies the column types and key information from the source before Fill,
            ' so dtFIL has typed columns. If the source has a primary key, rows with a duplicate
            ' key are merged instead of appended.
            daFIL.FillSchema(dtFIL, SchemaType.Source)
            daFIL.Fill(dtFIL)


            ' Datenquelle registrieren
            LL.DataSource = dtFIL
            ' Example: a program path of C:\APP\QSTIME10.EXE and report number R01 give
            ' C:\APP\REPORTS\R01.lst.
            LL.AutoProjectFile = strREPNAME


            '    'Text für die Fußzeile einsetzen
            If strLCKEY101 = "" Then
                ' With strLCKEY101 empty, the 2xx keys are used; otherwise the 1xx keys are used.
                ' The parts are joined by middle dots, except the last two, which are joined by a
                ' space: "A · B · C D".
                strPcERRTXT = strLCKEY202 & " " & Chr(183) & " " & strLCKEY203 & " " & Chr(183) & " " & strLCKEY204 & " " & Chr(183) & " " & strLCKEY205 & " " & strLCKEY206
            Else
                strPcERRTXT = strLCKEY102 & " " & Chr(183) & " " & strLCKEY103 & " " & Chr(183) & " " & strLCKEY104 & " " & Chr(183) & " " & strLCKEY105 & " " & strLCKEY106
            End If
            LL.Variables.Add("QTUSER", strPcERRTXT)
            LL.Variables.Add("QTMAND", strPcBTRBEZ)
            LL.Variables.Add("QTSTORT", strPcSTOBEZ)
            LL.Variables.Add("QTREV", My.Application.Info.Version.ToString)

            '    ' Untersuchen, ob die Listendaten erzeugt werden müssen

            If bolPcREPDESIGN Or Not File.Exists(strREPNAME) Then
                ' The designer opens when the flag is set or the project file is missing, so the
                ' following Print has a project to work with.
                LL.Design()
            End If

            '    ' Listendatei in der Anzeige darstellen
            LL.AutoDestination = LlPrintMode.PrintPreviewMDI
            ' With no print-option or file-selection dialogs, Print goes straight to the preview.
            LL.AutoShowPrintOptions = False
            LL.AutoShowSelectFile = False
            LL.AutoShowPrintOptions = False
            ' Every ".lst" in the path becomes ".ll", e.g. R01.lst becomes R01.ll.
            LLPreview.FileName = Replace(strREPNAME, ".lst", ".ll")

            LLPreview.Refresh()
            LL.Print()

        Catch ex As LL_User_Aborted_Exception
        Catch ex As ListLabelException
            ' A user abort is caught above and ignored; other List & Label errors are shown with
            ' their message and help link.
            strPcERRTXT = "Fehler beim Drucken:" & vbLf & ex.Message & vbLf & ex.HelpLink
            MessageBox.Show(strPcERRTXT, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub

    Private Sub LL_NotifyProgress(sender As Object, e As NotifyProgressEventArgs)
        ' Fortschrittsinformationen anzeigen
        If Me.InvokeRequired Then
            Me.BeginInvoke(New NotifyProgressHandler(AddressOf LL_NotifyProgress), sender, e)
        Else
            If e.Percentage = 100 Then
                pgb01.Visible = False
                Exit Sub
            Else
                pgb01.Visible = True
                pgb01.Value = e.Percentage
            End If
        End If
        MessageBox.Show("100 %")

    End Sub

    Private Sub but01_Click(sender As Object, e As EventArgs) Handles but01.Click
        ' Closing disposes the components container, which also disposes LL, LLPreview and
        ' DataSource1.
        Me.Close()
    End Sub

    Private Sub frmPREVIEW_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Keeps the preview 200 pixels shorter and 100 narrower than the form, e.g. 1568 wide for
        ' a 1668-wide form.
        LLPreview.Height = Me.Height - 200
        LLPreview.Width = Me.Width - 100
    End Sub
End Class
