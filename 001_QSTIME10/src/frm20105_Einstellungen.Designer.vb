<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm20105_Einstellungen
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.lbl99 = New System.Windows.Forms.Label()
        Me.lblBETRIEB = New System.Windows.Forms.Label()
        Me.gbxFREI = New System.Windows.Forms.GroupBox()
        Me.chkFREIMO = New System.Windows.Forms.CheckBox()
        Me.chkFREIDI = New System.Windows.Forms.CheckBox()
        Me.chkFREIMI = New System.Windows.Forms.CheckBox()
        Me.chkFREIDO = New System.Windows.Forms.CheckBox()
        Me.chkFREIFR = New System.Windows.Forms.CheckBox()
        Me.chkFREISA = New System.Windows.Forms.CheckBox()
        Me.chkFREISO = New System.Windows.Forms.CheckBox()
        Me.chkFREIFT = New System.Windows.Forms.CheckBox()
        Me.lblSTDARBTAG = New System.Windows.Forms.Label()
        Me.txtSTDARBTAG = New System.Windows.Forms.TextBox()
        Me.lblPENR = New System.Windows.Forms.Label()
        Me.txtPENR = New System.Windows.Forms.TextBox()
        Me.lblBILD = New System.Windows.Forms.Label()
        Me.txtBILD = New System.Windows.Forms.TextBox()
        Me.butBILD = New System.Windows.Forms.Button()
        Me.gbxFTP = New System.Windows.Forms.GroupBox()
        Me.gbxMAIL = New System.Windows.Forms.GroupBox()
        Me.lblBUNR = New System.Windows.Forms.Label()
        Me.txtBUNR = New System.Windows.Forms.TextBox()
        Me.lblEXPATH = New System.Windows.Forms.Label()
        Me.txtEXPATH = New System.Windows.Forms.TextBox()
        Me.lblSMTP = New System.Windows.Forms.Label()
        Me.txtSMTP = New System.Windows.Forms.TextBox()
        Me.lblEMPORT = New System.Windows.Forms.Label()
        Me.txtEMPORT = New System.Windows.Forms.TextBox()
        Me.lblEMUSR = New System.Windows.Forms.Label()
        Me.txtEMUSR = New System.Windows.Forms.TextBox()
        Me.lblEMPWD = New System.Windows.Forms.Label()
        Me.txtEMPWD = New System.Windows.Forms.TextBox()
        Me.lblEMEIG = New System.Windows.Forms.Label()
        Me.txtEMEIG = New System.Windows.Forms.TextBox()
        Me.lblFTPADR = New System.Windows.Forms.Label()
        Me.txtFTPADR = New System.Windows.Forms.TextBox()
        Me.lblFTPUSR = New System.Windows.Forms.Label()
        Me.txtFTPUSR = New System.Windows.Forms.TextBox()
        Me.lblFTPPWD = New System.Windows.Forms.Label()
        Me.txtFTPPWD = New System.Windows.Forms.TextBox()
        Me.lblFTPSTO = New System.Windows.Forms.Label()
        Me.txtFTPSTO = New System.Windows.Forms.TextBox()
        Me.lblFTPFPT = New System.Windows.Forms.Label()
        Me.txtFTPFPT = New System.Windows.Forms.TextBox()
        Me.chkEMAUTH = New System.Windows.Forms.CheckBox()
        Me.chkEMSSL = New System.Windows.Forms.CheckBox()
        Me.chkSFTP = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxFREI.SuspendLayout()
        Me.gbxMAIL.SuspendLayout()
        Me.gbxFTP.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.lbl99)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 56)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Einstellung_50px
        Me.PictureBox1.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(75, 18)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Text = "EINSTELLUNGEN"
        '
        'lbl99
        '
        Me.lbl99.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lbl99.AutoSize = True
        Me.lbl99.BackColor = System.Drawing.Color.Transparent
        Me.lbl99.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl99.ForeColor = System.Drawing.Color.Yellow
        Me.lbl99.Location = New System.Drawing.Point(430, 20)
        Me.lbl99.Name = "lbl99"
        Me.lbl99.Text = "gespeichert"
        Me.lbl99.Visible = False
        '
        'BUTH02
        '
        Me.BUTH02.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.speichern_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(540, 11)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(150, 36)
        Me.BUTH02.TabIndex = 20
        Me.BUTH02.Text = "SPEICHERN"
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH02.UseVisualStyleBackColor = False
        '
        'LBLH01
        '
        Me.LBLH01.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(87, 87, 87)
        Me.LBLH01.Location = New System.Drawing.Point(700, 18)
        Me.LBLH01.Name = "LBLH01"
        Me.LBLH01.Text = "|"
        '
        'BUTH01
        '
        Me.BUTH01.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH01.ForeColor = System.Drawing.Color.White
        Me.BUTH01.Image = My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(720, 11)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(110, 36)
        Me.BUTH01.TabIndex = 21
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'lblBETRIEB
        '
        Me.lblBETRIEB.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblBETRIEB.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblBETRIEB.Location = New System.Drawing.Point(30, 75)
        Me.lblBETRIEB.Name = "lblBETRIEB"
        Me.lblBETRIEB.Size = New System.Drawing.Size(800, 21)
        '
        'gbxFREI
        '
        Me.gbxFREI.Controls.Add(Me.chkFREIMO)
        Me.gbxFREI.Controls.Add(Me.chkFREIDI)
        Me.gbxFREI.Controls.Add(Me.chkFREIMI)
        Me.gbxFREI.Controls.Add(Me.chkFREIDO)
        Me.gbxFREI.Controls.Add(Me.chkFREIFR)
        Me.gbxFREI.Controls.Add(Me.chkFREISA)
        Me.gbxFREI.Controls.Add(Me.chkFREISO)
        Me.gbxFREI.Controls.Add(Me.chkFREIFT)
        Me.gbxFREI.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.gbxFREI.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.gbxFREI.Location = New System.Drawing.Point(30, 110)
        Me.gbxFREI.Name = "gbxFREI"
        Me.gbxFREI.Size = New System.Drawing.Size(250, 250)
        Me.gbxFREI.TabIndex = 1
        Me.gbxFREI.TabStop = False
        Me.gbxFREI.Text = "arbeitsfreie Tage"
        '
        'chkFREIMO … chkFREIFT
        '
        Me.chkFREIMO.Location = New System.Drawing.Point(20, 25)
        Me.chkFREIMO.Name = "chkFREIMO"
        Me.chkFREIMO.Size = New System.Drawing.Size(200, 24)
        Me.chkFREIMO.TabIndex = 1
        Me.chkFREIMO.Text = "Montag"
        Me.chkFREIDI.Location = New System.Drawing.Point(20, 52)
        Me.chkFREIDI.Name = "chkFREIDI"
        Me.chkFREIDI.Size = New System.Drawing.Size(200, 24)
        Me.chkFREIDI.TabIndex = 2
        Me.chkFREIDI.Text = "Dienstag"
        Me.chkFREIMI.Location = New System.Drawing.Point(20, 79)
        Me.chkFREIMI.Name = "chkFREIMI"
        Me.chkFREIMI.Size = New System.Drawing.Size(200, 24)
        Me.chkFREIMI.TabIndex = 3
        Me.chkFREIMI.Text = "Mittwoch"
        Me.chkFREIDO.Location = New System.Drawing.Point(20, 106)
        Me.chkFREIDO.Name = "chkFREIDO"
        Me.chkFREIDO.Size = New System.Drawing.Size(200, 24)
        Me.chkFREIDO.TabIndex = 4
        Me.chkFREIDO.Text = "Donnerstag"
        Me.chkFREIFR.Location = New System.Drawing.Point(20, 133)
        Me.chkFREIFR.Name = "chkFREIFR"
        Me.chkFREIFR.Size = New System.Drawing.Size(200, 24)
        Me.chkFREIFR.TabIndex = 5
        Me.chkFREIFR.Text = "Freitag"
        Me.chkFREISA.Location = New System.Drawing.Point(20, 160)
        Me.chkFREISA.Name = "chkFREISA"
        Me.chkFREISA.Size = New System.Drawing.Size(200, 24)
        Me.chkFREISA.TabIndex = 6
        Me.chkFREISA.Text = "Samstag"
        Me.chkFREISO.Location = New System.Drawing.Point(20, 187)
        Me.chkFREISO.Name = "chkFREISO"
        Me.chkFREISO.Size = New System.Drawing.Size(200, 24)
        Me.chkFREISO.TabIndex = 7
        Me.chkFREISO.Text = "Sonntag"
        Me.chkFREIFT.Location = New System.Drawing.Point(20, 214)
        Me.chkFREIFT.Name = "chkFREIFT"
        Me.chkFREIFT.Size = New System.Drawing.Size(200, 24)
        Me.chkFREIFT.TabIndex = 8
        Me.chkFREIFT.Text = "Feiertage"
        '
        'lblSTDARBTAG
        '
        Me.lblSTDARBTAG.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblSTDARBTAG.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblSTDARBTAG.Location = New System.Drawing.Point(310, 120)
        Me.lblSTDARBTAG.Name = "lblSTDARBTAG"
        Me.lblSTDARBTAG.Size = New System.Drawing.Size(230, 21)
        Me.lblSTDARBTAG.Text = "Arbeitstage je Woche:"
        '
        'txtSTDARBTAG
        '
        Me.txtSTDARBTAG.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSTDARBTAG.Location = New System.Drawing.Point(550, 118)
        Me.txtSTDARBTAG.MaxLength = 1
        Me.txtSTDARBTAG.Name = "txtSTDARBTAG"
        Me.txtSTDARBTAG.Size = New System.Drawing.Size(60, 21)
        Me.txtSTDARBTAG.TabIndex = 10
        '
        'lblPENR
        '
        Me.lblPENR.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblPENR.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblPENR.Location = New System.Drawing.Point(310, 155)
        Me.lblPENR.Name = "lblPENR"
        Me.lblPENR.Size = New System.Drawing.Size(230, 21)
        Me.lblPENR.Text = "nächste Personalnummer:"
        '
        'txtPENR
        '
        Me.txtPENR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtPENR.Location = New System.Drawing.Point(550, 153)
        Me.txtPENR.Name = "txtPENR"
        Me.txtPENR.Size = New System.Drawing.Size(100, 21)
        Me.txtPENR.TabIndex = 11
        '
        'lblBILD
        '
        Me.lblBILD.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBILD.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblBILD.Location = New System.Drawing.Point(310, 190)
        Me.lblBILD.Name = "lblBILD"
        Me.lblBILD.Size = New System.Drawing.Size(230, 21)
        Me.lblBILD.Text = "Hintergrundbild Hauptmenü:"
        '
        'txtBILD
        '
        Me.txtBILD.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBILD.Location = New System.Drawing.Point(550, 188)
        Me.txtBILD.Name = "txtBILD"
        Me.txtBILD.Size = New System.Drawing.Size(280, 21)
        Me.txtBILD.TabIndex = 12
        '
        'butBILD
        '
        Me.butBILD.Location = New System.Drawing.Point(838, 186)
        Me.butBILD.Name = "butBILD"
        Me.butBILD.Size = New System.Drawing.Size(40, 25)
        Me.butBILD.TabIndex = 13
        Me.butBILD.Text = "..."
        Me.butBILD.UseVisualStyleBackColor = True
        '
        'gbxFTP
        '
        Me.gbxFTP.Controls.Add(Me.txtFTPADR)
        Me.gbxFTP.Controls.Add(Me.lblFTPADR)
        Me.gbxFTP.Controls.Add(Me.txtFTPUSR)
        Me.gbxFTP.Controls.Add(Me.lblFTPUSR)
        Me.gbxFTP.Controls.Add(Me.txtFTPPWD)
        Me.gbxFTP.Controls.Add(Me.lblFTPPWD)
        Me.gbxFTP.Controls.Add(Me.txtFTPSTO)
        Me.gbxFTP.Controls.Add(Me.lblFTPSTO)
        Me.gbxFTP.Controls.Add(Me.txtFTPFPT)
        Me.gbxFTP.Controls.Add(Me.lblFTPFPT)
        Me.gbxFTP.Controls.Add(Me.chkSFTP)
        Me.gbxFTP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.gbxFTP.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.gbxFTP.Location = New System.Drawing.Point(470, 380)
        Me.gbxFTP.Name = "gbxFTP"
        Me.gbxFTP.Size = New System.Drawing.Size(420, 215)
        Me.gbxFTP.TabIndex = 30
        Me.gbxFTP.TabStop = False
        Me.gbxFTP.Text = "Stempeluhren über FTP"
        '
        'gbxMAIL
        '
        Me.gbxMAIL.Controls.Add(Me.txtSMTP)
        Me.gbxMAIL.Controls.Add(Me.lblSMTP)
        Me.gbxMAIL.Controls.Add(Me.txtEMPORT)
        Me.gbxMAIL.Controls.Add(Me.lblEMPORT)
        Me.gbxMAIL.Controls.Add(Me.txtEMUSR)
        Me.gbxMAIL.Controls.Add(Me.lblEMUSR)
        Me.gbxMAIL.Controls.Add(Me.txtEMPWD)
        Me.gbxMAIL.Controls.Add(Me.lblEMPWD)
        Me.gbxMAIL.Controls.Add(Me.txtEMEIG)
        Me.gbxMAIL.Controls.Add(Me.lblEMEIG)
        Me.gbxMAIL.Controls.Add(Me.chkEMAUTH)
        Me.gbxMAIL.Controls.Add(Me.chkEMSSL)
        Me.gbxMAIL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.gbxMAIL.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.gbxMAIL.Location = New System.Drawing.Point(30, 380)
        Me.gbxMAIL.Name = "gbxMAIL"
        Me.gbxMAIL.Size = New System.Drawing.Size(420, 215)
        Me.gbxMAIL.TabIndex = 29
        Me.gbxMAIL.TabStop = False
        Me.gbxMAIL.Text = "E-Mail-Versand"
        '
        'lblBUNR
        '
        Me.lblBUNR.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBUNR.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblBUNR.Location = New System.Drawing.Point(310, 227)
        Me.lblBUNR.Name = "lblBUNR"
        Me.lblBUNR.Size = New System.Drawing.Size(230, 21)
        Me.lblBUNR.Text = "nächste Buchungsnummer:"
        '
        'txtBUNR
        '
        Me.txtBUNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBUNR.Location = New System.Drawing.Point(550, 225)
        Me.txtBUNR.Name = "txtBUNR"
        Me.txtBUNR.Size = New System.Drawing.Size(100, 21)
        Me.txtBUNR.TabIndex = 14
        '
        'lblEXPATH
        '
        Me.lblEXPATH.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblEXPATH.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblEXPATH.Location = New System.Drawing.Point(310, 262)
        Me.lblEXPATH.Name = "lblEXPATH"
        Me.lblEXPATH.Size = New System.Drawing.Size(230, 21)
        Me.lblEXPATH.Text = "Exportordner:"
        '
        'txtEXPATH
        '
        Me.txtEXPATH.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEXPATH.Location = New System.Drawing.Point(550, 260)
        Me.txtEXPATH.Name = "txtEXPATH"
        Me.txtEXPATH.Size = New System.Drawing.Size(280, 21)
        Me.txtEXPATH.TabIndex = 15
        '
        'lblSMTP
        '
        Me.lblSMTP.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblSMTP.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblSMTP.Location = New System.Drawing.Point(15, 30)
        Me.lblSMTP.Name = "lblSMTP"
        Me.lblSMTP.Size = New System.Drawing.Size(150, 21)
        Me.lblSMTP.Text = "SMTP-Server:"
        '
        'txtSMTP
        '
        Me.txtSMTP.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSMTP.Location = New System.Drawing.Point(170, 28)
        Me.txtSMTP.Name = "txtSMTP"
        Me.txtSMTP.Size = New System.Drawing.Size(230, 21)
        Me.txtSMTP.TabIndex = 16
        '
        'lblEMPORT
        '
        Me.lblEMPORT.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblEMPORT.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblEMPORT.Location = New System.Drawing.Point(15, 60)
        Me.lblEMPORT.Name = "lblEMPORT"
        Me.lblEMPORT.Size = New System.Drawing.Size(150, 21)
        Me.lblEMPORT.Text = "Port:"
        '
        'txtEMPORT
        '
        Me.txtEMPORT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEMPORT.Location = New System.Drawing.Point(170, 58)
        Me.txtEMPORT.Name = "txtEMPORT"
        Me.txtEMPORT.Size = New System.Drawing.Size(80, 21)
        Me.txtEMPORT.TabIndex = 17
        '
        'lblEMUSR
        '
        Me.lblEMUSR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblEMUSR.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblEMUSR.Location = New System.Drawing.Point(15, 90)
        Me.lblEMUSR.Name = "lblEMUSR"
        Me.lblEMUSR.Size = New System.Drawing.Size(150, 21)
        Me.lblEMUSR.Text = "Benutzer:"
        '
        'txtEMUSR
        '
        Me.txtEMUSR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEMUSR.Location = New System.Drawing.Point(170, 88)
        Me.txtEMUSR.Name = "txtEMUSR"
        Me.txtEMUSR.Size = New System.Drawing.Size(230, 21)
        Me.txtEMUSR.TabIndex = 18
        '
        'lblEMPWD
        '
        Me.lblEMPWD.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblEMPWD.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblEMPWD.Location = New System.Drawing.Point(15, 120)
        Me.lblEMPWD.Name = "lblEMPWD"
        Me.lblEMPWD.Size = New System.Drawing.Size(150, 21)
        Me.lblEMPWD.Text = "Kennwort:"
        '
        'txtEMPWD
        '
        Me.txtEMPWD.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEMPWD.Location = New System.Drawing.Point(170, 118)
        Me.txtEMPWD.Name = "txtEMPWD"
        Me.txtEMPWD.Size = New System.Drawing.Size(230, 21)
        Me.txtEMPWD.TabIndex = 19
        Me.txtEMPWD.UseSystemPasswordChar = True
        '
        'lblEMEIG
        '
        Me.lblEMEIG.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblEMEIG.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblEMEIG.Location = New System.Drawing.Point(15, 150)
        Me.lblEMEIG.Name = "lblEMEIG"
        Me.lblEMEIG.Size = New System.Drawing.Size(150, 21)
        Me.lblEMEIG.Text = "Absender:"
        '
        'txtEMEIG
        '
        Me.txtEMEIG.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEMEIG.Location = New System.Drawing.Point(170, 148)
        Me.txtEMEIG.Name = "txtEMEIG"
        Me.txtEMEIG.Size = New System.Drawing.Size(230, 21)
        Me.txtEMEIG.TabIndex = 20
        '
        'lblFTPADR
        '
        Me.lblFTPADR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblFTPADR.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblFTPADR.Location = New System.Drawing.Point(15, 60)
        Me.lblFTPADR.Name = "lblFTPADR"
        Me.lblFTPADR.Size = New System.Drawing.Size(150, 21)
        Me.lblFTPADR.Text = "Server:"
        '
        'txtFTPADR
        '
        Me.txtFTPADR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFTPADR.Location = New System.Drawing.Point(170, 58)
        Me.txtFTPADR.Name = "txtFTPADR"
        Me.txtFTPADR.Size = New System.Drawing.Size(230, 21)
        Me.txtFTPADR.TabIndex = 21
        '
        'lblFTPUSR
        '
        Me.lblFTPUSR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblFTPUSR.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblFTPUSR.Location = New System.Drawing.Point(15, 90)
        Me.lblFTPUSR.Name = "lblFTPUSR"
        Me.lblFTPUSR.Size = New System.Drawing.Size(150, 21)
        Me.lblFTPUSR.Text = "Benutzer:"
        '
        'txtFTPUSR
        '
        Me.txtFTPUSR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFTPUSR.Location = New System.Drawing.Point(170, 88)
        Me.txtFTPUSR.Name = "txtFTPUSR"
        Me.txtFTPUSR.Size = New System.Drawing.Size(230, 21)
        Me.txtFTPUSR.TabIndex = 22
        '
        'lblFTPPWD
        '
        Me.lblFTPPWD.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblFTPPWD.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblFTPPWD.Location = New System.Drawing.Point(15, 120)
        Me.lblFTPPWD.Name = "lblFTPPWD"
        Me.lblFTPPWD.Size = New System.Drawing.Size(150, 21)
        Me.lblFTPPWD.Text = "Kennwort:"
        '
        'txtFTPPWD
        '
        Me.txtFTPPWD.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFTPPWD.Location = New System.Drawing.Point(170, 118)
        Me.txtFTPPWD.Name = "txtFTPPWD"
        Me.txtFTPPWD.Size = New System.Drawing.Size(230, 21)
        Me.txtFTPPWD.TabIndex = 23
        Me.txtFTPPWD.UseSystemPasswordChar = True
        '
        'lblFTPSTO
        '
        Me.lblFTPSTO.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblFTPSTO.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblFTPSTO.Location = New System.Drawing.Point(15, 150)
        Me.lblFTPSTO.Name = "lblFTPSTO"
        Me.lblFTPSTO.Size = New System.Drawing.Size(150, 21)
        Me.lblFTPSTO.Text = "Ordner:"
        '
        'txtFTPSTO
        '
        Me.txtFTPSTO.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFTPSTO.Location = New System.Drawing.Point(170, 148)
        Me.txtFTPSTO.Name = "txtFTPSTO"
        Me.txtFTPSTO.Size = New System.Drawing.Size(230, 21)
        Me.txtFTPSTO.TabIndex = 24
        '
        'lblFTPFPT
        '
        Me.lblFTPFPT.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblFTPFPT.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblFTPFPT.Location = New System.Drawing.Point(15, 180)
        Me.lblFTPFPT.Name = "lblFTPFPT"
        Me.lblFTPFPT.Size = New System.Drawing.Size(150, 21)
        Me.lblFTPFPT.Text = "Fingerabdruck:"
        '
        'txtFTPFPT
        '
        Me.txtFTPFPT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFTPFPT.Location = New System.Drawing.Point(170, 178)
        Me.txtFTPFPT.Name = "txtFTPFPT"
        Me.txtFTPFPT.Size = New System.Drawing.Size(230, 21)
        Me.txtFTPFPT.TabIndex = 25
        '
        'chkEMAUTH
        '
        Me.chkEMAUTH.Location = New System.Drawing.Point(15, 180)
        Me.chkEMAUTH.Name = "chkEMAUTH"
        Me.chkEMAUTH.Size = New System.Drawing.Size(190, 24)
        Me.chkEMAUTH.TabIndex = 26
        Me.chkEMAUTH.Text = "Anmeldung am Server"
        '
        'chkEMSSL
        '
        Me.chkEMSSL.Location = New System.Drawing.Point(220, 180)
        Me.chkEMSSL.Name = "chkEMSSL"
        Me.chkEMSSL.Size = New System.Drawing.Size(190, 24)
        Me.chkEMSSL.TabIndex = 27
        Me.chkEMSSL.Text = "SSL/TLS"
        '
        'chkSFTP
        '
        Me.chkSFTP.Location = New System.Drawing.Point(15, 25)
        Me.chkSFTP.Name = "chkSFTP"
        Me.chkSFTP.Size = New System.Drawing.Size(190, 24)
        Me.chkSFTP.TabIndex = 28
        Me.chkSFTP.Text = "SFTP statt FTP"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Bilder|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Alle Dateien|*.*"
        Me.OpenFileDialog1.Title = "Hintergrundbild auswählen"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'frm20105_Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(900, 615)
        Me.Controls.Add(Me.gbxFTP)
        Me.Controls.Add(Me.gbxMAIL)
        Me.Controls.Add(Me.txtBUNR)
        Me.Controls.Add(Me.lblBUNR)
        Me.Controls.Add(Me.txtEXPATH)
        Me.Controls.Add(Me.lblEXPATH)
        Me.Controls.Add(Me.butBILD)
        Me.Controls.Add(Me.txtBILD)
        Me.Controls.Add(Me.lblBILD)
        Me.Controls.Add(Me.txtPENR)
        Me.Controls.Add(Me.lblPENR)
        Me.Controls.Add(Me.txtSTDARBTAG)
        Me.Controls.Add(Me.lblSTDARBTAG)
        Me.Controls.Add(Me.gbxFREI)
        Me.Controls.Add(Me.lblBETRIEB)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Name = "frm20105_Einstellungen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Einstellungen"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxFREI.ResumeLayout(False)
        Me.gbxMAIL.ResumeLayout(False)
        Me.gbxMAIL.PerformLayout()
        Me.gbxFTP.ResumeLayout(False)
        Me.gbxFTP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents lbl99 As System.Windows.Forms.Label
    Friend WithEvents lblBETRIEB As System.Windows.Forms.Label
    Friend WithEvents gbxFREI As System.Windows.Forms.GroupBox
    Friend WithEvents chkFREIMO As System.Windows.Forms.CheckBox
    Friend WithEvents chkFREIDI As System.Windows.Forms.CheckBox
    Friend WithEvents chkFREIMI As System.Windows.Forms.CheckBox
    Friend WithEvents chkFREIDO As System.Windows.Forms.CheckBox
    Friend WithEvents chkFREIFR As System.Windows.Forms.CheckBox
    Friend WithEvents chkFREISA As System.Windows.Forms.CheckBox
    Friend WithEvents chkFREISO As System.Windows.Forms.CheckBox
    Friend WithEvents chkFREIFT As System.Windows.Forms.CheckBox
    Friend WithEvents lblSTDARBTAG As System.Windows.Forms.Label
    Friend WithEvents txtSTDARBTAG As System.Windows.Forms.TextBox
    Friend WithEvents lblPENR As System.Windows.Forms.Label
    Friend WithEvents txtPENR As System.Windows.Forms.TextBox
    Friend WithEvents lblBILD As System.Windows.Forms.Label
    Friend WithEvents txtBILD As System.Windows.Forms.TextBox
    Friend WithEvents butBILD As System.Windows.Forms.Button
    Friend WithEvents gbxFTP As System.Windows.Forms.GroupBox
    Friend WithEvents gbxMAIL As System.Windows.Forms.GroupBox
    Friend WithEvents lblBUNR As System.Windows.Forms.Label
    Friend WithEvents txtBUNR As System.Windows.Forms.TextBox
    Friend WithEvents lblEXPATH As System.Windows.Forms.Label
    Friend WithEvents txtEXPATH As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTP As System.Windows.Forms.Label
    Friend WithEvents txtSMTP As System.Windows.Forms.TextBox
    Friend WithEvents lblEMPORT As System.Windows.Forms.Label
    Friend WithEvents txtEMPORT As System.Windows.Forms.TextBox
    Friend WithEvents lblEMUSR As System.Windows.Forms.Label
    Friend WithEvents txtEMUSR As System.Windows.Forms.TextBox
    Friend WithEvents lblEMPWD As System.Windows.Forms.Label
    Friend WithEvents txtEMPWD As System.Windows.Forms.TextBox
    Friend WithEvents lblEMEIG As System.Windows.Forms.Label
    Friend WithEvents txtEMEIG As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPADR As System.Windows.Forms.Label
    Friend WithEvents txtFTPADR As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPUSR As System.Windows.Forms.Label
    Friend WithEvents txtFTPUSR As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPPWD As System.Windows.Forms.Label
    Friend WithEvents txtFTPPWD As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPSTO As System.Windows.Forms.Label
    Friend WithEvents txtFTPSTO As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPFPT As System.Windows.Forms.Label
    Friend WithEvents txtFTPFPT As System.Windows.Forms.TextBox
    Friend WithEvents chkEMAUTH As System.Windows.Forms.CheckBox
    Friend WithEvents chkEMSSL As System.Windows.Forms.CheckBox
    Friend WithEvents chkSFTP As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
