''' <summary>
''' Startet ein Programm in einem eigenen Prozess wie der Benutzer (für Wege, die mit End den Prozess beenden):
''' mono QSYTIME.Tests.exe PROGRAMM [Feld=Wert …]. Die Felder (z. B. strLCKEY211) sind die, die die zweite
''' Schlüsseldatei der Installation liefert; ohne sie ist es der Start aus dem README. Meldungsfenster werden
''' beantwortet (QST_ANTWORTEN=Yes,No,…) und ihr Text steht als "MELDUNG: …" auf der Ausgabe. Eingaben in das
''' erste Fenster: QST_EINGABEN=txtUSR=admin;txtPWD=x;butOK (Steuerelement=Text; ohne "=" wird es geklickt, ein Haken gesetzt).
''' </summary>
Module Starter
    Sub Main(args() As String)
        Dim asm As Reflection.Assembly = Reflection.Assembly.Load(args(0))
        For Each strFELD In args.Skip(1)
            Dim arrTEIL() As String = strFELD.Split("="c)
            asm.GetTypes().Select(Function(t) t.GetField(arrTEIL(0))).First(Function(f) f IsNot Nothing).SetValue(Nothing, arrTEIL(1))
        Next
        For Each strANTWORT In (Environment.GetEnvironmentVariable("QST_ANTWORTEN") & "").Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            Antworten.Enqueue(CType([Enum].Parse(GetType(DialogResult), strANTWORT), DialogResult))
        Next
        MeldungenBeantworten()
        Dim strEINGABEN As String = Environment.GetEnvironmentVariable("QST_EINGABEN") & ""
        Dim timEIN As New Timer With {.Interval = 500, .Enabled = strEINGABEN <> ""}
        AddHandler timEIN.Tick, Sub()
                                    ' nicht, solange ein Meldungsfenster das Fenster sperrt (ein Klick darauf verfiele)
                                    If Application.OpenForms.Count = 0 OrElse Not Application.OpenForms(0).Visible OrElse Not Application.OpenForms(0).Enabled Then Exit Sub
                                    ' nicht aus einem DoEvents heraus, das noch im Laden des Fensters läuft
                                    If New StackTrace().GetFrames().Any(Function(f) f.GetMethod().Name = "DoEvents") Then Exit Sub
                                    timEIN.Stop()
                                    For Each strEIN In strEINGABEN.Split(";"c)
                                        Dim ctl As Control = Application.OpenForms(0).Controls.Find(strEIN.Split("="c)(0), True)(0)
                                        If strEIN.Contains("=") Then
                                            ctl.Text = strEIN.Split("="c)(1)
                                        ElseIf TypeOf ctl Is CheckBox Then
                                            CType(ctl, CheckBox).Checked = True
                                        Else
                                            CType(ctl, Button).PerformClick()
                                        End If
                                    Next
                                End Sub
        asm.EntryPoint.Invoke(Nothing, New Object() {args.Take(0).ToArray()})
    End Sub

    ''' <summary>Startet das Programm über diesen Starter und wartet (höchstens intSEK) auf sein Ende; gibt die Ausgabe zurück.</summary>
    Public Function StarteProzess(intSEK As Integer, ParamArray args() As String) As String
        Dim psi As New ProcessStartInfo("mono", """" & GetType(Starter).Assembly.Location & """ " & String.Join(" ", args)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Dim p As Process = Process.Start(psi)
        Dim tskAUS = p.StandardOutput.ReadToEndAsync()
        If Not p.WaitForExit(intSEK * 1000) Then p.Kill()
        Return tskAUS.Result
    End Function
End Module
