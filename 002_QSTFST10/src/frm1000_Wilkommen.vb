Imports Microsoft.Win32

''' <summary>
''' Shows the first page of the setup wizard, fills in the introduction text and works out the
''' install folder. The install folder is kept in strPcINSTPATH, which the PDF and "weiter" handlers
''' below read, so the Load handler must run before either of them. On "weiter" the form builds a
''' database file path inside that folder and looks for the file. If the file exists, it opens
''' conFIL on it and moves to the password form; if not, it moves to database setup. The form stays
''' open in both cases, and only "beenden" closes the application.
''' </summary>
Public Class frm1000_Wilkommen

    Private Sub frm1000_Wilkommen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '########################################################################

        Const strREGPFAD As String = "Software\BRIVIVEL\QSYTIME"

        Dim strREGINH As String
        Dim strREGINH2 As String

        Dim rkey As Microsoft.Win32.RegistryKey

        '########################################################################

        rkey = Registry.CurrentUser.OpenSubKey(strREGPFAD)

        '########################################################################

        If (rkey Is Nothing) Then
            ' A missing key leaves both strings empty, and so does a missing value inside an
            ' existing key, so neither string is Nothing after this block.
            strREGINH = ""
            strREGINH2 = ""
        Else
            Dim reg_value As Object
            Dim reg_progpath As Object
            Dim reg_wizzard As Object

            reg_value = rkey.GetValue("basepath")
            reg_progpath = rkey.GetValue("progpath")
            reg_wizzard = rkey.GetValue("wizzard")
            rkey.Close()

            If reg_value Is Nothing Then
                strREGINH = ""
            Else
                strREGINH = CType(reg_value, String)
            End If

            If reg_progpath Is Nothing Then
                strREGINH2 = ""
            Else
                strREGINH2 = CType(reg_progpath, String)
            End If
        End If


        '########################################################################
        ' aktuellen INSTALL-Pfad feststellen 
        '########################################################################
        strPcINSTPATH = Application.StartupPath

        ' UCase makes the check case-insensitive over the first ten characters, so a start folder
        ' under "c:\entwick..." is replaced by the fixed folder C:\QUISYTIME.
        If UCase(Strings.Left(strPcINSTPATH, 10)) = "C:\ENTWICK" Then
            strPcINSTPATH = "C:\QUISYTIME"
        End If

        ' File names are appended straight onto this path, so it must end in a backslash:
        ' "C:\QUISYTIME" becomes "C:\QUISYTIME\", and a path that already ends in one is left as
        ' it is.
        If Microsoft.VisualBasic.Right(strPcINSTPATH, 1) <> "\" Then
            strPcINSTPATH = strPcINSTPATH & "\"
        End If


        Dim str01 As String

        ' vbLf breaks the text into lines inside lbl02, which is 600 by 100 pixels and centres its
        ' text; longer text may not fit.
        str01 = "Damit Sie möglichst schnell mit QUISY Time arbeiten können, leitet Sie dieser Assistent durch die ersten erforderlichen Einstellungen." & vbLf

        str01 = str01 & "Sie können sich auch eine Anleitung in Form einer PDF-Datei anzeigen lassen. Klicken Sie hierzu auf die Schaltfläche  [PDF]." & vbLf

        str01 = str01 & "Sie werden im Verlauf des Assistenten Ihre E-Mail-Zugangsdaten und evtl. die Zugangsdaten für den FTP-Server für den Datenaustausch mit den Stempeluhren benötigen." & vbLf & vbLf

        str01 = str01 & "Bitte klicken Sie auf  [weiter]  , um zum ersten Formular zu gelangen."


        lbl02.Text = str01


        '########################################################################
    End Sub

    ''' <summary>
    ''' Application.Exit closes every open form, not just this one.
    ''' </summary>
    Private Sub butENDE_Click(sender As Object, e As EventArgs) Handles butENDE.Click
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Builds the database path and password, then chooses the next wizard step depending on
    ''' whether the file exists.
    ''' </summary>
    Private Sub butWEITER_Click(sender As Object, e As EventArgs) Handles butWEITER.Click

        Dim strTMPD As String
        Dim strTMPK As String

        Dim strPCTMP As String

        ' Mid counts from 1, so Mid(strPCTMP, 16, 1) is the sixteenth character of this table; the
        ' calls below pick single characters by position, and changing the table changes both the
        ' file name and the password.
        strPCTMP = "ABCDEFGHIJKLMOPQRSTUVWXYZ!§$%&/()=?+*'#_:;,.-0123456789abcdefghijklmnopqrstuvwxyz"

        '########################################################################
        '########################################################################
        strTMPD = strPcINSTPATH & Mid(strPCTMP, 16, 1)

        strTMPD = strTMPD & Mid(strPCTMP, 19, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 13, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 6, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 9, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 12, 1)

        strTMPD = strTMPD & Mid(strPCTMP, 47, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 46, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 44, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 56, 1)

        strTMPD = strTMPD & Mid(strPCTMP, 58, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 58, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 59, 1)
        strTMPD = strTMPD & Mid(strPCTMP, 57, 1)
        '########################################################################

        strTMPK = Mid(strPCTMP, 78, 1)
        ' The password is built the same way, fourteen characters taken by position from the
        ' table.
        strTMPK = strTMPK & Mid(strPCTMP, 47, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 30, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 64, 1)

        strTMPK = strTMPK & Mid(strPCTMP, 49, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 33, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 5, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 46, 1)

        strTMPK = strTMPK & Mid(strPCTMP, 26, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 68, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 48, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 31, 1)

        strTMPK = strTMPK & Mid(strPCTMP, 15, 1)
        strTMPK = strTMPK & Mid(strPCTMP, 35, 1)


        '########################################################################
        '########################################################################
        If IO.File.Exists(strTMPD) = True Then
            ' The ACE OLE DB provider opens the file with the password set through the Jet
            ' OLEDB:Database Password property.
            strCONFIL = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strTMPD & ";"
            strCONFIL = strCONFIL & "Jet OLEDB:Database Password=" & strTMPK

            conFIL.Close()                      ' nach erneutem [weiter] nicht doppelt öffnen
            conFIL.ConnectionString = strCONFIL

            ' The connection is opened before the password form is shown and is not closed here.
            conFIL.Open()

            ' Kennwort-Formular aufrufen 
            frm1035_Kennwort.Show()

        Else

            '#####################################################################
            frm1025_Datenbank.Show()
        End If


        '########################################################################
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim strDATCONV As String


        ' Process.Start opens the PDF with the program Windows has registered for that file type.
        strDATCONV = strPcINSTPATH & "QT_FIRST_STEPS.PDF"
        subSHELLOPEN(strDATCONV)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Button2 is hidden in the designer, so this handler only runs if the button is made
        ' visible.
        frm1300_Abteilung.Show()
    End Sub

End Class
