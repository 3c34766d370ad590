<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm20162_ZeitmodellWochen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The KZA and KZE fields are unmasked TextBoxes with one pair per row digit, declared apart
    ''' from the row blocks above. Row 1 lists KZA first, while rows 2 to 7 list KZE first.
    ''' </summary>
    Friend WithEvents txt1KZA As System.Windows.Forms.TextBox
    Friend WithEvents txt1KZE As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt2KZE As System.Windows.Forms.TextBox
    Friend WithEvents txt2KZA As System.Windows.Forms.TextBox
    Friend WithEvents txt3KZE As System.Windows.Forms.TextBox
    Friend WithEvents txt3KZA As System.Windows.Forms.TextBox
    Friend WithEvents txt4KZE As System.Windows.Forms.TextBox
    Friend WithEvents txt4KZA As System.Windows.Forms.TextBox
    Friend WithEvents txt5KZE As System.Windows.Forms.TextBox
    Friend WithEvents txt5KZA As System.Windows.Forms.TextBox
    Friend WithEvents txt6KZE As System.Windows.Forms.TextBox
    Friend WithEvents txt6KZA As System.Windows.Forms.TextBox
    Friend WithEvents txt7KZE As System.Windows.Forms.TextBox
    Friend WithEvents txt7KZA As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label

    ''' <summary>
    ''' A field declared with Dim at class level is Private to this form and lasts as long as the
    ''' form instance. strWERT starts as Nothing, so code that reads it before assigning it must
    ''' allow for a null reference.
    ''' </summary>
    Dim strWERT As String
    ''' <summary>
    ''' strAKT is private per-instance state like strWERT and also starts as Nothing. Methods of
    ''' this form that use it share one value, so the order in which they assign and read it
    ''' matters.
    ''' </summary>
    Dim strAKT As String


    ''' <summary>
    ''' intTAG is a private Integer field. It starts at 0 for each new form instance and keeps its
    ''' value between calls until it is assigned again.
    ''' </summary>
    Dim intTAG As Integer

End Class
