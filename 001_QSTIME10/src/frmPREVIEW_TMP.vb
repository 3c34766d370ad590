Imports combit.ListLabel19
Imports System.IO
Imports system.Data.Odbc
Imports system.Data.OleDb

Public Class frmPREVIEW_TMP
    Private bolIsNotPrinting As Boolean

    Private Sub frmPREVIEW_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The layout path drops the last 14 characters of strPcBASEPATH and appends REPORTS\, the
        ' report number and .lst. With strPcREPNR "R01", the path ends in REPORTS\R01.lst.
        Try
            ' SStrings
            Dim strDteiname As String = Mid(modDECLARATIVES.strPcBASEPATH, 1, Len(modDECLARATIVES.strPcBASEPATH) - 14) + "REPORTS\" + modDECLARATIVES.strPcREPNR + ".lst"
            ' List & Label Binding
            LL.PreviewControl = LLPreview
            ' List & Label Properties
            LL.LicensingInfo = "<LICENSING_INFO>"
            LLPreview.Height = Me.Height - 200
            LLPreview.Width = Me.Width - 500
            ' ADODB
            Dim DRUCMD As New OleDbCommand(modDECLARATIVES.strPcSQLDRU, cDB.conTMP)
            Dim DRUAPT As New System.Data.OleDb.OleDbDataAdapter(DRUCMD)
            Dim DRUTAB As New DataTable("QSYPRINT")
            ' --------------------
            ' ADODB Befüllen, ohne irgendwas
            DRUAPT.FillSchema(DRUTAB, SchemaType.Source)
            ' FillSchema runs first so the table gets the source's column types and keys before
            ' Fill loads the rows that the report reads.
            DRUAPT.Fill(DRUTAB)
            ' -----------
            ' List & Label Source
            LL.DataSource = DRUTAB
            LL.AutoProjectFile = strDteiname
            ' List & Label Variables
            If strLCKEY101 = "" Then
                ' An empty strLCKEY101 selects the 2xx key set instead of the 1xx set. Either way
                ' four parts are joined by middle dots (Chr(183)), and the last two parts by a
                ' space.
                strPcERRTXT = strLCKEY202 + " " + Chr(183) + " " + strLCKEY203 + " " + Chr(183) + " " + strLCKEY204 + " " + Chr(183) + " " + strLCKEY205 + " " + strLCKEY206
            Else
                strPcERRTXT = strLCKEY102 + " " + Chr(183) + " " + strLCKEY103 + " " + Chr(183) + " " + strLCKEY104 + " " + Chr(183) + " " + strLCKEY105 + " " + strLCKEY106
            End If
            ' The layout refers to these values by name, so renaming a key breaks the fields that
            ' use it.
            LL.Variables.Add("QTUSER", strPcERRTXT)
            LL.Variables.Add("QTMAND", strPcBTRBEZ)
            LL.Variables.Add("QTSTORT", strPcSTOBEZ)
            ' The assembly version is passed as text, for example 1.2.0.0.
            LL.Variables.Add("QTREV", My.Application.Info.Version.ToString)
            LL.Variables.Add("QTPARA1", strPcDRUPARA1)
            LL.Variables.Add("QTPARA2", strPcDRUPARA2)
            LL.Variables.Add("QTPARA3", strPcDRUPARA3)
            ' --------------------------------------------------------
            ' Projekt im Designer fertig machen
            If bolPcREPDESIGN Or File.Exists(strDteiname) = False Then LL.Design()
            ' The designer call above runs before printing, so a missing layout is created first.
            LL.AutoDestination = LlPrintMode.PrintOrPreview + LlPrintMode.Preview
            LL.AutoShowPrintOptions = False
            LL.AutoShowSelectFile = False
            LL.AutoShowPrintOptions = False
            ' Replace changes every ".lst" in the path, so ...\R01.lst becomes ...\R01.ll.
            LLPreview.FileName = Replace(strDteiname, ".lst", ".ll")
            LLPreview.Refresh()
            LL.Print()

        Catch ll_Usera As combit.ListLabel19.LL_User_Aborted_Exception
        Catch leex As ListLabelException
            ' A user abort is swallowed by the empty catch above. Other List & Label errors are
            ' shown with their message and help link.
            strPcERRTXT = "Fehler beim Drucken:" & vbLf & leex.Message & vbLf & leex.HelpLink
            MessageBox.Show(strPcERRTXT, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

        End Try
    End Sub
    Private Sub LL_NotifyProgress(ByVal sender As Object, ByVal e As combit.ListLabel19.NotifyProgressEventArgs)
        ' Progress can arrive from another thread, so it is re-posted with BeginInvoke and the bar
        ' is only touched on the form's thread.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New NotifyProgressHandler(AddressOf LL_NotifyProgress), sender, e)
        Else
            ' At 100 the bar is hidden. Any lower value shows the bar at that percentage, so 40
            ' sets Value to 40.
            If e.Percentage = 100 Then
                Me.pgb01.Visible = False
                Return
            Else
                Me.pgb01.Visible = True
                Me.pgb01.Value = e.Percentage
            End If
        End If
        MessageBox.Show("100 %")
    End Sub

    Private Sub but01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but01.Click
        Close()
    End Sub

    Private Sub frmPREVIEW_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        ' The preview stays 200 pixels shorter than the form.
        LLPreview.Height = Me.Height - 200
        LLPreview.Width = Me.Width - 100
    End Sub

    ''' <summary>
    ''' Both buttons simply close the form.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub
End Class
