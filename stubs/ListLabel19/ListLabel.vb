' Stand-in for the report renderer combit List & Label 19 (combit.ListLabel19.dll), which cannot be had;
' no report layouts (.lst) exist either. Design() does nothing. Print() writes what the engine was handed -
' the Variables and the DataSource table's columns and rows - as plain text into the PreviewControl and into
' a text file beside the project file (AutoProjectFile with the extension .txt, '\' read as '/').
' A file that cannot be written gives a ListLabelException, as the engine's own errors do.
Imports System.Collections.Specialized
Imports System.Text

Namespace Global.combit.ListLabel19

    Public Enum LlUnits
        SysDefault
        Millimeter_1_100
        Characters
    End Enum

    Public Enum LlPrintMode
        Preview = 1
        PrintOrPreview = 2
        PrintPreviewMDI = 4
        LlPrintPreviewStandard = 8
    End Enum

    Public Enum LlProject
        List = 1
    End Enum

    Public Enum LlButtonState
        Visible
        Enabled
    End Enum

    Public Class ListLabelException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class LL_User_Aborted_Exception
        Inherits ListLabelException

        Public Sub New()
            MyBase.New("Abbruch durch den Benutzer.")
        End Sub
    End Class

    Public Class NotifyProgressEventArgs
        Inherits EventArgs

        Public ReadOnly Property Percentage As Integer
    End Class

    Public Delegate Sub NotifyProgressHandler(sender As Object, e As NotifyProgressEventArgs)

    Public Class ListLabel
        Inherits Component

        Public Property AutoPrinterSettingsStream As Stream
        Public Property AutoProjectStream As Stream
        Public Property DrilldownAvailable As Boolean
        ' Object, as the designers set them both from a number and from ChrW(...).
        Public Property LockNextChar As Object
        Public Property PhantomSpace As Object
        Public Property MaxRTFVersion As Integer
        Public Property PreviewControl As ListLabelPreviewControl
        Public Property Unit As LlUnits
        Public Property UseHardwareCopiesForLabels As Boolean
        Public Property UseTableSchemaForDesignMode As Boolean
        Public Property LicensingInfo As String
        Public Property DataSource As Object
        Public Property AutoProjectFile As String
        Public Property AutoProjectType As LlProject = LlProject.List
        Public Property AutoDestination As LlPrintMode
        Public Property AutoShowPrintOptions As Boolean
        Public Property AutoShowSelectFile As Boolean
        Public ReadOnly Property Variables As New VariableCollection

        Public Class VariableCollection
            ' In the order added; adding a name again replaces its value.
            Friend ReadOnly Values As New OrderedDictionary(StringComparer.OrdinalIgnoreCase)

            Public Sub Add(name As String, value As String)
                Values(name) = value
            End Sub
        End Class

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ' No layout designer exists.
        Public Sub Design()
        End Sub

        Public Sub Print()
            Dim sbTEXT As New StringBuilder
            sbTEXT.AppendLine("Projekt: " & AutoProjectFile)
            sbTEXT.AppendLine("Gedruckt: " & DateTime.Now.ToString())
            sbTEXT.AppendLine()
            sbTEXT.AppendLine("Variablen:")
            For Each entry As DictionaryEntry In Variables.Values
                sbTEXT.AppendLine(CStr(entry.Key) & " = " & CStr(entry.Value))
            Next
            Dim dtDATA = TryCast(DataSource, DataTable)
            If dtDATA IsNot Nothing Then
                sbTEXT.AppendLine()
                sbTEXT.AppendLine("Tabelle " & dtDATA.TableName & ": " & dtDATA.Rows.Count & " Zeilen")
                Dim cells = New List(Of String()) From {dtDATA.Columns.Cast(Of DataColumn).Select(Function(col) col.ColumnName).ToArray()}
                For Each row As DataRow In dtDATA.Rows
                    cells.Add(row.ItemArray.Select(Function(val) Convert.ToString(val).Replace(vbCr, " ").Replace(vbLf, " ")).ToArray())
                Next
                Dim widths = Enumerable.Range(0, dtDATA.Columns.Count).Select(Function(i) cells.Max(Function(line) line(i).Length)).ToArray()
                For Each line In cells
                    sbTEXT.AppendLine(String.Join(" | ", line.Select(Function(cell, i) cell.PadRight(widths(i)))).TrimEnd())
                Next
            End If
            If PreviewControl IsNot Nothing Then PreviewControl.ShowText(sbTEXT.ToString())
            If String.IsNullOrEmpty(AutoProjectFile) Then Return
            Dim strFILE = Path.ChangeExtension(AutoProjectFile.Replace("\"c, "/"c), ".txt")
            Try
                Dim strDIR = Path.GetDirectoryName(strFILE)
                If strDIR <> "" Then Directory.CreateDirectory(strDIR)
                File.WriteAllText(strFILE, sbTEXT.ToString())
            Catch ex As Exception
                Throw New ListLabelException("Die Ausgabedatei " & strFILE & " kann nicht geschrieben werden: " & ex.Message)
            End Try
        End Sub
    End Class

End Namespace
