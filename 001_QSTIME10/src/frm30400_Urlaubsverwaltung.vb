Partial Public Class frm30400_Urlaubsverwaltung
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Dim intANFMO As Integer
    Dim intANFJA As Integer
    ''' <summary>
    ''' Initializers run before the constructor, while intANFMO and intANFJA are still 0, so intMO
    ''' and intJA also start at 0.
    ''' </summary>
    Dim intMO As Integer = intANFMO
    Dim intJA As Integer = intANFJA
    Dim strMOTEXT As String = ""
    Dim bolAKTMOJA As Boolean = False
    Dim intALTMO As Integer = 0
    ''' <summary>
    ''' The number is the upper bound, not the count, so this array has six entries, 0 to 5.
    ''' </summary>
    Dim intERSTTG(5) As Integer
    Dim strALTPNNR As String = ""
    Dim arrLBL(59, 37) As Integer
    ''' <summary>
    ''' These five arrays share upper bound 9, giving ten slots each, so one index reaches the
    ''' matching slot in all of them.
    ''' </summary>
    Dim strARRPERS(9) As String
    Dim strARRVOR(9) As String
    Dim strARRNACH(9) As String
    Dim intBACK(9) As Integer
    Dim intFRONT(9) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base disposal run even when components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
