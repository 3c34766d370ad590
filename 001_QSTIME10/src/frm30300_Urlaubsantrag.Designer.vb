<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm30300_Urlaubsantrag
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm30300_Urlaubsantrag))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BUTH04 = New System.Windows.Forms.Button()
        Me.LBLH03 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.lbl99 = New System.Windows.Forms.Label()
        Me.lbl98 = New System.Windows.Forms.Label()
        Me.LBLH02 = New System.Windows.Forms.Label()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BUTMAIL = New System.Windows.Forms.Button()
        Me.BUTHELP = New System.Windows.Forms.Button()
        Me.LBLHELP = New System.Windows.Forms.Label()
        Me.LBLMAIL = New System.Windows.Forms.Label()
        Me.LBLFON = New System.Windows.Forms.Label()
        Me.PICFON = New System.Windows.Forms.PictureBox()
        Me.lblPERSNR = New System.Windows.Forms.Label()
        Me.txtPERSNR = New System.Windows.Forms.TextBox()
        Me.lblVONDAT = New System.Windows.Forms.Label()
        Me.txtNAME = New System.Windows.Forms.TextBox()
        Me.txtVONDAT = New System.Windows.Forms.TextBox()
        Me.lblBISDAT = New System.Windows.Forms.Label()
        Me.txtBISDAT = New System.Windows.Forms.TextBox()
        Me.lblSTATUS = New System.Windows.Forms.Label()
        Me.cbxSTATUS = New System.Windows.Forms.ComboBox()
        Me.txtVONTYP = New System.Windows.Forms.TextBox()
        Me.lblVONTYP = New System.Windows.Forms.Label()
        Me.txtBISTYP = New System.Windows.Forms.TextBox()
        Me.lblBISTYP = New System.Windows.Forms.Label()
        Me.lblSTATTX = New System.Windows.Forms.Label()
        Me.lblURLTYP = New System.Windows.Forms.Label()
        Me.cbxURLTYP = New System.Windows.Forms.ComboBox()
        Me.lblURLTX = New System.Windows.Forms.Label()
        Me.lblBEMERK = New System.Windows.Forms.Label()
        Me.txtBEMERK = New System.Windows.Forms.TextBox()
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.butALLE = New System.Windows.Forms.Button()
        Me.butNEUE = New System.Windows.Forms.Button()
        Me.prb01 = New System.Windows.Forms.ProgressBar()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.BUTH04)
        Me.Panel1.Controls.Add(Me.LBLH03)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.lbl99)
        Me.Panel1.Controls.Add(Me.lbl98)
        Me.Panel1.Controls.Add(Me.LBLH02)
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(2, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1310, 55)
        Me.Panel1.TabIndex = 29
        '
        'BUTH04
        '
        Me.BUTH04.BackColor = System.Drawing.Color.Transparent
        Me.BUTH04.FlatAppearance.BorderSize = 0
        Me.BUTH04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH04.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH04.ForeColor = System.Drawing.Color.White
        Me.BUTH04.Image = My.Resources.Resources.Neu_inaktiv_24px
        Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH04.Location = New System.Drawing.Point(840, 19)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(170, 25)
        Me.BUTH04.TabIndex = 27
        Me.BUTH04.Text = "NEUER ANTRAG"
        Me.BUTH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH04.UseVisualStyleBackColor = False
        '
        'LBLH03
        '
        Me.LBLH03.AutoSize = True
        Me.LBLH03.BackColor = System.Drawing.Color.Transparent
        Me.LBLH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH03.Location = New System.Drawing.Point(815, 20)
        Me.LBLH03.Name = "LBLH03"
        Me.LBLH03.Size = New System.Drawing.Size(19, 22)
        Me.LBLH03.TabIndex = 26
        Me.LBLH03.Text = "|"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Urlaubsantrag_50px
        Me.PictureBox1.Location = New System.Drawing.Point(33, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 52)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(95, 20)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Size = New System.Drawing.Size(248, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "URLAUBSANTRÄGE VERWALTEN"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(1173, 20)
        Me.LBLH01.Name = "LBLH01"
        Me.LBLH01.Size = New System.Drawing.Size(19, 22)
        Me.LBLH01.TabIndex = 20
        Me.LBLH01.Text = "|"
        '
        'lbl99
        '
        Me.lbl99.BackColor = System.Drawing.Color.Transparent
        Me.lbl99.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl99.ForeColor = System.Drawing.Color.White
        Me.lbl99.Location = New System.Drawing.Point(348, 16)
        Me.lbl99.Name = "lbl99"
        Me.lbl99.Size = New System.Drawing.Size(218, 19)
        Me.lbl99.TabIndex = 24
        Me.lbl99.Text = "Der Datensatz wurde gespeichert."
        Me.lbl99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl99.Visible = False
        '
        'lbl98
        '
        Me.lbl98.BackColor = System.Drawing.Color.Transparent
        Me.lbl98.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl98.ForeColor = System.Drawing.Color.White
        Me.lbl98.Location = New System.Drawing.Point(357, 35)
        Me.lbl98.Name = "lbl98"
        Me.lbl98.Size = New System.Drawing.Size(195, 19)
        Me.lbl98.TabIndex = 25
        Me.lbl98.Text = "Der Datensatz wurde gelöscht."
        Me.lbl98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl98.Visible = False
        '
        'LBLH02
        '
        Me.LBLH02.AutoSize = True
        Me.LBLH02.BackColor = System.Drawing.Color.Transparent
        Me.LBLH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH02.Location = New System.Drawing.Point(1016, 20)
        Me.LBLH02.Name = "LBLH02"
        Me.LBLH02.Size = New System.Drawing.Size(19, 22)
        Me.LBLH02.TabIndex = 19
        Me.LBLH02.Text = "|"
        '
        'BUTH03
        '
        Me.BUTH03.BackColor = System.Drawing.Color.Transparent
        Me.BUTH03.FlatAppearance.BorderSize = 0
        Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH03.ForeColor = System.Drawing.Color.White
        Me.BUTH03.Image = My.Resources.Resources.Koffer_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(579, 19)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(230, 25)
        Me.BUTH03.TabIndex = 9
        Me.BUTH03.Text = "URLAUBSLISTE  EIN/AUS"
        Me.BUTH03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH03.UseVisualStyleBackColor = False
        '
        'BUTH02
        '
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.speichern_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(1033, 19)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(128, 25)
        Me.BUTH02.TabIndex = 8
        Me.BUTH02.Text = "SPEICHERN"
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH02.UseVisualStyleBackColor = False
        '
        'BUTH01
        '
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH01.ForeColor = System.Drawing.Color.White
        Me.BUTH01.Image = My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(1198, 19)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 25)
        Me.BUTH01.TabIndex = 11
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Panel2.Controls.Add(Me.BUTMAIL)
        Me.Panel2.Controls.Add(Me.BUTHELP)
        Me.Panel2.Controls.Add(Me.LBLHELP)
        Me.Panel2.Controls.Add(Me.LBLMAIL)
        Me.Panel2.Controls.Add(Me.LBLFON)
        Me.Panel2.Controls.Add(Me.PICFON)
        Me.Panel2.Location = New System.Drawing.Point(2, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1125, 40)
        Me.Panel2.TabIndex = 39
        '
        'BUTMAIL
        '
        Me.BUTMAIL.FlatAppearance.BorderSize = 0
        Me.BUTMAIL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTMAIL.Image = My.Resources.Resources.E_Mail_24px
        Me.BUTMAIL.Location = New System.Drawing.Point(277, 3)
        Me.BUTMAIL.Name = "BUTMAIL"
        Me.BUTMAIL.Size = New System.Drawing.Size(33, 31)
        Me.BUTMAIL.TabIndex = 7
        Me.BUTMAIL.UseVisualStyleBackColor = True
        '
        'BUTHELP
        '
        Me.BUTHELP.BackColor = System.Drawing.Color.Transparent
        Me.BUTHELP.FlatAppearance.BorderSize = 0
        Me.BUTHELP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTHELP.Image = My.Resources.Resources.Hilfe_24px
        Me.BUTHELP.Location = New System.Drawing.Point(538, 3)
        Me.BUTHELP.Name = "BUTHELP"
        Me.BUTHELP.Size = New System.Drawing.Size(33, 31)
        Me.BUTHELP.TabIndex = 6
        Me.BUTHELP.UseVisualStyleBackColor = False
        '
        'LBLHELP
        '
        Me.LBLHELP.AutoSize = True
        Me.LBLHELP.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLHELP.ForeColor = System.Drawing.Color.White
        Me.LBLHELP.Location = New System.Drawing.Point(576, 12)
        Me.LBLHELP.Name = "LBLHELP"
        Me.LBLHELP.Size = New System.Drawing.Size(151, 16)
        Me.LBLHELP.TabIndex = 5
        Me.LBLHELP.Text = "Hilfe / Fernwartung"
        '
        'LBLMAIL
        '
        Me.LBLMAIL.AutoSize = True
        Me.LBLMAIL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLMAIL.ForeColor = System.Drawing.Color.White
        Me.LBLMAIL.Location = New System.Drawing.Point(316, 12)
        Me.LBLMAIL.Name = "LBLMAIL"
        Me.LBLMAIL.Size = New System.Drawing.Size(169, 16)
        Me.LBLMAIL.TabIndex = 3
        Me.LBLMAIL.Text = "service@vendor.example"
        '
        'LBLFON
        '
        Me.LBLFON.AutoSize = True
        Me.LBLFON.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLFON.ForeColor = System.Drawing.Color.White
        Me.LBLFON.Location = New System.Drawing.Point(106, 12)
        Me.LBLFON.Name = "LBLFON"
        Me.LBLFON.Size = New System.Drawing.Size(128, 16)
        Me.LBLFON.TabIndex = 1
        Me.LBLFON.Text = "01234 56 789 00"
        '
        'PICFON
        '
        Me.PICFON.Image = My.Resources.Resources.Telefon_24px
        Me.PICFON.Location = New System.Drawing.Point(66, 9)
        Me.PICFON.Name = "PICFON"
        Me.PICFON.Size = New System.Drawing.Size(33, 27)
        Me.PICFON.TabIndex = 0
        Me.PICFON.TabStop = False
        '
        'lblPERSNR
        '
        Me.lblPERSNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPERSNR.Location = New System.Drawing.Point(45, 151)
        Me.lblPERSNR.Name = "lblPERSNR"
        Me.lblPERSNR.Size = New System.Drawing.Size(199, 23)
        Me.lblPERSNR.TabIndex = 40
        Me.lblPERSNR.Text = "Personalnummer:"
        Me.lblPERSNR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPERSNR
        '
        Me.txtPERSNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtPERSNR.Enabled = False
        Me.txtPERSNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPERSNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPERSNR.Location = New System.Drawing.Point(267, 150)
        Me.txtPERSNR.Multiline = True
        Me.txtPERSNR.Name = "txtPERSNR"
        Me.txtPERSNR.Size = New System.Drawing.Size(149, 24)
        Me.txtPERSNR.TabIndex = 41
        '
        'lblVONDAT
        '
        Me.lblVONDAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONDAT.Location = New System.Drawing.Point(45, 200)
        Me.lblVONDAT.Name = "lblVONDAT"
        Me.lblVONDAT.Size = New System.Drawing.Size(199, 23)
        Me.lblVONDAT.TabIndex = 42
        Me.lblVONDAT.Text = "von Datum:"
        Me.lblVONDAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNAME
        '
        Me.txtNAME.BackColor = System.Drawing.Color.AliceBlue
        Me.txtNAME.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNAME.Location = New System.Drawing.Point(451, 151)
        Me.txtNAME.Multiline = True
        Me.txtNAME.Name = "txtNAME"
        Me.txtNAME.Size = New System.Drawing.Size(497, 24)
        Me.txtNAME.TabIndex = 43
        '
        'txtVONDAT
        '
        Me.txtVONDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONDAT.Enabled = False
        Me.txtVONDAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONDAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVONDAT.Location = New System.Drawing.Point(267, 202)
        Me.txtVONDAT.Multiline = True
        Me.txtVONDAT.Name = "txtVONDAT"
        Me.txtVONDAT.Size = New System.Drawing.Size(149, 24)
        Me.txtVONDAT.TabIndex = 1
        '
        'lblBISDAT
        '
        Me.lblBISDAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISDAT.Location = New System.Drawing.Point(45, 230)
        Me.lblBISDAT.Name = "lblBISDAT"
        Me.lblBISDAT.Size = New System.Drawing.Size(199, 23)
        Me.lblBISDAT.TabIndex = 45
        Me.lblBISDAT.Text = "bis Datum:"
        Me.lblBISDAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBISDAT
        '
        Me.txtBISDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISDAT.Enabled = False
        Me.txtBISDAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISDAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBISDAT.Location = New System.Drawing.Point(267, 232)
        Me.txtBISDAT.Multiline = True
        Me.txtBISDAT.Name = "txtBISDAT"
        Me.txtBISDAT.Size = New System.Drawing.Size(149, 24)
        Me.txtBISDAT.TabIndex = 3
        '
        'lblSTATUS
        '
        Me.lblSTATUS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSTATUS.Location = New System.Drawing.Point(45, 264)
        Me.lblSTATUS.Name = "lblSTATUS"
        Me.lblSTATUS.Size = New System.Drawing.Size(199, 23)
        Me.lblSTATUS.TabIndex = 47
        Me.lblSTATUS.Text = "Status:"
        Me.lblSTATUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxSTATUS
        '
        Me.cbxSTATUS.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxSTATUS.DropDownWidth = 200
        Me.cbxSTATUS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxSTATUS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbxSTATUS.FormattingEnabled = True
        Me.cbxSTATUS.Location = New System.Drawing.Point(266, 264)
        Me.cbxSTATUS.Name = "cbxSTATUS"
        Me.cbxSTATUS.Size = New System.Drawing.Size(59, 26)
        Me.cbxSTATUS.TabIndex = 5
        '
        'txtVONTYP
        '
        Me.txtVONTYP.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONTYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVONTYP.Location = New System.Drawing.Point(636, 202)
        Me.txtVONTYP.Multiline = True
        Me.txtVONTYP.Name = "txtVONTYP"
        Me.txtVONTYP.Size = New System.Drawing.Size(36, 24)
        Me.txtVONTYP.TabIndex = 2
        '
        'lblVONTYP
        '
        Me.lblVONTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONTYP.Location = New System.Drawing.Point(451, 200)
        Me.lblVONTYP.Name = "lblVONTYP"
        Me.lblVONTYP.Size = New System.Drawing.Size(179, 23)
        Me.lblVONTYP.TabIndex = 49
        Me.lblVONTYP.Text = "1=ganzer Tag  2=halber Tag:"
        Me.lblVONTYP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBISTYP
        '
        Me.txtBISTYP.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISTYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBISTYP.Location = New System.Drawing.Point(636, 232)
        Me.txtBISTYP.Multiline = True
        Me.txtBISTYP.Name = "txtBISTYP"
        Me.txtBISTYP.Size = New System.Drawing.Size(36, 24)
        Me.txtBISTYP.TabIndex = 4
        '
        'lblBISTYP
        '
        Me.lblBISTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISTYP.Location = New System.Drawing.Point(451, 230)
        Me.lblBISTYP.Name = "lblBISTYP"
        Me.lblBISTYP.Size = New System.Drawing.Size(179, 23)
        Me.lblBISTYP.TabIndex = 51
        Me.lblBISTYP.Text = "1=ganzer Tag  2=halber Tag:"
        Me.lblBISTYP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSTATTX
        '
        Me.lblSTATTX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSTATTX.Location = New System.Drawing.Point(451, 267)
        Me.lblSTATTX.Name = "lblSTATTX"
        Me.lblSTATTX.Size = New System.Drawing.Size(497, 23)
        Me.lblSTATTX.TabIndex = 53
        Me.lblSTATTX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblURLTYP
        '
        Me.lblURLTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblURLTYP.Location = New System.Drawing.Point(45, 297)
        Me.lblURLTYP.Name = "lblURLTYP"
        Me.lblURLTYP.Size = New System.Drawing.Size(199, 23)
        Me.lblURLTYP.TabIndex = 54
        Me.lblURLTYP.Text = "Urlaubstyp:"
        Me.lblURLTYP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxURLTYP
        '
        Me.cbxURLTYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxURLTYP.DropDownWidth = 200
        Me.cbxURLTYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxURLTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbxURLTYP.FormattingEnabled = True
        Me.cbxURLTYP.Location = New System.Drawing.Point(266, 296)
        Me.cbxURLTYP.Name = "cbxURLTYP"
        Me.cbxURLTYP.Size = New System.Drawing.Size(59, 26)
        Me.cbxURLTYP.TabIndex = 6
        '
        'lblURLTX
        '
        Me.lblURLTX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblURLTX.Location = New System.Drawing.Point(451, 299)
        Me.lblURLTX.Name = "lblURLTX"
        Me.lblURLTX.Size = New System.Drawing.Size(497, 23)
        Me.lblURLTX.TabIndex = 56
        Me.lblURLTX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBEMERK
        '
        Me.lblBEMERK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBEMERK.Location = New System.Drawing.Point(45, 331)
        Me.lblBEMERK.Name = "lblBEMERK"
        Me.lblBEMERK.Size = New System.Drawing.Size(199, 23)
        Me.lblBEMERK.TabIndex = 57
        Me.lblBEMERK.Text = "Bemerkung:"
        Me.lblBEMERK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBEMERK
        '
        Me.txtBEMERK.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBEMERK.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBEMERK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBEMERK.Location = New System.Drawing.Point(267, 333)
        Me.txtBEMERK.Multiline = True
        Me.txtBEMERK.Name = "txtBEMERK"
        Me.txtBEMERK.Size = New System.Drawing.Size(681, 24)
        Me.txtBEMERK.TabIndex = 7
        '
        'dgv01
        '
        Me.dgv01.AllowUserToAddRows = False
        Me.dgv01.AllowUserToDeleteRows = False
        Me.dgv01.BackgroundColor = System.Drawing.Color.White
        Me.dgv01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv01.Location = New System.Drawing.Point(48, 426)
        Me.dgv01.Name = "dgv01"
        Me.dgv01.ReadOnly = True
        Me.dgv01.Size = New System.Drawing.Size(900, 167)
        Me.dgv01.TabIndex = 59
        Me.dgv01.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 2500
        '
        'butALLE
        '
        Me.butALLE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butALLE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butALLE.Image = My.Resources.Resources.Ubersicht_inaktiv_24px
        Me.butALLE.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butALLE.Location = New System.Drawing.Point(523, 374)
        Me.butALLE.Name = "butALLE"
        Me.butALLE.Size = New System.Drawing.Size(169, 34)
        Me.butALLE.TabIndex = 11
        Me.butALLE.Text = "alle anzeigen"
        Me.butALLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butALLE.UseVisualStyleBackColor = True
        '
        'butNEUE
        '
        Me.butNEUE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNEUE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNEUE.Image = My.Resources.Resources.Neu_inaktiv_24px
        Me.butNEUE.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butNEUE.Location = New System.Drawing.Point(267, 374)
        Me.butNEUE.Name = "butNEUE"
        Me.butNEUE.Size = New System.Drawing.Size(169, 34)
        Me.butNEUE.TabIndex = 10
        Me.butNEUE.Text = "nur neue anzeigen"
        Me.butNEUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butNEUE.UseVisualStyleBackColor = True
        '
        'prb01
        '
        Me.prb01.ForeColor = System.Drawing.Color.DarkOrange
        Me.prb01.Location = New System.Drawing.Point(48, 414)
        Me.prb01.Name = "prb01"
        Me.prb01.Size = New System.Drawing.Size(900, 10)
        Me.prb01.TabIndex = 60
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(451, 177)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 61
        Me.MonthCalendar1.Visible = False
        '
        'frm30300_Urlaubsantrag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1723, 1014)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.prb01)
        Me.Controls.Add(Me.butALLE)
        Me.Controls.Add(Me.butNEUE)
        Me.Controls.Add(Me.dgv01)
        Me.Controls.Add(Me.txtBEMERK)
        Me.Controls.Add(Me.lblBEMERK)
        Me.Controls.Add(Me.lblURLTX)
        Me.Controls.Add(Me.cbxURLTYP)
        Me.Controls.Add(Me.lblURLTYP)
        Me.Controls.Add(Me.lblSTATTX)
        Me.Controls.Add(Me.txtBISTYP)
        Me.Controls.Add(Me.lblBISTYP)
        Me.Controls.Add(Me.txtVONTYP)
        Me.Controls.Add(Me.lblVONTYP)
        Me.Controls.Add(Me.cbxSTATUS)
        Me.Controls.Add(Me.lblSTATUS)
        Me.Controls.Add(Me.txtBISDAT)
        Me.Controls.Add(Me.lblBISDAT)
        Me.Controls.Add(Me.txtVONDAT)
        Me.Controls.Add(Me.txtNAME)
        Me.Controls.Add(Me.lblVONDAT)
        Me.Controls.Add(Me.txtPERSNR)
        Me.Controls.Add(Me.lblPERSNR)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm30300_Urlaubsantrag"
        Me.Text = "NORDEVIK Time - Urlaubsanträge verwalten"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents lbl99 As System.Windows.Forms.Label
    Friend WithEvents lbl98 As System.Windows.Forms.Label
    Friend WithEvents LBLH02 As System.Windows.Forms.Label
    Friend WithEvents BUTH03 As System.Windows.Forms.Button
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BUTMAIL As System.Windows.Forms.Button
    Friend WithEvents BUTHELP As System.Windows.Forms.Button
    Friend WithEvents LBLHELP As System.Windows.Forms.Label
    Friend WithEvents LBLMAIL As System.Windows.Forms.Label
    Friend WithEvents LBLFON As System.Windows.Forms.Label
    Friend WithEvents PICFON As System.Windows.Forms.PictureBox
    Friend WithEvents lblPERSNR As System.Windows.Forms.Label
    Friend WithEvents txtPERSNR As System.Windows.Forms.TextBox
    Friend WithEvents lblVONDAT As System.Windows.Forms.Label
    Friend WithEvents txtNAME As System.Windows.Forms.TextBox
    Friend WithEvents txtVONDAT As System.Windows.Forms.TextBox
    Friend WithEvents lblBISDAT As System.Windows.Forms.Label
    Friend WithEvents txtBISDAT As System.Windows.Forms.TextBox
    Friend WithEvents lblSTATUS As System.Windows.Forms.Label
    Friend WithEvents cbxSTATUS As System.Windows.Forms.ComboBox
    Friend WithEvents txtVONTYP As System.Windows.Forms.TextBox
    Friend WithEvents lblVONTYP As System.Windows.Forms.Label
    Friend WithEvents txtBISTYP As System.Windows.Forms.TextBox
    Friend WithEvents lblBISTYP As System.Windows.Forms.Label
    Friend WithEvents lblSTATTX As System.Windows.Forms.Label
    Friend WithEvents lblURLTYP As System.Windows.Forms.Label
    Friend WithEvents cbxURLTYP As System.Windows.Forms.ComboBox
    Friend WithEvents lblURLTX As System.Windows.Forms.Label
    Friend WithEvents lblBEMERK As System.Windows.Forms.Label
    Friend WithEvents txtBEMERK As System.Windows.Forms.TextBox
    Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
    Friend WithEvents butNEUE As System.Windows.Forms.Button
    Friend WithEvents butALLE As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents prb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents BUTH04 As System.Windows.Forms.Button
    Friend WithEvents LBLH03 As System.Windows.Forms.Label
End Class
