<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm10200_Auswahl
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsEINSTELLUNG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsZUGRIFF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsKENNWORT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PLPLTX As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each title panel has its own ShapeContainer, since one container draws shapes on a single
    ''' parent control only.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents PLAWTX As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents PLSDAUS2 As System.Windows.Forms.Panel
    Friend WithEvents BUT31 As System.Windows.Forms.Button
    Friend WithEvents BUT35 As System.Windows.Forms.Button
    Friend WithEvents BUT34 As System.Windows.Forms.Button
    Friend WithEvents BUT33 As System.Windows.Forms.Button
    Friend WithEvents BUT32 As System.Windows.Forms.Button
    Friend WithEvents PLSDAUS3 As System.Windows.Forms.Panel
    Friend WithEvents BUT45 As System.Windows.Forms.Button
    Friend WithEvents BUT44 As System.Windows.Forms.Button
    Friend WithEvents BUT42 As System.Windows.Forms.Button
    Friend WithEvents BUT41 As System.Windows.Forms.Button
    Friend WithEvents PLSDAUS4 As System.Windows.Forms.Panel
    Friend WithEvents BUT55 As System.Windows.Forms.Button
    Friend WithEvents BUT54 As System.Windows.Forms.Button
    Friend WithEvents BUT53 As System.Windows.Forms.Button
    Friend WithEvents BUT52 As System.Windows.Forms.Button
    Friend WithEvents BUT51 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' VB identifiers may contain letters such as Ü; renaming this field means updating every
    ''' Handles clause that refers to it, or those handlers stop compiling.
    ''' </summary>
    Friend WithEvents ÜBERNAHMEPLANZEITENToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PERSONALLISTE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ANWESENHEITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ANWESENHEITMONATToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MONATSABSCHLUSSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSTEMPELUHR As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled is True, so its
    ''' handler may touch controls directly; Tick is delayed while that thread is busy.
    ''' </summary>
    Friend WithEvents timURLAUB As System.Windows.Forms.Timer
    Friend WithEvents BUT63 As System.Windows.Forms.Button
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents URLAUBSPLANUNGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The short type name resolves through a namespace import of System.Windows.Forms, since this
    ''' file has no Imports statement of its own.
    ''' </summary>
    Friend WithEvents BUTH07 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents BUTH06 As Button
    Friend WithEvents Label4 As Label

    ''' <summary>
    ''' Dim at class level makes these fields Private; strMELD starts as Nothing, strSTART names the
    ''' starter that FormClosing ends and replaces from UPDATE.
    ''' </summary>
    Dim strMELD As String
    Dim strSTART As String = "QSTSTR10.exe"
    Dim bolEXIT As Boolean

End Class
