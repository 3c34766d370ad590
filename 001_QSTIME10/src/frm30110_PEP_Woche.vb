Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm30110_PEP_Woche
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form release its own resources even when disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects must
            ' not be touched. The components container can also still be Nothing if nothing was
            ' ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on every path out of the Try. Form.Dispose releases the window handle and
            ' disposes the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Setting Value outside the range Minimum to Maximum throws ArgumentOutOfRangeException, so
    ''' any step count fed to PRB01 must fit within that range.
    ''' </summary>
    Friend WithEvents PRB01 As System.Windows.Forms.ProgressBar
    Friend WithEvents TimerStart As System.Windows.Forms.Timer
    Friend WithEvents XÜbernächsteWocheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XÜbernächsteWocheToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XÜbernächsteWocheToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtABTL As System.Windows.Forms.TextBox
    Friend WithEvents butABTL As System.Windows.Forms.Button
    Friend WithEvents txtABNR As System.Windows.Forms.TextBox
    Friend WithEvents XÜbernächsteWocheToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' SRCCOPY is the standard GDI raster operation that copies the source pixels directly onto the
    ''' destination.
    ''' </summary>
    Const SRCCOPY As Integer = &HCC0020
    ''' <summary>
    ''' BitBlt copies a rectangle of pixels between two device contexts and returns False on
    ''' failure. Handles taken from Graphics.GetHdc must be given back with ReleaseHdc before that
    ''' Graphics object is used again.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal hdcSrc As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Boolean
    ''' <summary>
    ''' A Bitmap holds unmanaged memory until it is disposed. It is not in the components container,
    ''' so the Dispose method above does not free it.
    ''' </summary>
    Dim formImage As Bitmap
    ''' <summary>
    ''' These three shape objects are created once per form instance, when the fields initialise.
    ''' The rectangle and the line are drawn only after they are added to a container that has a
    ''' parent.
    ''' </summary>
    Dim shaco As New ShapeContainer()
    Dim rect1 As New RectangleShape()
    Dim lishp As New LineShape()
    Dim intLEFT As Integer
    Dim intTAG As Integer
    Dim intY As Integer
    Dim datAKT As Date
    ''' <summary>
    ''' The array has no size until it is ReDim'd. Indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim datTAG() As Date
    Dim intRECH As Integer
    Dim intSTUNDE As Integer
    Dim bolNEU As Boolean
    ''' <summary>
    ''' The explicit zero matches the default value. The other Integer fields also start at 0, the
    ''' Date fields at Date.MinValue and bolNEU at False.
    ''' </summary>
    Dim intSEITE As Integer = 0
    Dim datEND As Date
    Dim intANZWO As Integer

    ''' <summary>
    ''' Field initialisers such as shaco and intSEITE run before InitializeComponent, which creates,
    ''' configures and places every control declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
