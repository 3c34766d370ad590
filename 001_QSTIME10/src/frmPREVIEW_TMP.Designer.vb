<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPREVIEW_TMP
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataSourceConnectionProperties1 As combit.ListLabel19.DataProviders.DataSourceConnectionProperties = New combit.ListLabel19.DataProviders.DataSourceConnectionProperties()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPREVIEW_TMP))
        Me.LL = New combit.ListLabel19.ListLabel(Me.components)
        Me.DataSource1 = New combit.ListLabel19.DataProviders.DataSource(Me.components)
        Me.but01 = New System.Windows.Forms.Button()
        Me.pgb01 = New System.Windows.Forms.ProgressBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.LLPreview = New combit.ListLabel19.ListLabelPreviewControl(Me.components)
        Me.SuspendLayout()
        '
        'LL
        '
        Me.LL.AutoPrinterSettingsStream = Nothing
        Me.LL.AutoProjectStream = Nothing
        Me.LL.DrilldownAvailable = True
        Me.LL.LockNextChar = ChrW(8288)
        Me.LL.MaxRTFVersion = 65280
        Me.LL.PhantomSpace = ChrW(8203)
        Me.LL.PreviewControl = Nothing
        Me.LL.Unit = combit.ListLabel19.LlUnits.Characters
        Me.LL.UseHardwareCopiesForLabels = False
        Me.LL.UseTableSchemaForDesignMode = False
        '
        'DataSource1
        '
        DataSourceConnectionProperties1.ConnectionString = Nothing
        DataSourceConnectionProperties1.SourceType = combit.ListLabel19.DataProviders.DataSourceType.Unknown
        Me.DataSource1.ConnectionProperties = DataSourceConnectionProperties1
        Me.DataSource1.IdentifierDelimiterFormat = "[{0}]"
        Me.DataSource1.SupportedElementTypes = combit.ListLabel19.DataProviders.DbConnectionElementTypes.Table
        '
        'but01
        '
        Me.but01.Image = CType(resources.GetObject("but01.Image"), System.Drawing.Image)
        Me.but01.Location = New System.Drawing.Point(-183, -197)
        Me.but01.Name = "but01"
        Me.but01.Size = New System.Drawing.Size(100, 56)
        Me.but01.TabIndex = 5
        Me.but01.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.but01.UseVisualStyleBackColor = True
        '
        'pgb01
        '
        Me.pgb01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pgb01.Location = New System.Drawing.Point(-28, -156)
        Me.pgb01.Name = "pgb01"
        Me.pgb01.Size = New System.Drawing.Size(232, 15)
        Me.pgb01.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(12, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 56)
        Me.Button1.TabIndex = 8
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProgressBar1.Location = New System.Drawing.Point(167, 56)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(232, 15)
        Me.ProgressBar1.TabIndex = 7
        '
        'LLPreview
        '
        Me.LLPreview.AllowRbuttonUsage = True
        Me.LLPreview.BackColor = System.Drawing.SystemColors.Control
        Me.LLPreview.CurrentPage = 0
        Me.LLPreview.ForceReadOnly = False
        Me.LLPreview.Location = New System.Drawing.Point(12, 77)
        Me.LLPreview.Name = "LLPreview"
        Me.LLPreview.Size = New System.Drawing.Size(1429, 901)
        Me.LLPreview.SlideshowMode = False
        Me.LLPreview.TabIndex = 6
        Me.LLPreview.Text = "ListLabelPreviewControl1"
        Me.LLPreview.ToolbarButtons.Exit = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.GotoFirst = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.GotoLast = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.GotoNext = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.GotoPrev = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.NextFile = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.PageRange = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.PreviousFile = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.PrintAllPages = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.PrintCurrentPage = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.PrintToFax = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.SaveAs = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.SearchNext = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.SearchOptions = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.SearchStart = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.SearchText = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.SendTo = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.SlideshowMode = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.ZoomCombo = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.ZoomReset = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.ZoomRevert = combit.ListLabel19.LlButtonState.Visible
        Me.LLPreview.ToolbarButtons.ZoomTimes2 = combit.ListLabel19.LlButtonState.Visible
        '
        'frmPREVIEW_TMP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1606, 568)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.LLPreview)
        Me.Controls.Add(Me.but01)
        Me.Controls.Add(Me.pgb01)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPREVIEW_TMP"
        Me.Text = "NORDEVIK Time - Druckvorschau"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LL As combit.ListLabel19.ListLabel
    Friend WithEvents DataSource1 As combit.ListLabel19.DataProviders.DataSource
    Friend WithEvents but01 As System.Windows.Forms.Button
    Friend WithEvents pgb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LLPreview As combit.ListLabel19.ListLabelPreviewControl
End Class
