<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAIN
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAIN))
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.AndroidAppOption = New System.Windows.Forms.RadioButton()
        Me.NoExchangeOption = New System.Windows.Forms.RadioButton()
        Me.LicenseRequestOption = New System.Windows.Forms.RadioButton()
        Me.ActivateTestOption = New System.Windows.Forms.RadioButton()
        Me.DeactivateTestOption = New System.Windows.Forms.RadioButton()
        Me.SyncIntervalOption = New System.Windows.Forms.RadioButton()
        Me.ChangePasswordOption = New System.Windows.Forms.RadioButton()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.LicenseEntryOption = New System.Windows.Forms.RadioButton()
        Me.PathsOption = New System.Windows.Forms.RadioButton()
        Me.ReorganizeOption = New System.Windows.Forms.RadioButton()
        Me.lbxMESSAGE = New System.Windows.Forms.ListBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ExecuteButton = New System.Windows.Forms.Button()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.ProgramPathLabel = New System.Windows.Forms.Label()
        Me.ProgramPathBox = New System.Windows.Forms.TextBox()
        Me.ProgramPathBrowseButton = New System.Windows.Forms.Button()
        Me.DatabasePathLabel = New System.Windows.Forms.Label()
        Me.DatabasePathBox = New System.Windows.Forms.TextBox()
        Me.DatabasePathBrowseButton = New System.Windows.Forms.Button()
        Me.txtLICKEY = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lbl09 = New System.Windows.Forms.Label()
        Me.tbx09 = New System.Windows.Forms.TextBox()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.tbx10 = New System.Windows.Forms.TextBox()
        Me.lbl11 = New System.Windows.Forms.Label()
        Me.tbx11 = New System.Windows.Forms.TextBox()
        Me.tbx12 = New System.Windows.Forms.TextBox()
        Me.lbl12 = New System.Windows.Forms.Label()
        Me.lblINTVAL = New System.Windows.Forms.Label()
        Me.txtINTVAL = New System.Windows.Forms.TextBox()
        Me.lblLIZENZ = New System.Windows.Forms.Label()
        Me.lblKDNR = New System.Windows.Forms.Label()
        Me.txtKDNR = New System.Windows.Forms.TextBox()
        Me.txtFIRMA = New System.Windows.Forms.TextBox()
        Me.lblFIRMA = New System.Windows.Forms.Label()
        Me.lblNAME2 = New System.Windows.Forms.Label()
        Me.txtNAME2 = New System.Windows.Forms.TextBox()
        Me.lblSTR = New System.Windows.Forms.Label()
        Me.txtSTR = New System.Windows.Forms.TextBox()
        Me.lblPLZ = New System.Windows.Forms.Label()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.txtORT = New System.Windows.Forms.TextBox()
        Me.lblANZMA = New System.Windows.Forms.Label()
        Me.txtANZMA = New System.Windows.Forms.TextBox()
        Me.lblLICKEY = New System.Windows.Forms.Label()
        Me.NoExchangeCheckBox = New System.Windows.Forms.CheckBox()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.butFERN = New System.Windows.Forms.Button()
        Me.OptionsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.AndroidAppOption)
        Me.OptionsGroup.Controls.Add(Me.NoExchangeOption)
        Me.OptionsGroup.Controls.Add(Me.LicenseRequestOption)
        Me.OptionsGroup.Controls.Add(Me.ActivateTestOption)
        Me.OptionsGroup.Controls.Add(Me.DeactivateTestOption)
        Me.OptionsGroup.Controls.Add(Me.SyncIntervalOption)
        Me.OptionsGroup.Controls.Add(Me.ChangePasswordOption)
        Me.OptionsGroup.Controls.Add(Me.InfoLabel)
        Me.OptionsGroup.Controls.Add(Me.LicenseEntryOption)
        Me.OptionsGroup.Controls.Add(Me.PathsOption)
        Me.OptionsGroup.Controls.Add(Me.ReorganizeOption)
        Me.OptionsGroup.ForeColor = System.Drawing.Color.Black
        Me.OptionsGroup.Location = New System.Drawing.Point(22, 23)
        Me.OptionsGroup.Name = "OptionsGroup"
        Me.OptionsGroup.Size = New System.Drawing.Size(377, 360)
        Me.OptionsGroup.TabIndex = 0
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = "Bitte wählen Sie eine Funktion"
        '
        'AndroidAppOption
        '
        Me.AndroidAppOption.AutoSize = True
        Me.AndroidAppOption.Enabled = False
        Me.AndroidAppOption.Location = New System.Drawing.Point(28, 111)
        Me.AndroidAppOption.Name = "AndroidAppOption"
        Me.AndroidAppOption.Size = New System.Drawing.Size(180, 17)
        Me.AndroidAppOption.TabIndex = 9
        Me.AndroidAppOption.TabStop = True
        Me.AndroidAppOption.Text = "Android-App herunterladen"
        Me.AndroidAppOption.UseVisualStyleBackColor = True
        '
        'NoExchangeOption
        '
        Me.NoExchangeOption.AutoSize = True
        Me.NoExchangeOption.Location = New System.Drawing.Point(28, 181)
        Me.NoExchangeOption.Name = "NoExchangeOption"
        Me.NoExchangeOption.Size = New System.Drawing.Size(250, 17)
        Me.NoExchangeOption.TabIndex = 8
        Me.NoExchangeOption.TabStop = True
        Me.NoExchangeOption.Text = "Datenaustausch an diesem Arbeitsplatz"
        Me.NoExchangeOption.UseVisualStyleBackColor = True
        '
        'LicenseRequestOption
        '
        Me.LicenseRequestOption.AutoSize = True
        Me.LicenseRequestOption.Location = New System.Drawing.Point(28, 66)
        Me.LicenseRequestOption.Name = "LicenseRequestOption"
        Me.LicenseRequestOption.Size = New System.Drawing.Size(180, 17)
        Me.LicenseRequestOption.TabIndex = 2
        Me.LicenseRequestOption.TabStop = True
        Me.LicenseRequestOption.Text = "Lizenzschlüssel beantragen"
        Me.LicenseRequestOption.UseVisualStyleBackColor = True
        '
        'ActivateTestOption
        '
        Me.ActivateTestOption.Location = New System.Drawing.Point(292, 20)
        Me.ActivateTestOption.Name = "ActivateTestOption"
        Me.ActivateTestOption.Size = New System.Drawing.Size(48, 17)
        Me.ActivateTestOption.TabIndex = 4
        Me.ActivateTestOption.TabStop = True
        Me.ActivateTestOption.Text = "Testdatenbank    a k t i v i e r e n "
        Me.ActivateTestOption.UseVisualStyleBackColor = True
        Me.ActivateTestOption.Visible = False
        '
        'DeactivateTestOption
        '
        Me.DeactivateTestOption.Location = New System.Drawing.Point(300, 41)
        Me.DeactivateTestOption.Name = "DeactivateTestOption"
        Me.DeactivateTestOption.Size = New System.Drawing.Size(48, 17)
        Me.DeactivateTestOption.TabIndex = 5
        Me.DeactivateTestOption.TabStop = True
        Me.DeactivateTestOption.Text = "Testdatenbank    d e a k t i v i e r e n "
        Me.DeactivateTestOption.UseVisualStyleBackColor = True
        Me.DeactivateTestOption.Visible = False
        '
        'SyncIntervalOption
        '
        Me.SyncIntervalOption.AutoSize = True
        Me.SyncIntervalOption.Location = New System.Drawing.Point(28, 158)
        Me.SyncIntervalOption.Name = "SyncIntervalOption"
        Me.SyncIntervalOption.Size = New System.Drawing.Size(331, 17)
        Me.SyncIntervalOption.TabIndex = 7
        Me.SyncIntervalOption.TabStop = True
        Me.SyncIntervalOption.Text = "Interval zum Holen der Stempeluhrdaten (in Minuten)"
        Me.SyncIntervalOption.UseVisualStyleBackColor = True
        '
        'ChangePasswordOption
        '
        Me.ChangePasswordOption.AutoSize = True
        Me.ChangePasswordOption.Location = New System.Drawing.Point(28, 134)
        Me.ChangePasswordOption.Name = "ChangePasswordOption"
        Me.ChangePasswordOption.Size = New System.Drawing.Size(176, 17)
        Me.ChangePasswordOption.TabIndex = 6
        Me.ChangePasswordOption.TabStop = True
        Me.ChangePasswordOption.Text = "Funktionskennwort ändern"
        Me.ChangePasswordOption.UseVisualStyleBackColor = True
        '
        'InfoLabel
        '
        Me.InfoLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InfoLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InfoLabel.Location = New System.Drawing.Point(25, 235)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(308, 116)
        Me.InfoLabel.TabIndex = 4
        Me.InfoLabel.Text = "Label1"
        Me.InfoLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LicenseEntryOption
        '
        Me.LicenseEntryOption.AutoSize = True
        Me.LicenseEntryOption.Location = New System.Drawing.Point(28, 88)
        Me.LicenseEntryOption.Name = "LicenseEntryOption"
        Me.LicenseEntryOption.Size = New System.Drawing.Size(167, 17)
        Me.LicenseEntryOption.TabIndex = 3
        Me.LicenseEntryOption.TabStop = True
        Me.LicenseEntryOption.Text = "Lizenzschlüssel eingeben"
        Me.LicenseEntryOption.UseVisualStyleBackColor = True
        '
        'PathsOption
        '
        Me.PathsOption.AutoSize = True
        Me.PathsOption.ForeColor = System.Drawing.Color.Black
        Me.PathsOption.Location = New System.Drawing.Point(28, 43)
        Me.PathsOption.Name = "PathsOption"
        Me.PathsOption.Size = New System.Drawing.Size(243, 17)
        Me.PathsOption.TabIndex = 1
        Me.PathsOption.TabStop = True
        Me.PathsOption.Text = "Installation und Datenbank auswählen"
        Me.PathsOption.UseVisualStyleBackColor = True
        '
        'ReorganizeOption
        '
        Me.ReorganizeOption.AutoSize = True
        Me.ReorganizeOption.ForeColor = System.Drawing.Color.Black
        Me.ReorganizeOption.Location = New System.Drawing.Point(28, 20)
        Me.ReorganizeOption.Name = "ReorganizeOption"
        Me.ReorganizeOption.Size = New System.Drawing.Size(188, 17)
        Me.ReorganizeOption.TabIndex = 0
        Me.ReorganizeOption.TabStop = True
        Me.ReorganizeOption.Text = "Datenbanken reorganisieren"
        Me.ReorganizeOption.UseVisualStyleBackColor = True
        '
        'lbxMESSAGE
        '
        Me.lbxMESSAGE.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbxMESSAGE.FormattingEnabled = True
        Me.lbxMESSAGE.Location = New System.Drawing.Point(412, 25)
        Me.lbxMESSAGE.Name = "lbxMESSAGE"
        Me.lbxMESSAGE.Size = New System.Drawing.Size(795, 56)
        Me.lbxMESSAGE.TabIndex = 1
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(26, 661)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(124, 29)
        Me.CloseButton.TabIndex = 28
        Me.CloseButton.Text = "schließen"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ExecuteButton
        '
        Me.ExecuteButton.Location = New System.Drawing.Point(238, 661)
        Me.ExecuteButton.Name = "ExecuteButton"
        Me.ExecuteButton.Size = New System.Drawing.Size(124, 29)
        Me.ExecuteButton.TabIndex = 27
        Me.ExecuteButton.Text = "ausführen"
        Me.ExecuteButton.UseVisualStyleBackColor = True
        '
        'ResultLabel
        '
        Me.ResultLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ResultLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ResultLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ResultLabel.Location = New System.Drawing.Point(413, 666)
        Me.ResultLabel.Name = "ResultLabel"
        Me.ResultLabel.Size = New System.Drawing.Size(794, 23)
        Me.ResultLabel.TabIndex = 4
        Me.ResultLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgramPathLabel
        '
        Me.ProgramPathLabel.Location = New System.Drawing.Point(30, 430)
        Me.ProgramPathLabel.Name = "ProgramPathLabel"
        Me.ProgramPathLabel.Size = New System.Drawing.Size(340, 18)
        Me.ProgramPathLabel.TabIndex = 5
        Me.ProgramPathLabel.Text = "Bitte wählen Sie die Datei  QSTIME10.EXE aus:"
        Me.ProgramPathLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ProgramPathLabel.Visible = False
        '
        'ProgramPathBox
        '
        Me.ProgramPathBox.Location = New System.Drawing.Point(30, 451)
        Me.ProgramPathBox.Name = "ProgramPathBox"
        Me.ProgramPathBox.Size = New System.Drawing.Size(332, 21)
        Me.ProgramPathBox.TabIndex = 11
        Me.ProgramPathBox.Visible = False
        '
        'ProgramPathBrowseButton
        '
        Me.ProgramPathBrowseButton.Location = New System.Drawing.Point(371, 449)
        Me.ProgramPathBrowseButton.Name = "ProgramPathBrowseButton"
        Me.ProgramPathBrowseButton.Size = New System.Drawing.Size(33, 24)
        Me.ProgramPathBrowseButton.TabIndex = 12
        Me.ProgramPathBrowseButton.Text = "..."
        Me.ProgramPathBrowseButton.UseVisualStyleBackColor = True
        Me.ProgramPathBrowseButton.Visible = False
        '
        'DatabasePathLabel
        '
        Me.DatabasePathLabel.Location = New System.Drawing.Point(30, 481)
        Me.DatabasePathLabel.Name = "DatabasePathLabel"
        Me.DatabasePathLabel.Size = New System.Drawing.Size(336, 20)
        Me.DatabasePathLabel.TabIndex = 8
        Me.DatabasePathLabel.Text = "Bitte wählen Sie die Datei  QTMFIL10.accdb  aus:"
        Me.DatabasePathLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DatabasePathLabel.Visible = False
        '
        'DatabasePathBox
        '
        Me.DatabasePathBox.Location = New System.Drawing.Point(30, 504)
        Me.DatabasePathBox.Name = "DatabasePathBox"
        Me.DatabasePathBox.Size = New System.Drawing.Size(332, 21)
        Me.DatabasePathBox.TabIndex = 13
        Me.DatabasePathBox.Visible = False
        '
        'DatabasePathBrowseButton
        '
        Me.DatabasePathBrowseButton.Location = New System.Drawing.Point(371, 501)
        Me.DatabasePathBrowseButton.Name = "DatabasePathBrowseButton"
        Me.DatabasePathBrowseButton.Size = New System.Drawing.Size(33, 24)
        Me.DatabasePathBrowseButton.TabIndex = 14
        Me.DatabasePathBrowseButton.Text = "..."
        Me.DatabasePathBrowseButton.UseVisualStyleBackColor = True
        Me.DatabasePathBrowseButton.Visible = False
        '
        'txtLICKEY
        '
        Me.txtLICKEY.Location = New System.Drawing.Point(573, 343)
        Me.txtLICKEY.Name = "txtLICKEY"
        Me.txtLICKEY.Size = New System.Drawing.Size(335, 21)
        Me.txtLICKEY.TabIndex = 26
        Me.txtLICKEY.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lbl09
        '
        Me.lbl09.Location = New System.Drawing.Point(27, 531)
        Me.lbl09.Name = "lbl09"
        Me.lbl09.Size = New System.Drawing.Size(180, 21)
        Me.lbl09.TabIndex = 13
        Me.lbl09.Text = "altes Kennwort:"
        Me.lbl09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl09.Visible = False
        '
        'tbx09
        '
        Me.tbx09.Location = New System.Drawing.Point(212, 531)
        Me.tbx09.Name = "tbx09"
        Me.tbx09.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbx09.Size = New System.Drawing.Size(150, 21)
        Me.tbx09.TabIndex = 15
        Me.tbx09.UseSystemPasswordChar = True
        Me.tbx09.Visible = False
        '
        'lbl10
        '
        Me.lbl10.Location = New System.Drawing.Point(27, 554)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(180, 21)
        Me.lbl10.TabIndex = 15
        Me.lbl10.Text = "neues Kennwort:"
        Me.lbl10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl10.Visible = False
        '
        'tbx10
        '
        Me.tbx10.Location = New System.Drawing.Point(212, 554)
        Me.tbx10.Name = "tbx10"
        Me.tbx10.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbx10.Size = New System.Drawing.Size(150, 21)
        Me.tbx10.TabIndex = 16
        Me.tbx10.UseSystemPasswordChar = True
        Me.tbx10.Visible = False
        '
        'lbl11
        '
        Me.lbl11.Location = New System.Drawing.Point(27, 577)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(180, 21)
        Me.lbl11.TabIndex = 17
        Me.lbl11.Text = "neues Kennwort bestätigen:"
        Me.lbl11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl11.Visible = False
        '
        'tbx11
        '
        Me.tbx11.Location = New System.Drawing.Point(212, 577)
        Me.tbx11.Name = "tbx11"
        Me.tbx11.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbx11.Size = New System.Drawing.Size(150, 21)
        Me.tbx11.TabIndex = 17
        Me.tbx11.UseSystemPasswordChar = True
        Me.tbx11.Visible = False
        '
        'tbx12
        '
        Me.tbx12.Location = New System.Drawing.Point(212, 619)
        Me.tbx12.Name = "tbx12"
        Me.tbx12.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbx12.Size = New System.Drawing.Size(150, 21)
        Me.tbx12.TabIndex = 18
        Me.tbx12.UseSystemPasswordChar = True
        Me.tbx12.Visible = False
        '
        'lbl12
        '
        Me.lbl12.Location = New System.Drawing.Point(27, 618)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(180, 21)
        Me.lbl12.TabIndex = 20
        Me.lbl12.Text = "Bitte Kennwort eingeben:"
        Me.lbl12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl12.Visible = False
        '
        'lblINTVAL
        '
        Me.lblINTVAL.Location = New System.Drawing.Point(30, 412)
        Me.lblINTVAL.Name = "lblINTVAL"
        Me.lblINTVAL.Size = New System.Drawing.Size(276, 18)
        Me.lblINTVAL.TabIndex = 21
        Me.lblINTVAL.Text = "Bitte geben Sie das Interval in Minuten ein:"
        Me.lblINTVAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblINTVAL.Visible = False
        '
        'txtINTVAL
        '
        Me.txtINTVAL.Location = New System.Drawing.Point(312, 412)
        Me.txtINTVAL.Name = "txtINTVAL"
        Me.txtINTVAL.Size = New System.Drawing.Size(50, 21)
        Me.txtINTVAL.TabIndex = 10
        Me.txtINTVAL.Visible = False
        '
        'lblLIZENZ
        '
        Me.lblLIZENZ.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblLIZENZ.ForeColor = System.Drawing.Color.White
        Me.lblLIZENZ.Location = New System.Drawing.Point(412, 99)
        Me.lblLIZENZ.Name = "lblLIZENZ"
        Me.lblLIZENZ.Size = New System.Drawing.Size(794, 40)
        Me.lblLIZENZ.TabIndex = 23
        Me.lblLIZENZ.Text = "Zum Erfassen des Lizenzschlüssels geben Sie bitte Ihre Daten  e x a k t   so ein, w" & _
    "ie sie Ihnen in der E-Mail mitgeteilt wurden."
        Me.lblLIZENZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLIZENZ.Visible = False
        '
        'lblKDNR
        '
        Me.lblKDNR.Location = New System.Drawing.Point(412, 176)
        Me.lblKDNR.Name = "lblKDNR"
        Me.lblKDNR.Size = New System.Drawing.Size(155, 20)
        Me.lblKDNR.TabIndex = 24
        Me.lblKDNR.Text = "Ihre Kundennummer:"
        Me.lblKDNR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKDNR.Visible = False
        '
        'txtKDNR
        '
        Me.txtKDNR.Location = New System.Drawing.Point(573, 177)
        Me.txtKDNR.Name = "txtKDNR"
        Me.txtKDNR.Size = New System.Drawing.Size(98, 21)
        Me.txtKDNR.TabIndex = 19
        Me.txtKDNR.Visible = False
        '
        'txtFIRMA
        '
        Me.txtFIRMA.Location = New System.Drawing.Point(573, 204)
        Me.txtFIRMA.Name = "txtFIRMA"
        Me.txtFIRMA.Size = New System.Drawing.Size(335, 21)
        Me.txtFIRMA.TabIndex = 20
        Me.txtFIRMA.Visible = False
        '
        'lblFIRMA
        '
        Me.lblFIRMA.Location = New System.Drawing.Point(412, 203)
        Me.lblFIRMA.Name = "lblFIRMA"
        Me.lblFIRMA.Size = New System.Drawing.Size(155, 20)
        Me.lblFIRMA.TabIndex = 28
        Me.lblFIRMA.Text = "Firma:"
        Me.lblFIRMA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFIRMA.Visible = False
        '
        'lblNAME2
        '
        Me.lblNAME2.Location = New System.Drawing.Point(412, 230)
        Me.lblNAME2.Name = "lblNAME2"
        Me.lblNAME2.Size = New System.Drawing.Size(155, 20)
        Me.lblNAME2.TabIndex = 29
        Me.lblNAME2.Text = "Name 2 / Zusatz:"
        Me.lblNAME2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNAME2.Visible = False
        '
        'txtNAME2
        '
        Me.txtNAME2.Location = New System.Drawing.Point(573, 231)
        Me.txtNAME2.Name = "txtNAME2"
        Me.txtNAME2.Size = New System.Drawing.Size(335, 21)
        Me.txtNAME2.TabIndex = 21
        Me.txtNAME2.Visible = False
        '
        'lblSTR
        '
        Me.lblSTR.Location = New System.Drawing.Point(412, 258)
        Me.lblSTR.Name = "lblSTR"
        Me.lblSTR.Size = New System.Drawing.Size(155, 20)
        Me.lblSTR.TabIndex = 31
        Me.lblSTR.Text = "Straße"
        Me.lblSTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSTR.Visible = False
        '
        'txtSTR
        '
        Me.txtSTR.Location = New System.Drawing.Point(573, 258)
        Me.txtSTR.Name = "txtSTR"
        Me.txtSTR.Size = New System.Drawing.Size(335, 21)
        Me.txtSTR.TabIndex = 22
        Me.txtSTR.Visible = False
        '
        'lblPLZ
        '
        Me.lblPLZ.Location = New System.Drawing.Point(412, 286)
        Me.lblPLZ.Name = "lblPLZ"
        Me.lblPLZ.Size = New System.Drawing.Size(155, 20)
        Me.lblPLZ.TabIndex = 33
        Me.lblPLZ.Text = "Postleitzahl / Ort:"
        Me.lblPLZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPLZ.Visible = False
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(573, 285)
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(98, 21)
        Me.txtPLZ.TabIndex = 23
        Me.txtPLZ.Visible = False
        '
        'txtORT
        '
        Me.txtORT.Location = New System.Drawing.Point(677, 285)
        Me.txtORT.Name = "txtORT"
        Me.txtORT.Size = New System.Drawing.Size(231, 21)
        Me.txtORT.TabIndex = 24
        Me.txtORT.Visible = False
        '
        'lblANZMA
        '
        Me.lblANZMA.Location = New System.Drawing.Point(412, 313)
        Me.lblANZMA.Name = "lblANZMA"
        Me.lblANZMA.Size = New System.Drawing.Size(155, 20)
        Me.lblANZMA.TabIndex = 36
        Me.lblANZMA.Text = "max. Anzahl Mitarbeiter:"
        Me.lblANZMA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblANZMA.Visible = False
        '
        'txtANZMA
        '
        Me.txtANZMA.Location = New System.Drawing.Point(573, 314)
        Me.txtANZMA.Name = "txtANZMA"
        Me.txtANZMA.Size = New System.Drawing.Size(98, 21)
        Me.txtANZMA.TabIndex = 25
        Me.txtANZMA.Visible = False
        '
        'lblLICKEY
        '
        Me.lblLICKEY.Location = New System.Drawing.Point(412, 342)
        Me.lblLICKEY.Name = "lblLICKEY"
        Me.lblLICKEY.Size = New System.Drawing.Size(155, 20)
        Me.lblLICKEY.TabIndex = 38
        Me.lblLICKEY.Text = "Lizenzschlüssel:"
        Me.lblLICKEY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLICKEY.Visible = False
        '
        'NoExchangeCheckBox
        '
        Me.NoExchangeCheckBox.AutoSize = True
        Me.NoExchangeCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NoExchangeCheckBox.Location = New System.Drawing.Point(97, 392)
        Me.NoExchangeCheckBox.Name = "NoExchangeCheckBox"
        Me.NoExchangeCheckBox.Size = New System.Drawing.Size(265, 17)
        Me.NoExchangeCheckBox.TabIndex = 9
        Me.NoExchangeCheckBox.Text = "autom. Datenaustausch  n i c h t  starten:"
        Me.NoExchangeCheckBox.UseVisualStyleBackColor = True
        Me.NoExchangeCheckBox.Visible = False
        '
        'VersionLabel
        '
        Me.VersionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.VersionLabel.Location = New System.Drawing.Point(280, 9)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(118, 14)
        Me.VersionLabel.TabIndex = 39
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butFERN
        '
        Me.butFERN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFERN.ForeColor = System.Drawing.Color.Red
        Me.butFERN.Location = New System.Drawing.Point(113, 713)
        Me.butFERN.Name = "butFERN"
        Me.butFERN.Size = New System.Drawing.Size(158, 29)
        Me.butFERN.TabIndex = 40
        Me.butFERN.Text = "Fernwartung starten"
        Me.butFERN.UseVisualStyleBackColor = True
        '
        'frmMAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1234, 771)
        Me.Controls.Add(Me.butFERN)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.NoExchangeCheckBox)
        Me.Controls.Add(Me.lblLICKEY)
        Me.Controls.Add(Me.txtANZMA)
        Me.Controls.Add(Me.lblANZMA)
        Me.Controls.Add(Me.txtORT)
        Me.Controls.Add(Me.txtPLZ)
        Me.Controls.Add(Me.lblPLZ)
        Me.Controls.Add(Me.txtSTR)
        Me.Controls.Add(Me.lblSTR)
        Me.Controls.Add(Me.txtNAME2)
        Me.Controls.Add(Me.lblNAME2)
        Me.Controls.Add(Me.lblFIRMA)
        Me.Controls.Add(Me.txtFIRMA)
        Me.Controls.Add(Me.txtKDNR)
        Me.Controls.Add(Me.lblKDNR)
        Me.Controls.Add(Me.lblLIZENZ)
        Me.Controls.Add(Me.txtINTVAL)
        Me.Controls.Add(Me.lblINTVAL)
        Me.Controls.Add(Me.lbl12)
        Me.Controls.Add(Me.tbx12)
        Me.Controls.Add(Me.tbx11)
        Me.Controls.Add(Me.lbl11)
        Me.Controls.Add(Me.tbx10)
        Me.Controls.Add(Me.lbl10)
        Me.Controls.Add(Me.tbx09)
        Me.Controls.Add(Me.lbl09)
        Me.Controls.Add(Me.txtLICKEY)
        Me.Controls.Add(Me.DatabasePathBrowseButton)
        Me.Controls.Add(Me.DatabasePathBox)
        Me.Controls.Add(Me.DatabasePathLabel)
        Me.Controls.Add(Me.ProgramPathBrowseButton)
        Me.Controls.Add(Me.ProgramPathBox)
        Me.Controls.Add(Me.ProgramPathLabel)
        Me.Controls.Add(Me.ResultLabel)
        Me.Controls.Add(Me.ExecuteButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.lbxMESSAGE)
        Me.Controls.Add(Me.OptionsGroup)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMAIN"
        Me.Text = "QUISY Time - Systemwartung"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents LicenseEntryOption As System.Windows.Forms.RadioButton
    Friend WithEvents PathsOption As System.Windows.Forms.RadioButton
    Friend WithEvents ReorganizeOption As System.Windows.Forms.RadioButton
    Friend WithEvents lbxMESSAGE As System.Windows.Forms.ListBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ExecuteButton As System.Windows.Forms.Button
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents ProgramPathLabel As System.Windows.Forms.Label
    Friend WithEvents ProgramPathBox As System.Windows.Forms.TextBox
    Friend WithEvents ProgramPathBrowseButton As System.Windows.Forms.Button
    Friend WithEvents DatabasePathLabel As System.Windows.Forms.Label
    Friend WithEvents DatabasePathBox As System.Windows.Forms.TextBox
    Friend WithEvents DatabasePathBrowseButton As System.Windows.Forms.Button
    Friend WithEvents txtLICKEY As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ChangePasswordOption As System.Windows.Forms.RadioButton
    Friend WithEvents lbl09 As System.Windows.Forms.Label
    Friend WithEvents tbx09 As System.Windows.Forms.TextBox
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents tbx10 As System.Windows.Forms.TextBox
    Friend WithEvents lbl11 As System.Windows.Forms.Label
    Friend WithEvents tbx11 As System.Windows.Forms.TextBox
    Friend WithEvents tbx12 As System.Windows.Forms.TextBox
    Friend WithEvents lbl12 As System.Windows.Forms.Label
    Friend WithEvents SyncIntervalOption As System.Windows.Forms.RadioButton
    Friend WithEvents lblINTVAL As System.Windows.Forms.Label
    Friend WithEvents txtINTVAL As System.Windows.Forms.TextBox
    Friend WithEvents lblLIZENZ As System.Windows.Forms.Label
    Friend WithEvents lblKDNR As System.Windows.Forms.Label
    Friend WithEvents txtKDNR As System.Windows.Forms.TextBox
    Friend WithEvents txtFIRMA As System.Windows.Forms.TextBox
    Friend WithEvents lblFIRMA As System.Windows.Forms.Label
    Friend WithEvents lblNAME2 As System.Windows.Forms.Label
    Friend WithEvents txtNAME2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSTR As System.Windows.Forms.Label
    Friend WithEvents txtSTR As System.Windows.Forms.TextBox
    Friend WithEvents lblPLZ As System.Windows.Forms.Label
    Friend WithEvents txtPLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtORT As System.Windows.Forms.TextBox
    Friend WithEvents lblANZMA As System.Windows.Forms.Label
    Friend WithEvents txtANZMA As System.Windows.Forms.TextBox
    Friend WithEvents lblLICKEY As System.Windows.Forms.Label
    Friend WithEvents ActivateTestOption As System.Windows.Forms.RadioButton
    Friend WithEvents DeactivateTestOption As System.Windows.Forms.RadioButton
    Friend WithEvents LicenseRequestOption As System.Windows.Forms.RadioButton
    Friend WithEvents NoExchangeOption As System.Windows.Forms.RadioButton
    Friend WithEvents NoExchangeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents butFERN As System.Windows.Forms.Button
    Friend WithEvents AndroidAppOption As System.Windows.Forms.RadioButton

End Class
