<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPREVIEW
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPREVIEW))
        Me.LLPreview = New combit.ListLabel19.ListLabelPreviewControl(Me.components)
        Me.LL = New combit.ListLabel19.ListLabel(Me.components)
        Me.DataSource1 = New combit.ListLabel19.DataProviders.DataSource(Me.components)
        Me.but01 = New System.Windows.Forms.Button()
        Me.pgb01 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'LLPreview
        '
        Me.LLPreview.AllowRbuttonUsage = True
        Me.LLPreview.BackColor = System.Drawing.SystemColors.Control
        Me.LLPreview.CurrentPage = 0
        Me.LLPreview.ForceReadOnly = False
        Me.LLPreview.Location = New System.Drawing.Point(12, 74)
        Me.LLPreview.Name = "LLPreview"
        Me.LLPreview.Size = New System.Drawing.Size(1010, 519)
        Me.LLPreview.SlideshowMode = False
        Me.LLPreview.TabIndex = 0
        Me.LLPreview.Text = "ListLabelPreviewControl1"
        Me.LLPreview.ToolbarButtons.Exit = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.GotoFirst = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.GotoLast = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.GotoNext = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.GotoPrev = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.NextFile = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.PageRange = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.PreviousFile = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.PrintAllPages = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.PrintCurrentPage = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.PrintToFax = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.SaveAs = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.SearchNext = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.SearchOptions = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.SearchStart = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.SearchText = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.SendTo = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.SlideshowMode = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.ZoomCombo = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.ZoomReset = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.ZoomRevert = combit.ListLabel19.LlButtonState.Enabled
        Me.LLPreview.ToolbarButtons.ZoomTimes2 = combit.ListLabel19.LlButtonState.Enabled
        '
        'LL
        '
        Me.LL.AutoPrinterSettingsStream = CType(Nothing, System.IO.Stream)
        Me.LL.AutoProjectStream = CType(Nothing, System.IO.Stream)
        Me.LL.DrilldownAvailable = True
        Me.LL.LockNextChar = 8288
        Me.LL.MaxRTFVersion = 65280
        Me.LL.PhantomSpace = 8203
        Me.LL.PreviewControl = Nothing
        Me.LL.Unit = combit.ListLabel19.LlUnits.SysDefault
        Me.LL.UseHardwareCopiesForLabels = False
        Me.LL.UseTableSchemaForDesignMode = False
        '
        'DataSource1
        '
        DataSourceConnectionProperties1.ConnectionString = Nothing
        DataSourceConnectionProperties1.SourceType = combit.ListLabel19.DataProviders.DataSourceType.Default
        Me.DataSource1.ConnectionProperties = DataSourceConnectionProperties1
        Me.DataSource1.IdentifierDelimiterFormat = "[{0}]"
        Me.DataSource1.SupportedElementTypes = combit.ListLabel19.DataProviders.DbConnectionElementTypes.Table
        '
        'but01
        '
        Me.but01.Image = CType(resources.GetObject("but01.Image"), System.Drawing.Image)
        Me.but01.Location = New System.Drawing.Point(12, 12)
        Me.but01.Name = "but01"
        Me.but01.Size = New System.Drawing.Size(100, 56)
        Me.but01.TabIndex = 4
        Me.but01.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.but01.UseVisualStyleBackColor = True
        '
        'pgb01
        '
        Me.pgb01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pgb01.Location = New System.Drawing.Point(167, 53)
        Me.pgb01.Name = "pgb01"
        Me.pgb01.Size = New System.Drawing.Size(232, 15)
        Me.pgb01.TabIndex = 3
        '
        'frmPREVIEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1049, 605)
        Me.Controls.Add(Me.but01)
        Me.Controls.Add(Me.pgb01)
        Me.Controls.Add(Me.LLPreview)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPREVIEW"
        Me.Text = "QUISY time - Druckvorschau"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LLPreview As combit.ListLabel19.ListLabelPreviewControl
    Friend WithEvents LL As combit.ListLabel19.ListLabel
    Friend WithEvents DataSource1 As combit.ListLabel19.DataProviders.DataSource
    Friend WithEvents but01 As System.Windows.Forms.Button
    Friend WithEvents pgb01 As System.Windows.Forms.ProgressBar
End Class
