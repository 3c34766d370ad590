''' <summary>
''' Zugriff auf die Hauptauswahl (Menü), z.B. um sie nach dem Schließen einer Maske wieder
''' freizugeben.
''' </summary>
Public Class clsMAIN
    Public Shared ReadOnly Property frmAuswahl As frm10200_Auswahl
        Get
            Return My.Forms.frm10200_Auswahl
        End Get
    End Property
End Class
