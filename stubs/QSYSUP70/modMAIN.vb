' Stand-in for QSYSUP70.EXE, the remote-maintenance program (Fernwartung) that QTMSYS10 and QSTIME10 start.
' That program is not part of this project; this one only shows a window saying what it stands for.
Module modMAIN

    Public Sub Main()
        Application.EnableVisualStyles()
        Dim frmMAIN As New Form With {.Text = "QSYSUP70 - Fernwartung", .ClientSize = New Size(440, 120), .StartPosition = FormStartPosition.CenterScreen}
        frmMAIN.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = "Fernwartung (QSYSUP70) – Platzhalter." & vbNewLine & "Das Fernwartungsprogramm ist nicht Teil dieser Installation."})
        Application.Run(frmMAIN)
    End Sub

End Module
