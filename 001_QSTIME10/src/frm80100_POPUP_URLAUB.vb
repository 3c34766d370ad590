''' <summary>
''' Closes the leave-request notice when its only button is clicked.
''' </summary>
Public Class frm80100_POPUP_URLAUB


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
