Partial Public Class frm20162_ZeitmodellWochen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form sees every key first (KeyPreview); any key sets the flag, whatever its code or
    ''' modifiers.
    ''' </summary>
    Private Sub frm20162_ZeitmodellWochen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Nothing here resets the flag, so it stays True after the first key press.
        bolPc20162 = True
    End Sub
End Class
