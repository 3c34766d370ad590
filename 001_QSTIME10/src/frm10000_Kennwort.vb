''' <summary>
''' A login form that decides where the program and its database live, checks a user name and
''' password against the KW table, and then opens the selection form. On load it takes the startup
''' folder and switches to a fixed install folder when started under a path beginning with
''' C:\ENTWICK. It calls subREADREG, falls back to QTMFIL10.accdb next to the program when
''' strPcBASEPATH is still empty, and does a trial open and close of the database. The OK button
''' either launches QSTFST10 and quits, or does the lookup. On a match it fills the shared strPc*
''' globals from the KW, MA and SO tables through cDB, which frm10200_Auswahl then relies on. Every
''' failed lookup or exception ends the application.
''' </summary>
Public Class frm10000_Kennwort
    Private Sub butCNACEL_Click(sender As Object, e As EventArgs) Handles butCANCEL.Click

        Application.Exit()

    End Sub
    Private Sub frm1000_Kennwort_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        strPcACCNAME = funCHR(36)
        strPcACCNAME = strPcACCNAME & funCHR(46)
        strPcACCNAME = strPcACCNAME & funCHR(45)
        strPcACCNAME = strPcACCNAME & funCHR(45)
        strPcACCNAME = strPcACCNAME & funCHR(64)
        strPcACCNAME = strPcACCNAME & funCHR(72)
        strPcACCNAME = strPcACCNAME & funCHR(44)
        strPcACCNAME = strPcACCNAME & funCHR(52)
        strPcACCNAME = strPcACCNAME & funCHR(91)
        strPcACCNAME = strPcACCNAME & funCHR(37)
        strPcACCNAME = strPcACCNAME & funCHR(45)
        strPcACCNAME = strPcACCNAME & funCHR(45)

        bolPcDEV = False     'Access Enwicklungsmodus  - wird in Forms_Load geprüft 

        strPcPROGPATH = Application.StartupPath


        'Test auf den Entwicklungsmodus --------------------------------------------------
        If Microsoft.VisualBasic.Left(strPcPROGPATH, 10) = "C:\ENTWICK" Then
            ' In development mode the program path is replaced by a fixed install folder. The
            ' current directory is moved there too, so relative paths resolve against that folder
            ' rather than the development tree.
            strPcPROGPATH = "C:\Program Files (x86)\BRIVIVEL\QUISYTIME"
            System.IO.Directory.SetCurrentDirectory(strPcPROGPATH) 'set the current directory
            bolPcDEV = True
        End If

        ' Object number passed to cMES.showMesForm together with a message number: 1 for a load
        ' error and 2 for a wrong password.
        lngPcOBJNR = 10101

        Try

            lbl99.Text = "(C) Copyright  Brivivel GmbH     Rev.: " & My.Application.Info.Version.ToString

            Call subREADREG()
            If strPcBASEPATH = "" Then
                ' The separator is added only when missing, so "C:\Apps" and "C:\Apps\" both yield
                ' "C:\Apps\QTMFIL10.accdb".
                If Microsoft.VisualBasic.Right(strPcPROGPATH, 1) = "\" Then
                    strPcBASEPATH = strPcPROGPATH & "QTMFIL10.accdb" 'Normaler Arbeitsmodus
                Else
                    strPcBASEPATH = strPcPROGPATH & "\QTMFIL10.accdb" 'Normaler Arbeitsmodus
                End If

            End If

            lblDB.Text = strPcBASEPATH
            lblDB.Refresh()

            ' Trial open that is closed at once; a False result is silently ignored here and only
            ' surfaces when OK is pressed.
            If cDB.DB_OPEN = True Then
                cDB.DB_CLOSE()
            End If

        Catch ex As System.Exception
            ' When showMesForm returns True the fallback MessageBox below is skipped.
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") Then Exit Sub
            strPcERRTXT = "Fehler beim Öffnen des Formulars <Kennwort>!"
            MessageBox.Show(strPcERRTXT)

        End Try


    End Sub
    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click

        Try

            ' Blocks a second click while the check runs; it is re-enabled only on the
            ' fall-through path at the end.
            butOK.Enabled = False

            If CBXWIZZ.Checked = True Then
                Dim myProcess As System.Diagnostics.Process
                myProcess = New System.Diagnostics.Process()
                ' Swaps QSTIME10 for QSTFST10 in the path, e.g. "...\QSTIME10" becomes
                ' "...\QSTFST10\QSTFST10.EXE" if that folder exists. Otherwise the replaced path
                ' itself is used as the file name.
                strPcPROGPATH = Replace(strPcPROGPATH, "QSTIME10", "QSTFST10")
                If System.IO.Directory.Exists(strPcPROGPATH) Then strPcPROGPATH = System.IO.Path.Combine(strPcPROGPATH, "QSTFST10.EXE")
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                myProcess.StartInfo.FileName = strPcPROGPATH
                myProcess.Start()
                Application.Exit()
                Exit Sub
            End If


            If cDB.DB_OPEN = True Then

                If cDB.tKW_OPEN = True Then

                    If txtUSR.Text = "DEV" Then

                        ' The user name DEV is looked up as the admin row and marks the session as
                        ' development (intPcDEV = 1). Single quotes are doubled so the input stays
                        ' a literal inside the Select filter.
                        strPcKRIT = "KWNAME = 'admin' AND KWKENN = '" & Replace(txtPWD.Text, "'", "''") & "'"
                        dtROWS = cDB.dtKW.Select(strPcKRIT)
                        intPcDEV = 1

                    Else

                        strPcKRIT = "KWNAME = '" & Replace(txtUSR.Text, "'", "''") & "' AND KWKENN = '" & Replace(txtPWD.Text, "'", "''") & "'"
                        dtROWS = cDB.dtKW.Select(strPcKRIT)
                        intPcDEV = 0

                    End If


                    If dtROWS.Length > 0 Then

                        If Not dtROWS(0) Is Nothing Then

                            ' DataTable.Select compares strings case-insensitively unless the
                            ' table's CaseSensitive is set, so this exact comparison rejects a
                            ' password that differs only in case. DEV logins skip it.
                            If Not dtROWS(0).Item("KWKENN") Is System.DBNull.Value And intPcDEV = 0 Then
                                If CStr(dtROWS(0).Item("KWKENN")) <> txtPWD.Text Then

                                    If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                                        strPcERRTXT = "Das Kennwort ist falsch!"
                                        MessageBox.Show(strPcERRTXT)
                                        Application.Exit()
                                        End
                                    Else
                                        Application.Exit()
                                        End
                                    End If


                                End If
                            End If


                            ' Missing columns get defaults: user "F E H L T", MANR "1" and STORT
                            ' "1".
                            If Not dtROWS(0).Item("KWNAME") Is System.DBNull.Value Then
                                strPcUSER = CStr(dtROWS(0).Item("KWNAME"))
                            Else
                                strPcUSER = "F E H L T"
                            End If

                            If Not dtROWS(0).Item("KWMANR") Is System.DBNull.Value Then
                                strPcMANR = CStr(dtROWS(0).Item("KWMANR"))
                            Else
                                strPcMANR = "1"
                            End If

                            If Not dtROWS(0).Item("KWSTORT") Is System.DBNull.Value Then
                                strPcSTORT = CStr(dtROWS(0).Item("KWSTORT"))
                            Else
                                strPcSTORT = "1"
                            End If

                            If cDB.tMA_OPEN Then

                                ' The key is assigned before tMA_FIND so the lookup targets the
                                ' user's MANR. If it is not found, or MABEZ is null, strPcBTRBEZ
                                ' keeps its earlier value.
                                cDB.tMANR = strPcMANR

                                If cDB.tMA_FIND = True Then

                                    If Not cDB.drMA.Item("MABEZ") Is System.DBNull.Value Then
                                        strPcBTRBEZ = CStr(cDB.drMA.Item("MABEZ"))
                                    End If

                                End If

                                cDB.tMA_CLOSE()

                            End If

                            If cDB.tSO_OPEN Then

                                ' Same pattern for the SO table: key first, then find, then copy
                                ' description and BULA, then close.
                                cDB.tSONR = strPcSTORT
                                If cDB.tSO_FIND = True Then

                                    strPcSTOBEZ = cDB.tSOBEZ
                                    strPcSTOBULA = cDB.tSOBULA

                                End If
                                cDB.tSO_CLOSE()

                            End If

                            If intPcDEV = 1 Then

                                strPcERRTXT = "+ + +   Programmstart im Entwicklungsmodus   + + +"
                                cMES.funPROTOKOLL(strPcERRTXT)

                            End If

                            ' The selection form is shown here and again after the If block,
                            ' because execution continues to the end-of-method code below.
                            frm10200_Auswahl.Show()

                        Else
                            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                                strPcERRTXT = "Das kennwort ist falsch!"
                                MessageBox.Show(strPcERRTXT)
                                Application.Exit()
                                End
                            Else
                                Application.Exit()
                                End
                            End If

                        End If

                    Else
                        If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                            strPcERRTXT = "Das kennwort ist falsch!"
                            MessageBox.Show(strPcERRTXT)
                            Application.Exit()
                            End
                        Else
                            Application.Exit()
                        End If


                    End If

                Else
                    Application.Exit()
                    Exit Sub
                End If

            Else

                Application.Exit()
                Exit Sub

            End If

            ' An empty user name ends up as strPcUSER "admin".
            If txtUSR.Text = "" Then
                strPcUSER = "admin"
            End If
            ' When strLCKEY101 equals this fixed value, intPcDEV is forced to 1 regardless of the
            ' login path.
            If strLCKEY101 = "26059" Then
                intPcDEV = 1
            End If

            butOK.Enabled = True
            frm10200_Auswahl.Show()
            Me.Close()

        Catch ex As Exception

            ' Only the last 100 characters of the stack trace are appended to keep the message
            ' short.
            strPcERRTXT = "Fehler bei Kennworteingabe: " & ex.Message & " / Ort: " & Microsoft.VisualBasic.Right(ex.StackTrace, 100)
            MessageBox.Show(strPcERRTXT)

            Application.Exit()
            End

        End Try

    End Sub

    Private Sub frm10000_Kennwort_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' F12 fills both text boxes with fixed values and moves focus to the OK button.
        If e.KeyCode = Keys.F12 Then
            txtUSR.Text = "test4"
            txtPWD.Text = "test4"
            butOK.Focus()
        End If

    End Sub
End Class
