Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports combit.ListLabel19
Imports combit.ListLabel19.DataProviders
Imports System.Data
Public Class frmPREVIEW
    Dim bolIsNotPrinting As Boolean
    ''' <summary>
    ''' Runs once when the form loads: it copies the module-level order values into List &amp; Label
    ''' variables, opens the designer if needed, and then prints into the embedded preview.
    ''' </summary>
    Private Sub frmPREVIEW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strLllPATH As String
            strLllPATH = System.IO.Path.Combine(strPcINSTPATH, "BESTELLUNG.lst")
            ' Binding the preview control before Print sends the print job's output to LLPreview
            ' inside this form.
            LL.PreviewControl = LLPreview
            LL.LicensingInfo = "<LICENSING_INFO>"
            LLPreview.Height = Me.Height - 200
            LLPreview.Width = Me.Width - 500
            ' The data table is empty, so every printed value comes from the variables added
            ' below.
            Dim dt As New DataTable("DUMMY")
            LL.DataSource = dt
            LL.AutoProjectFile = strLllPATH
            LL.Variables.Add("NAME1", strPcNAME1)
            LL.Variables.Add("NAME2", strPcNAME2)
            LL.Variables.Add("KONTAKT", strPcKONTAKT)
            LL.Variables.Add("STRASSE", strPcSTRASSE)
            LL.Variables.Add("PLZ", strPcPLZ)
            LL.Variables.Add("ORT", strPcORT)
            LL.Variables.Add("TELEFON", strPcFON)
            LL.Variables.Add("EMAIL", strPcMAIL)
            LL.Variables.Add("KONTAKT", strPcKONTAKT)
            Dim strKDDELI As String
            ' "1234567890" becomes "12345 / 67890"; a shorter number ("12345678") keeps its rest after the slash.
            strKDDELI = Strings.Left(strPcWVKDNR, 5) + " / " + Mid(strPcWVKDNR, 6, 5)
            LL.Variables.Add("WVKDNR", strKDDELI)
            ' If intPcAUSWAHL is not 1 to 4, no MODUL variable is added.
            Select Case intPcAUSWAHL
                Case 1
                    LL.Variables.Add("MODUL", strPcPLAN1)
                Case 2
                    LL.Variables.Add("MODUL", strPcPLAN2)
                Case 3
                    LL.Variables.Add("MODUL", strPcPLAN3)
                Case 4
                    LL.Variables.Add("MODUL", strPcPLAN4)
            End Select
            ' The 5,00 EUR invoice surcharge text appears only when bolPcRECH is set and no
            ' association is given, so members get a blank.
            If bolPcRECH = True Then
                If strPcVERBAND = "" Then
                    LL.Variables.Add("RECH", "zuzüglich Monatsgebühr wg. Lieferung auf Rechnung = 5,00 EUR")
                Else
                    LL.Variables.Add("RECH", " ")
                End If
            Else
                LL.Variables.Add("RECH", " ")
            End If
            If strPcVERBAND = "" Then
                LL.Variables.Add("VERBAND", " ")
            Else
                ' The first letter of strPcVERBAND selects the association. Up to 50 characters
                ' from the second one, trimmed, give the number: "B 4711" yields
                ' "BÜRORING-Mitgliedsnummer: 4711".
                Select Case Strings.Left(strPcVERBAND, 1)
                    Case "A"
                        LL.Variables.Add("VERBAND", "Art Creativ-Mitgliedsnummer: " + Trim(Mid(strPcVERBAND, 2, 50)))
                    Case "B"
                        LL.Variables.Add("VERBAND", "BÜRORING-Mitgliedsnummer: " + Trim(Mid(strPcVERBAND, 2, 50)))
                    Case "P"
                        LL.Variables.Add("VERBAND", "PRISMA-Mitgliedsnummer: " + Trim(Mid(strPcVERBAND, 2, 50)))
                End Select
            End If
            If strPcIBAN = "" Then
                LL.Variables.Add("IBAN", " ")
            Else
                LL.Variables.Add("IBAN", strPcIBAN)
            End If
            ' The designer runs before printing, in developer mode or when the project file is
            ' missing, so the layout can exist by the time Print starts.
            If bolPcDEV = True Or Not File.Exists(strLllPATH) Then
                LL.Design()
            End If
            LL.AutoDestination = LlPrintMode.LlPrintPreviewStandard
            LL.AutoShowPrintOptions = False
            LL.AutoShowSelectFile = False
            LL.AutoShowPrintOptions = False
            LL.AutoProjectType = LlProject.List
            ' Replace swaps every ".lst" in the path, not only the extension.
            LLPreview.FileName = Replace(strLllPATH, ".lst", ".ll")
            LLPreview.Refresh()
            ' Print runs without print-option or file dialogs. LL is disposed afterwards, so this
            ' instance cannot print again.
            LL.Print()
            LL.Dispose()
        Catch ex As LL_User_Aborted_Exception
        Catch ex As ListLabelException
            ' A user abort is swallowed silently. Other List & Label errors show their message and
            ' help link, and all other exceptions pass out of this handler.
            strPcMELD = "Fehler beim Drucken:" & vbLf & ex.Message & vbLf & ex.HelpLink
            MessageBox.Show(strPcMELD, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try
    End Sub

    Private Sub but01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but01.Click
        Me.Close()
    End Sub
End Class
