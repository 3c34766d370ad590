' Stand-in for the Windows shell's "open with the registered program" that Process.Start gives a document, a
' mailto: or a web address: Mono 6.8 hands such a name to no program, on Linux xdg-open does. Compiled as source into
' the programs that open a PDF, mail or web address; elsewhere, and for a missing file, Process.Start as before.
Friend Module modSHELL
    Public Sub subSHELLOPEN(ByVal strDATEI As String)
        If Environment.OSVersion.Platform = PlatformID.Unix AndAlso (strDATEI.StartsWith("mailto:") OrElse strDATEI.StartsWith("http") OrElse IO.File.Exists(strDATEI)) Then
            Process.Start("xdg-open", """" & Replace(strDATEI, "\", "/") & """")
        Else
            Process.Start(strDATEI)
        End If
    End Sub
End Module
