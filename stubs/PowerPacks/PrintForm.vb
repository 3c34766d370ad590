' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.PrintForm (Visual Basic Power Packs), which cannot
' be had. Print takes an image of the form's currently visible client area from the screen, as the real one
' does (Mono's Control.DrawToBitmap leaves out the child controls), and, as PrintAction says, shows it in a
' print preview, saves it to PrintFileName (as a PNG image) or sends it to the printer.
Imports System.Drawing.Printing

Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Public Property Form As Form
        Public Property DocumentName As String = "document"
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrinterSettings As PrinterSettings
        Public Property PrintFileName As String

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Print()
            Using bmpFORM As New Bitmap(Form.ClientSize.Width, Form.ClientSize.Height)
                Using g = Graphics.FromImage(bmpFORM)
                    g.CopyFromScreen(Form.PointToScreen(Point.Empty), Point.Empty, Form.ClientSize)
                End Using
                If PrintAction = PrintAction.PrintToFile Then
                    bmpFORM.Save(PrintFileName)
                    Return
                End If
                Using docFORM As New PrintDocument With {.DocumentName = DocumentName}
                    If PrinterSettings IsNot Nothing Then docFORM.PrinterSettings = PrinterSettings
                    AddHandler docFORM.PrintPage, Sub(sender As Object, e As PrintPageEventArgs) e.Graphics.DrawImage(bmpFORM, e.MarginBounds.Location)
                    If PrintAction = PrintAction.PrintToPreview Then
                        Using dlgPREVIEW As New PrintPreviewDialog With {.Document = docFORM}
                            dlgPREVIEW.ShowDialog(Form)
                        End Using
                    Else
                        docFORM.Print()
                    End If
                End Using
            End Using
        End Sub
    End Class

End Namespace
