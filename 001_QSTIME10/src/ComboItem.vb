''' <summary>
''' Eintrag einer ComboBox: angezeigter Text und zugehöriger Wert. ToString liefert den Text.
''' </summary>
Public Class ComboItem
    Public Property Text As String
    Public Property Value As Object

    Public Sub New(ByVal strTEXT As String, ByVal objWERT As Object)
        Text = strTEXT
        Value = objWERT
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
