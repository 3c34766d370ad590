<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm20107_Kennwörter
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20107_Kennwörter))
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.txtKWKENN = New System.Windows.Forms.TextBox()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.txtKWNAME = New System.Windows.Forms.TextBox()
        Me.lbl03 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl98 = New System.Windows.Forms.Label()
        Me.lbl99 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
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
        Me.lblHEADER = New System.Windows.Forms.Label()
        Me.txtMANR = New System.Windows.Forms.TextBox()
        Me.txtMATX = New System.Windows.Forms.TextBox()
        Me.butMANR = New System.Windows.Forms.Button()
        Me.butSTO = New System.Windows.Forms.Button()
        Me.txtSTOTX = New System.Windows.Forms.TextBox()
        Me.txtSTONR = New System.Windows.Forms.TextBox()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv01
        '
        Me.dgv01.AllowUserToAddRows = False
        Me.dgv01.AllowUserToDeleteRows = False
        Me.dgv01.AllowUserToOrderColumns = True
        Me.dgv01.BackgroundColor = System.Drawing.Color.White
        Me.dgv01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv01.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgv01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv01.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgv01.Location = New System.Drawing.Point(244, 306)
        Me.dgv01.Name = "dgv01"
        Me.dgv01.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv01.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv01.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv01.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv01.Size = New System.Drawing.Size(821, 206)
        Me.dgv01.TabIndex = 32
        Me.dgv01.TabStop = False
        '
        'txtKWKENN
        '
        Me.txtKWKENN.BackColor = System.Drawing.Color.AliceBlue
        Me.txtKWKENN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKWKENN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtKWKENN.Location = New System.Drawing.Point(245, 204)
        Me.txtKWKENN.Name = "txtKWKENN"
        Me.txtKWKENN.Size = New System.Drawing.Size(113, 23)
        Me.txtKWKENN.TabIndex = 31
        '
        'lbl02
        '
        Me.lbl02.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl02.Location = New System.Drawing.Point(97, 206)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(131, 21)
        Me.lbl02.TabIndex = 30
        Me.lbl02.Text = "Kennwort:"
        Me.lbl02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl01
        '
        Me.lbl01.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl01.Location = New System.Drawing.Point(97, 165)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(131, 21)
        Me.lbl01.TabIndex = 29
        Me.lbl01.Text = "Benutzername:"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKWNAME
        '
        Me.txtKWNAME.BackColor = System.Drawing.Color.AliceBlue
        Me.txtKWNAME.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKWNAME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtKWNAME.Location = New System.Drawing.Point(245, 165)
        Me.txtKWNAME.Name = "txtKWNAME"
        Me.txtKWNAME.Size = New System.Drawing.Size(113, 23)
        Me.txtKWNAME.TabIndex = 28
        '
        'lbl03
        '
        Me.lbl03.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl03.Location = New System.Drawing.Point(97, 235)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(131, 21)
        Me.lbl03.TabIndex = 35
        Me.lbl03.Text = "Mandant:"
        Me.lbl03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(97, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 21)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Standort:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.lbl98)
        Me.Panel1.Controls.Add(Me.lbl99)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.LBLH02)
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(12, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1289, 56)
        Me.Panel1.TabIndex = 270
        '
        'lbl98
        '
        Me.lbl98.BackColor = System.Drawing.Color.Transparent
        Me.lbl98.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl98.ForeColor = System.Drawing.Color.White
        Me.lbl98.Location = New System.Drawing.Point(358, 36)
        Me.lbl98.Name = "lbl98"
        Me.lbl98.Size = New System.Drawing.Size(192, 19)
        Me.lbl98.TabIndex = 35
        Me.lbl98.Text = "Der Datensatz wurde gelöscht."
        Me.lbl98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl98.Visible = False
        '
        'lbl99
        '
        Me.lbl99.BackColor = System.Drawing.Color.Transparent
        Me.lbl99.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl99.ForeColor = System.Drawing.Color.White
        Me.lbl99.Location = New System.Drawing.Point(358, 17)
        Me.lbl99.Name = "lbl99"
        Me.lbl99.Size = New System.Drawing.Size(212, 19)
        Me.lbl99.TabIndex = 34
        Me.lbl99.Text = "Der Datensatz wurde gespeichert."
        Me.lbl99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl99.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Kennwoerter_50px
        Me.PictureBox1.Location = New System.Drawing.Point(15, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(59, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(107, 20)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Size = New System.Drawing.Size(209, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "KENNWÖRTER VERWALTEN"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(1134, 18)
        Me.LBLH01.Name = "LBLH01"
        Me.LBLH01.Size = New System.Drawing.Size(19, 22)
        Me.LBLH01.TabIndex = 20
        Me.LBLH01.Text = "|"
        '
        'LBLH02
        '
        Me.LBLH02.AutoSize = True
        Me.LBLH02.BackColor = System.Drawing.Color.Transparent
        Me.LBLH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH02.Location = New System.Drawing.Point(977, 20)
        Me.LBLH02.Name = "LBLH02"
        Me.LBLH02.Size = New System.Drawing.Size(19, 22)
        Me.LBLH02.TabIndex = 19
        Me.LBLH02.Text = "|"
        '
        'BUTH03
        '
        Me.BUTH03.BackColor = System.Drawing.Color.Transparent
        Me.BUTH03.FlatAppearance.BorderSize = 0
        Me.BUTH03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH03.ForeColor = System.Drawing.Color.White
        Me.BUTH03.Image = My.Resources.Resources.loeschen_24px1
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(854, 17)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(117, 25)
        Me.BUTH03.TabIndex = 13
        Me.BUTH03.Text = "LÖSCHEN"
        Me.BUTH03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH03.UseVisualStyleBackColor = False
        '
        'BUTH02
        '
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.speichern_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(994, 17)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(134, 25)
        Me.BUTH02.TabIndex = 12
        Me.BUTH02.Text = "SPEICHERN"
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH02.UseVisualStyleBackColor = False
        '
        'BUTH01
        '
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH01.ForeColor = System.Drawing.Color.White
        Me.BUTH01.Image = My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(1159, 17)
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
        Me.Panel2.Location = New System.Drawing.Point(19, 594)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1125, 40)
        Me.Panel2.TabIndex = 271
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
        Me.LBLMAIL.Text = "service@support.example"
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
        'lblHEADER
        '
        Me.lblHEADER.BackColor = System.Drawing.Color.Transparent
        Me.lblHEADER.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHEADER.ForeColor = System.Drawing.Color.Gray
        Me.lblHEADER.Location = New System.Drawing.Point(241, 515)
        Me.lblHEADER.Name = "lblHEADER"
        Me.lblHEADER.Size = New System.Drawing.Size(691, 76)
        Me.lblHEADER.TabIndex = 272
        Me.lblHEADER.Text = "Erklärungstext"
        Me.lblHEADER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMANR
        '
        Me.txtMANR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtMANR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMANR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtMANR.Location = New System.Drawing.Point(245, 233)
        Me.txtMANR.Name = "txtMANR"
        Me.txtMANR.Size = New System.Drawing.Size(113, 23)
        Me.txtMANR.TabIndex = 273
        '
        'txtMATX
        '
        Me.txtMATX.BackColor = System.Drawing.Color.AliceBlue
        Me.txtMATX.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMATX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtMATX.Location = New System.Drawing.Point(407, 233)
        Me.txtMATX.Name = "txtMATX"
        Me.txtMATX.Size = New System.Drawing.Size(284, 23)
        Me.txtMATX.TabIndex = 274
        '
        'butMANR
        '
        Me.butMANR.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butMANR.Location = New System.Drawing.Point(363, 232)
        Me.butMANR.Name = "butMANR"
        Me.butMANR.Size = New System.Drawing.Size(40, 26)
        Me.butMANR.TabIndex = 275
        Me.butMANR.Text = "..."
        Me.butMANR.UseVisualStyleBackColor = True
        '
        'butSTO
        '
        Me.butSTO.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSTO.Location = New System.Drawing.Point(363, 261)
        Me.butSTO.Name = "butSTO"
        Me.butSTO.Size = New System.Drawing.Size(40, 26)
        Me.butSTO.TabIndex = 278
        Me.butSTO.Text = "..."
        Me.butSTO.UseVisualStyleBackColor = True
        '
        'txtSTOTX
        '
        Me.txtSTOTX.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSTOTX.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTOTX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtSTOTX.Location = New System.Drawing.Point(407, 262)
        Me.txtSTOTX.Name = "txtSTOTX"
        Me.txtSTOTX.Size = New System.Drawing.Size(284, 23)
        Me.txtSTOTX.TabIndex = 277
        '
        'txtSTONR
        '
        Me.txtSTONR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSTONR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTONR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtSTONR.Location = New System.Drawing.Point(245, 262)
        Me.txtSTONR.Name = "txtSTONR"
        Me.txtSTONR.Size = New System.Drawing.Size(113, 23)
        Me.txtSTONR.TabIndex = 276
        '
        'frm20107_Kennwörter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1328, 646)
        Me.Controls.Add(Me.butSTO)
        Me.Controls.Add(Me.txtSTOTX)
        Me.Controls.Add(Me.txtSTONR)
        Me.Controls.Add(Me.butMANR)
        Me.Controls.Add(Me.txtMATX)
        Me.Controls.Add(Me.txtMANR)
        Me.Controls.Add(Me.lblHEADER)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl03)
        Me.Controls.Add(Me.dgv01)
        Me.Controls.Add(Me.txtKWKENN)
        Me.Controls.Add(Me.lbl02)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.txtKWNAME)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm20107_Kennwörter"
        Me.Text = "NORDEVIK Time - Kennwörter verwalten"
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
    Friend WithEvents txtKWKENN As System.Windows.Forms.TextBox
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents txtKWNAME As System.Windows.Forms.TextBox
    Friend WithEvents lbl03 As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Timer1 As Windows.Forms.Timer
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents PictureBox1 As Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As Windows.Forms.Label
    Friend WithEvents LBLH01 As Windows.Forms.Label
    Friend WithEvents LBLH02 As Windows.Forms.Label
    Friend WithEvents BUTH03 As Windows.Forms.Button
    Friend WithEvents BUTH02 As Windows.Forms.Button
    Friend WithEvents BUTH01 As Windows.Forms.Button
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents BUTMAIL As Windows.Forms.Button
    Friend WithEvents BUTHELP As Windows.Forms.Button
    Friend WithEvents LBLHELP As Windows.Forms.Label
    Friend WithEvents LBLMAIL As Windows.Forms.Label
    Friend WithEvents LBLFON As Windows.Forms.Label
    Friend WithEvents PICFON As Windows.Forms.PictureBox
    Friend WithEvents lblHEADER As Windows.Forms.Label
    Friend WithEvents lbl98 As Windows.Forms.Label
    Friend WithEvents lbl99 As Windows.Forms.Label
    Friend WithEvents txtMANR As Windows.Forms.TextBox
    Friend WithEvents txtMATX As Windows.Forms.TextBox
    Friend WithEvents butMANR As Windows.Forms.Button
    Friend WithEvents butSTO As Windows.Forms.Button
    Friend WithEvents txtSTOTX As Windows.Forms.TextBox
    Friend WithEvents txtSTONR As Windows.Forms.TextBox
End Class
