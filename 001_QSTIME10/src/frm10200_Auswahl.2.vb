#Region "Imports"
Imports System.IO
Imports Microsoft.Win32
Imports SEV.QSTIME10.My.Resources
Imports com.sev.tools
Imports QSTIME10.clsSTREAM
Imports QSTIME10.modErrorLogging
Imports SEV.QSTIME10
Imports combit.ListLabel19
Imports SEV.QSTIME10.Webservices
#End Region

Partial Public Class frm10200_Auswahl
    Inherits System.Windows.Forms.Form

#Region "Form Events"
    ''' <summary>
    ''' Runs the shutdown sequence. The order matters: confirmation first, then ending the helper
    ''' process, then the file swap, then exit.
    ''' </summary>
    Private Sub frm1020_Auswahl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Mono ruft FormClosing beim Application.Exit unten noch einmal auf: nach dem Ja nicht erneut fragen
        If bolEXIT Then Exit Sub
        ' The flag is set before the question, so it stays True even when the user answers No.
        bolCLOSE = True
        strMELD = "Möchten Sie QUISY Time beenden?"
        ' Button2 is the default, so pressing Enter answers No and keeps the program open.
        Dim result As DialogResult = MessageBox.Show(strMELD, "Bitte bestätigen!", _
                              MessageBoxButtons.YesNo, _
                              MessageBoxIcon.Question, _
                              MessageBoxDefaultButton.Button2)
        ' Cancelling here leaves the form open and skips every step below.
        If result = DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If

        ' Only the first process with that name is killed; if none is running, nothing happens.
        Dim strPROC() As Process = Process.GetProcessesByName("QSTSTR10")
        If strPROC.Length > 0 Then strPROC(0).Kill()

        ' Pauses after the kill and before any file is touched.
        subWAIT(1000)

        Dim pf As String = Application.StartupPath

        ' Left takes the first ten characters and UCase makes the test case-insensitive. For
        ' example, a startup path of "C:\Entwick\Bin" becomes "C:\ENTWICK", so the fixed install
        ' folder is used as the program folder instead.
        If UCase$(Strings.Left(pf, 10)) = "C:\ENTWICK" Then
            Directory.SetCurrentDirectory("C:\Program Files (x86)\BRIVIVEL\QUISYTIME")
            pf = My.Computer.FileSystem.CurrentDirectory
        End If

        Dim bolERROR As Boolean = False

        Dim F As String
        F = Path.Combine(pf, "UPDATE")

        ' The swap needs all three to exist: the UPDATE folder, the new file inside it, and the
        ' current file beside the program.
        If Directory.Exists(F) Then
            If File.Exists(Path.Combine(F, strSTART)) Then
                Dim S As String
                S = Path.Combine(pf, strSTART)

                If File.Exists(S) Then
                    Dim fnr As Integer
                    ' FreeFile supplies an unused file number for the legacy FileOpen call.
                    fnr = FreeFile()

                    ' Opening with LockReadWrite tests whether the current file is in use. A
                    ' failure only sets bolERROR, and Finally releases the handle either way.
                    Try
                        FileOpen(fnr, S, OpenMode.Binary, OpenAccess.ReadWrite, _
                                  OpenShare.LockReadWrite)
                    Catch
                        bolERROR = True
                    Finally
                        FileClose(fnr)
                    End Try

                    ' File.Copy is called without overwrite, so the old file must be deleted first
                    ' or the copy would throw. The update file is left in UPDATE.
                    If Not bolERROR Then
                        File.Delete(S)
                        File.Copy(Path.Combine(F, strSTART), S)
                    End If
                End If
            End If
        End If

        ' Ends the message loop and closes all forms.
        bolEXIT = True
        Application.Exit()
    End Sub

#End Region

End Class
