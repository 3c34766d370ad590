<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm40140_AnwesenheitForm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm40140_AnwesenheitForm))
        Me.lblVONABTL = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvAT = New System.Windows.Forms.DataGridView()
        Me.chkDEV = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.prb01 = New System.Windows.Forms.ProgressBar()
        Me.BUTH06 = New System.Windows.Forms.Button()
        Me.LBLH05 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.LBLH02 = New System.Windows.Forms.Label()
        Me.LBLH03 = New System.Windows.Forms.Label()
        Me.LBLH04 = New System.Windows.Forms.Label()
        Me.BUTH05 = New System.Windows.Forms.Button()
        Me.BUTH04 = New System.Windows.Forms.Button()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.txtVONDAT = New System.Windows.Forms.TextBox()
        Me.dtpDATUM = New System.Windows.Forms.DateTimePicker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BUTMAIL = New System.Windows.Forms.Button()
        Me.BUTHELP = New System.Windows.Forms.Button()
        Me.LBLHELP = New System.Windows.Forms.Label()
        Me.LBLMAIL = New System.Windows.Forms.Label()
        Me.LBLFON = New System.Windows.Forms.Label()
        Me.PICFON = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtABTX = New System.Windows.Forms.TextBox()
        Me.butABTL = New System.Windows.Forms.Button()
        Me.txtABNR = New System.Windows.Forms.TextBox()
        Me.txtKSTTX = New System.Windows.Forms.TextBox()
        Me.butKST = New System.Windows.Forms.Button()
        Me.txtKST = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBISDAT = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.dgvAT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVONABTL
        '
        Me.lblVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONABTL.Location = New System.Drawing.Point(52, 198)
        Me.lblVONABTL.Name = "lblVONABTL"
        Me.lblVONABTL.Size = New System.Drawing.Size(109, 21)
        Me.lblVONABTL.TabIndex = 550
        Me.lblVONABTL.Text = "Abteilung:"
        Me.lblVONABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(52, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 21)
        Me.Label1.TabIndex = 552
        Me.Label1.Text = "Kostenstelle:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvAT
        '
        Me.dgvAT.AllowUserToAddRows = False
        Me.dgvAT.AllowUserToDeleteRows = False
        Me.dgvAT.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgvAT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAT.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgvAT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAT.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedHorizontal
        Me.dgvAT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAT.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvAT.Location = New System.Drawing.Point(53, 280)
        Me.dgvAT.Name = "dgvAT"
        Me.dgvAT.ReadOnly = True
        Me.dgvAT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvAT.Size = New System.Drawing.Size(962, 341)
        Me.dgvAT.TabIndex = 554
        Me.dgvAT.TabStop = False
        '
        'chkDEV
        '
        Me.chkDEV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDEV.ForeColor = System.Drawing.Color.LightSlateGray
        Me.chkDEV.Location = New System.Drawing.Point(781, 151)
        Me.chkDEV.Name = "chkDEV"
        Me.chkDEV.Size = New System.Drawing.Size(231, 20)
        Me.chkDEV.TabIndex = 555
        Me.chkDEV.Text = "Bericht in Entwurfsansicht zeigen:"
        Me.chkDEV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.prb01)
        Me.Panel1.Controls.Add(Me.BUTH06)
        Me.Panel1.Controls.Add(Me.LBLH05)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.LBLH02)
        Me.Panel1.Controls.Add(Me.LBLH03)
        Me.Panel1.Controls.Add(Me.LBLH04)
        Me.Panel1.Controls.Add(Me.BUTH05)
        Me.Panel1.Controls.Add(Me.BUTH04)
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(12, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1410, 66)
        Me.Panel1.TabIndex = 556
        '
        'prb01
        '
        Me.prb01.Location = New System.Drawing.Point(0, 57)
        Me.prb01.Name = "prb01"
        Me.prb01.Size = New System.Drawing.Size(100, 6)
        Me.prb01.TabIndex = 31
        Me.prb01.Visible = False
        '
        'BUTH06
        '
        Me.BUTH06.BackColor = System.Drawing.Color.Transparent
        Me.BUTH06.FlatAppearance.BorderSize = 0
        Me.BUTH06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH06.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH06.ForeColor = System.Drawing.Color.White
        Me.BUTH06.Image = My.Resources.Resources.Korrektur_24px
        Me.BUTH06.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH06.Location = New System.Drawing.Point(439, 18)
        Me.BUTH06.Name = "BUTH06"
        Me.BUTH06.Size = New System.Drawing.Size(147, 25)
        Me.BUTH06.TabIndex = 30
        Me.BUTH06.Text = "KORREKTUR"
        Me.BUTH06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH06.UseVisualStyleBackColor = False
        '
        'LBLH05
        '
        Me.LBLH05.AutoSize = True
        Me.LBLH05.BackColor = System.Drawing.Color.Transparent
        Me.LBLH05.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH05.Location = New System.Drawing.Point(590, 20)
        Me.LBLH05.Name = "LBLH05"
        Me.LBLH05.Size = New System.Drawing.Size(19, 22)
        Me.LBLH05.TabIndex = 29
        Me.LBLH05.Text = "|"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Anwesenheit_50px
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
        Me.LBLH00.Location = New System.Drawing.Point(101, 8)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Size = New System.Drawing.Size(185, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "ANWESENDE PERSONEN"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(1263, 18)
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
        Me.LBLH02.Location = New System.Drawing.Point(1106, 18)
        Me.LBLH02.Name = "LBLH02"
        Me.LBLH02.Size = New System.Drawing.Size(19, 22)
        Me.LBLH02.TabIndex = 19
        Me.LBLH02.Text = "|"
        '
        'LBLH03
        '
        Me.LBLH03.AutoSize = True
        Me.LBLH03.BackColor = System.Drawing.Color.Transparent
        Me.LBLH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH03.Location = New System.Drawing.Point(931, 18)
        Me.LBLH03.Name = "LBLH03"
        Me.LBLH03.Size = New System.Drawing.Size(19, 22)
        Me.LBLH03.TabIndex = 18
        Me.LBLH03.Text = "|"
        '
        'LBLH04
        '
        Me.LBLH04.AutoSize = True
        Me.LBLH04.BackColor = System.Drawing.Color.Transparent
        Me.LBLH04.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH04.Location = New System.Drawing.Point(783, 20)
        Me.LBLH04.Name = "LBLH04"
        Me.LBLH04.Size = New System.Drawing.Size(19, 22)
        Me.LBLH04.TabIndex = 17
        Me.LBLH04.Text = "|"
        '
        'BUTH05
        '
        Me.BUTH05.BackColor = System.Drawing.Color.Transparent
        Me.BUTH05.FlatAppearance.BorderSize = 0
        Me.BUTH05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH05.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH05.ForeColor = System.Drawing.Color.White
        Me.BUTH05.Image = My.Resources.Resources.aktualisieren_24px
        Me.BUTH05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH05.Location = New System.Drawing.Point(607, 18)
        Me.BUTH05.Name = "BUTH05"
        Me.BUTH05.Size = New System.Drawing.Size(170, 25)
        Me.BUTH05.TabIndex = 15
        Me.BUTH05.Text = "AKTUALISIEREN"
        Me.BUTH05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH05.UseVisualStyleBackColor = False
        '
        'BUTH04
        '
        Me.BUTH04.BackColor = System.Drawing.Color.Transparent
        Me.BUTH04.FlatAppearance.BorderSize = 0
        Me.BUTH04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH04.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH04.ForeColor = System.Drawing.Color.White
        Me.BUTH04.Image = My.Resources.Resources.Drucken_24px
        Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH04.Location = New System.Drawing.Point(799, 18)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(126, 25)
        Me.BUTH04.TabIndex = 14
        Me.BUTH04.Text = "DRUCKEN"
        Me.BUTH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH04.UseVisualStyleBackColor = False
        '
        'BUTH03
        '
        Me.BUTH03.BackColor = System.Drawing.Color.Transparent
        Me.BUTH03.FlatAppearance.BorderSize = 0
        Me.BUTH03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH03.ForeColor = System.Drawing.Color.White
        Me.BUTH03.Image = My.Resources.Resources.Datum_zurueck_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(956, 17)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(144, 25)
        Me.BUTH03.TabIndex = 13
        Me.BUTH03.Text = "TAG ZURÜCK"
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
        Me.BUTH02.Image = My.Resources.Resources.Datum_vor_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(1143, 17)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(114, 25)
        Me.BUTH02.TabIndex = 12
        Me.BUTH02.Text = "TAG VOR"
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
        Me.BUTH01.Location = New System.Drawing.Point(1288, 17)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 25)
        Me.BUTH01.TabIndex = 11
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'txtVONDAT
        '
        Me.txtVONDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONDAT.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtVONDAT.Location = New System.Drawing.Point(166, 130)
        Me.txtVONDAT.Name = "txtVONDAT"
        Me.txtVONDAT.Size = New System.Drawing.Size(105, 25)
        Me.txtVONDAT.TabIndex = 562
        '
        'dtpDATUM
        '
        Me.dtpDATUM.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDATUM.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDATUM.Location = New System.Drawing.Point(352, 140)
        Me.dtpDATUM.Name = "dtpDATUM"
        Me.dtpDATUM.Size = New System.Drawing.Size(112, 21)
        Me.dtpDATUM.TabIndex = 561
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
        Me.Panel2.Location = New System.Drawing.Point(27, 656)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1125, 40)
        Me.Panel2.TabIndex = 557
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
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label3.Location = New System.Drawing.Point(637, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 56)
        Me.Label3.TabIndex = 558
        Me.Label3.Text = "Zum Ändern der Anzeige Abteilung und/oder Kostenstelle auswählen und auf  Aktualis" & _
    "ieren  klicken"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label4.Location = New System.Drawing.Point(50, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1013, 13)
        Me.Label4.TabIndex = 559
        Me.Label4.Text = "EP=Einsatzplan  1000=kommt   2000=geht   2050=Pause Anf.   1050=Pause Ende   2250=" & _
    "Auftr. Anf.  1250=Auftr.Ende   2350=Üb.Aus. Anf.   1350=Üb.Aus. Ende   2400=krank " & _
    "Anf.   1400=krank Ende"
        '
        'txtABTX
        '
        Me.txtABTX.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABTX.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABTX.Location = New System.Drawing.Point(352, 194)
        Me.txtABTX.Name = "txtABTX"
        Me.txtABTX.Size = New System.Drawing.Size(271, 25)
        Me.txtABTX.TabIndex = 562
        '
        'butABTL
        '
        Me.butABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butABTL.Location = New System.Drawing.Point(306, 194)
        Me.butABTL.Name = "butABTL"
        Me.butABTL.Size = New System.Drawing.Size(40, 25)
        Me.butABTL.TabIndex = 561
        Me.butABTL.Text = "..."
        Me.butABTL.UseVisualStyleBackColor = True
        '
        'txtABNR
        '
        Me.txtABNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABNR.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABNR.Location = New System.Drawing.Point(166, 194)
        Me.txtABNR.Name = "txtABNR"
        Me.txtABNR.Size = New System.Drawing.Size(132, 25)
        Me.txtABNR.TabIndex = 560
        '
        'txtKSTTX
        '
        Me.txtKSTTX.BackColor = System.Drawing.Color.AliceBlue
        Me.txtKSTTX.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKSTTX.Location = New System.Drawing.Point(352, 225)
        Me.txtKSTTX.Name = "txtKSTTX"
        Me.txtKSTTX.Size = New System.Drawing.Size(271, 25)
        Me.txtKSTTX.TabIndex = 565
        '
        'butKST
        '
        Me.butKST.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butKST.Location = New System.Drawing.Point(306, 225)
        Me.butKST.Name = "butKST"
        Me.butKST.Size = New System.Drawing.Size(40, 25)
        Me.butKST.TabIndex = 564
        Me.butKST.Text = "..."
        Me.butKST.UseVisualStyleBackColor = True
        '
        'txtKST
        '
        Me.txtKST.BackColor = System.Drawing.Color.AliceBlue
        Me.txtKST.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKST.Location = New System.Drawing.Point(166, 225)
        Me.txtKST.Name = "txtKST"
        Me.txtKST.Size = New System.Drawing.Size(132, 25)
        Me.txtKST.TabIndex = 563
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(52, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 21)
        Me.Label5.TabIndex = 566
        Me.Label5.Text = "aktueller Tag:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBISDAT
        '
        Me.txtBISDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISDAT.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtBISDAT.Location = New System.Drawing.Point(166, 162)
        Me.txtBISDAT.Name = "txtBISDAT"
        Me.txtBISDAT.Size = New System.Drawing.Size(105, 25)
        Me.txtBISDAT.TabIndex = 567
        Me.txtBISDAT.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(52, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 21)
        Me.Label6.TabIndex = 568
        Me.Label6.Text = "bis Datum:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'frm40140_AnwesenheitForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1451, 699)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtBISDAT)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpDATUM)
        Me.Controls.Add(Me.txtVONDAT)
        Me.Controls.Add(Me.txtKSTTX)
        Me.Controls.Add(Me.butKST)
        Me.Controls.Add(Me.txtKST)
        Me.Controls.Add(Me.txtABTX)
        Me.Controls.Add(Me.butABTL)
        Me.Controls.Add(Me.txtABNR)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkDEV)
        Me.Controls.Add(Me.dgvAT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblVONABTL)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm40140_AnwesenheitForm"
        Me.Text = "NORDEVIK Time - Liste der anwesenden Personen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgvAT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVONABTL As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvAT As System.Windows.Forms.DataGridView
    Friend WithEvents chkDEV As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents LBLH02 As System.Windows.Forms.Label
    Friend WithEvents LBLH03 As System.Windows.Forms.Label
    Friend WithEvents LBLH04 As System.Windows.Forms.Label
    Friend WithEvents BUTH05 As System.Windows.Forms.Button
    Friend WithEvents BUTH04 As System.Windows.Forms.Button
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
    Friend WithEvents BUTH06 As System.Windows.Forms.Button
    Friend WithEvents LBLH05 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents prb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpDATUM As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtVONDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtABTX As System.Windows.Forms.TextBox
    Friend WithEvents butABTL As System.Windows.Forms.Button
    Friend WithEvents txtABNR As System.Windows.Forms.TextBox
    Friend WithEvents txtKSTTX As System.Windows.Forms.TextBox
    Friend WithEvents butKST As System.Windows.Forms.Button
    Friend WithEvents txtKST As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBISDAT As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
