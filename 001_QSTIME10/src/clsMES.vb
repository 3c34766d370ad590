Imports System.IO

''' <summary>
''' Meldungen der Masken: Text aus tblMessage (QTMMES10) in frmMESSAGE, Protokollzeile und
''' Fehler-E-Mail an den Entwickler. Einzige Instanz ist cMES in modDECLARATIVES.
''' </summary>
Public Class clsMES
    Public strEXMES As String = ""
    Public strEXROW As String = ""
    Private strMAILENTW As String = "service@helpdesk.example"

    ''' <summary>
    ''' Zeigt die Meldung (Objekt, Nummer, Sprache) aus tblMessage modal in frmMESSAGE; die Antwort
    ''' steht danach in intRESP. False, wenn es keine Meldung gibt: dann zeigt der Aufrufer seine
    ''' eigene MessageBox.
    ''' </summary>
    Public Function showMesForm(ByVal lngOBJ As Long, ByVal intNR As Integer, ByVal strSPRACHE As String) As Boolean
        Try
            cDB.tMESOBJ = ""
            If Not cDB.tMESFIND(lngOBJ, intNR, strSPRACHE) Or cDB.tMESOBJ = "" Then Return False
            Using frmMES As New frmMESSAGE
                frmMES.ShowDialog()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Hängt eine Zeile (Zeit, Benutzer, Mandant/Standort, Text) an QT_PROTOKOLL.TXT im Ordner
    ''' der Datenbank an.
    ''' </summary>
    Public Function funPROTOKOLL(ByVal strTEXT As String) As Boolean
        Try
            Dim strDATEI As String = Path.Combine(Path.GetDirectoryName(strPcBASEPATH), "QT_PROTOKOLL.TXT")
            File.AppendAllText(strDATEI, Format(Now, "dd.MM.yyyy HH:mm:ss") & " - " & strPcUSER & " - " &
                               strPcMANR & "/" & strPcSTORT & " - " & strTEXT & Environment.NewLine)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sendet den Fehlertext über den SMTP-Server aus tblParameter (Mandant/Standort) an den
    ''' Entwickler.
    ''' </summary>
    Public Sub sendERRMAIL(ByVal strTEXT As String)
        Try
            With cDB
                If .tPF_OPEN Then .tPF_FIND()
                Dim SMTP As New System.Net.Mail.SmtpClient(.tPFSMTP)
                If IsNumeric(.tPFEMPORT) Then SMTP.Port = CInt(.tPFEMPORT)
                SMTP.EnableSsl = .tPFEMSSL
                If .tPFEMAUTH Then SMTP.Credentials = New System.Net.NetworkCredential(.tPFEMUSR, .tPFEMPWD)
                Dim strABS As String = .tPFEMEIG
                If strABS = "" Then strABS = .tPFEMUSR
                SMTP.Send(strABS, strMAILENTW, "QUISY Time - Fehlermeldung " & strPcMANR & "/" & strPcSTORT & " (" & strPcUSER & ")", strTEXT)
            End With
        Catch ex As Exception
            strPcERRTXT = "Fehler beim Senden der E-Mail: " & ex.Message
            MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
