''' <summary>
''' Holds the shared input-check patterns, each matching one allowed character, a wait helper and
''' the shared SQL text; the patterns also let tab, CR, LF, backspace and Chr(24) through.
''' </summary>
Module modDECLARATIVES
    Public IntegerInputPattern As New System.Text.RegularExpressions.Regex("[0123456789" & vbTab & vbCr & vbLf & Chr(8) & Chr(24) & "]")
    Public reNUMDAT As New System.Text.RegularExpressions.Regex("[0123456789.\t\n\r\u0008\u0018]")
    Public DecimalInputPattern As New System.Text.RegularExpressions.Regex("[0123456789,\t\n\r\u0008\u0018]")
    Public TimeInputPattern As New System.Text.RegularExpressions.Regex("[0123456789:\t\n\r\u0008\u0018]")
    Public reALPHAGROSS As New System.Text.RegularExpressions.Regex("[0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÜ\-\t\n\r\u0008\u0018]")


    ''' <summary>
    ''' Loops until the deadline, calling DoEvents so the form stays responsive, and returns at once
    ''' when ms is zero or negative.
    ''' </summary>
    Public Sub subWAIT(ByVal ms As Integer)
        Dim objNow As DateTime = DateTime.Now.AddMilliseconds(ms)
        While (objNow > DateTime.Now)
            Application.DoEvents()
        End While
    End Sub

    Public strPcSQL As String
End Module
