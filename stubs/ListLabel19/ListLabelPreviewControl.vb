' Stand-in for combit.ListLabel19.ListLabelPreviewControl (combit List & Label 19), which cannot be had:
' it shows the plain text that ListLabel.Print() writes, in a read-only text box that fills the control.

Namespace Global.combit.ListLabel19

    Public Class ListLabelPreviewControl
        Inherits UserControl

        Private ReadOnly txtAUSGABE As New TextBox With {.Font = New Font(FontFamily.GenericMonospace, 9), .Multiline = True, .ReadOnly = True,
            .WordWrap = False, .ScrollBars = ScrollBars.Both, .BackColor = SystemColors.Window, .Dock = DockStyle.Fill}

        Public Property AllowRbuttonUsage As Boolean
        ''' <summary>
        ''' Setting CurrentPage here only stores the number and changes nothing shown, while the
        ''' real preview control moves to that page.
        ''' </summary>
        Public Property CurrentPage As Integer
        Public Property ForceReadOnly As Boolean
        Public Property SlideshowMode As Boolean
        Public Property FileName As String
        Public ReadOnly Property ToolbarButtons As New ToolbarButtonStates

        Public Class ToolbarButtonStates
            Public [Exit], GotoFirst, GotoLast, GotoNext, GotoPrev, NextFile, PageRange, PreviousFile, PrintAllPages, PrintCurrentPage,
                PrintToFax, SaveAs, SearchNext, SearchOptions, SearchStart, SearchText, SendTo, SlideshowMode, ZoomCombo, ZoomReset,
                ZoomRevert, ZoomTimes2 As LlButtonState
        End Class

        Public Sub New(container As IContainer)
            container.Add(Me)
            Controls.Add(txtAUSGABE)
        End Sub

        Friend Sub ShowText(strTEXT As String)
            txtAUSGABE.Text = strTEXT
        End Sub
    End Class

End Namespace
