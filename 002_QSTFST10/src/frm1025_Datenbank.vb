Imports System.IO

''' <summary>
''' Wizard step that fills its message label on load and, on "weiter", opens the shared connection
''' conFIL and shows frm1035_Kennwort.
''' </summary>
Public Class frm1025_Datenbank

    ''' <summary>
    ''' Builds the prompt in the shared strPcMELD string, joined by a line feed, and shows it in
    ''' lbl02.
    ''' </summary>
    Private Sub frm1025_Datenbank_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strPcMELD = "Der Assistent hat die Datenbank nicht gefunden, in der die Einstellungen gespeichert werden sollen." & vbLf
        strPcMELD = strPcMELD & "Bitte wählen Sie die Datenbank  QTMFIL10.accdb  aus und klicken dann auf  [weiter]."
        lbl02.Text = strPcMELD
    End Sub

    ''' <summary>
    ''' Only an OK result copies the chosen path into txtDB and, as Windows' dialog does, makes its folder the
    ''' working folder that [weiter] searches; cancelling leaves the box unchanged.
    ''' </summary>
    Private Sub butDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDB.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDB.Text = OpenFileDialog1.FileName
            Directory.SetCurrentDirectory(Path.GetDirectoryName(OpenFileDialog1.FileName))
        End If
    End Sub

    Private Sub butWEITER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWEITER.Click

        Dim strPcWAS As String
        Dim strPcCODE As String

        ' The folder comes from the process's current directory; when its first 10 characters
        ' match the prefix below, case-insensitively, a fixed folder is used instead.
        strPcINSTPATH = My.Computer.FileSystem.CurrentDirectory
        If UCase(Strings.Left(strPcINSTPATH, 10)) = "C:\ENTWICK" Then
            strPcINSTPATH = "C:\QUISYTIME"
        End If
        ' Ensures a trailing backslash so the file name built below can be appended directly.
        If Strings.Right(strPcINSTPATH, 1) <> "\" Then
            strPcINSTPATH = strPcINSTPATH & "\"
        End If

        strPcCODE = "ABCDEFGHIJKLMOPQRSTUVWXYZ!§$%&/()=?+*'#_:;,.-0123456789abcdefghijklmnopqrstuvwxyz"
        ' Mid is 1-based, so each call takes the single character of strPcCODE at that position,
        ' and the characters are appended to the folder path in order.
        strPcWAS = strPcINSTPATH & Mid(strPcCODE, 16, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 19, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 13, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 6, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 9, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 12, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 47, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 46, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 44, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 56, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 58, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 58, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 59, 1)
        strPcWAS = strPcWAS & Mid(strPcCODE, 57, 1)

        ' The connection string is set and the connection opened only when that file exists.
        If (File.Exists(strPcWAS) = True) Then
            strCONFIL = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strPcWAS & ";"
            conFIL.Close()                      ' nach erneutem [weiter] nicht doppelt öffnen
            conFIL.ConnectionString = strCONFIL
            conFIL.Open()
            ' Shows the next step without closing or hiding this form.
            frm1035_Kennwort.Show()
        Else
            ' Otherwise this form stays open behind an error box so the user can try again.
            strPcERRMES = "Bitte wählen Sie die Datenbank  QTMFIL10.accdb  aus!"
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

End Class
