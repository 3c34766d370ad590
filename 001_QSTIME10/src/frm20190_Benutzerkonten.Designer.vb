<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm20190_Benutzerkonten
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20190_Benutzerkonten))
        Me.lblUSER = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblFUNK = New System.Windows.Forms.Label()
        Me.chkOPEN = New System.Windows.Forms.CheckBox()
        Me.lblOPEN = New System.Windows.Forms.Label()
        Me.lblEDIT = New System.Windows.Forms.Label()
        Me.chkEDIT = New System.Windows.Forms.CheckBox()
        Me.lblDEL = New System.Windows.Forms.Label()
        Me.chkDEL = New System.Windows.Forms.CheckBox()
        Me.lblCRE = New System.Windows.Forms.Label()
        Me.chkCRE = New System.Windows.Forms.CheckBox()
        Me.lblPRT = New System.Windows.Forms.Label()
        Me.chkPRT = New System.Windows.Forms.CheckBox()
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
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
        Me.txtUSER = New System.Windows.Forms.TextBox()
        Me.butUSER = New System.Windows.Forms.Button()
        Me.txtFUNK = New System.Windows.Forms.TextBox()
        Me.butFUNK = New System.Windows.Forms.Button()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUSER
        '
        Me.lblUSER.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSER.ForeColor = System.Drawing.Color.Blue
        Me.lblUSER.Location = New System.Drawing.Point(258, 173)
        Me.lblUSER.Name = "lblUSER"
        Me.lblUSER.Size = New System.Drawing.Size(116, 21)
        Me.lblUSER.TabIndex = 1
        Me.lblUSER.Text = "Anwender/in:"
        Me.lblUSER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1457, 715)
        Me.ShapeContainer1.TabIndex = 3
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 126
        Me.LineShape1.X2 = 867
        Me.LineShape1.Y1 = 222
        Me.LineShape1.Y2 = 222
        '
        'lblFUNK
        '
        Me.lblFUNK.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFUNK.ForeColor = System.Drawing.Color.Blue
        Me.lblFUNK.Location = New System.Drawing.Point(260, 244)
        Me.lblFUNK.Name = "lblFUNK"
        Me.lblFUNK.Size = New System.Drawing.Size(123, 21)
        Me.lblFUNK.TabIndex = 4
        Me.lblFUNK.Text = "Funktion:"
        Me.lblFUNK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkOPEN
        '
        Me.chkOPEN.AutoSize = True
        Me.chkOPEN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOPEN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.chkOPEN.Location = New System.Drawing.Point(398, 283)
        Me.chkOPEN.Name = "chkOPEN"
        Me.chkOPEN.Size = New System.Drawing.Size(15, 14)
        Me.chkOPEN.TabIndex = 6
        Me.chkOPEN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOPEN.UseVisualStyleBackColor = True
        '
        'lblOPEN
        '
        Me.lblOPEN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOPEN.ForeColor = System.Drawing.Color.Blue
        Me.lblOPEN.Location = New System.Drawing.Point(260, 279)
        Me.lblOPEN.Name = "lblOPEN"
        Me.lblOPEN.Size = New System.Drawing.Size(133, 21)
        Me.lblOPEN.TabIndex = 7
        Me.lblOPEN.Text = "Öffnen erlaubt:"
        Me.lblOPEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEDIT
        '
        Me.lblEDIT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEDIT.ForeColor = System.Drawing.Color.Blue
        Me.lblEDIT.Location = New System.Drawing.Point(260, 300)
        Me.lblEDIT.Name = "lblEDIT"
        Me.lblEDIT.Size = New System.Drawing.Size(133, 21)
        Me.lblEDIT.TabIndex = 9
        Me.lblEDIT.Text = "Ändern erlaubt:"
        Me.lblEDIT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEDIT
        '
        Me.chkEDIT.AutoSize = True
        Me.chkEDIT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEDIT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.chkEDIT.Location = New System.Drawing.Point(398, 304)
        Me.chkEDIT.Name = "chkEDIT"
        Me.chkEDIT.Size = New System.Drawing.Size(15, 14)
        Me.chkEDIT.TabIndex = 8
        Me.chkEDIT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEDIT.UseVisualStyleBackColor = True
        '
        'lblDEL
        '
        Me.lblDEL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEL.ForeColor = System.Drawing.Color.Blue
        Me.lblDEL.Location = New System.Drawing.Point(260, 321)
        Me.lblDEL.Name = "lblDEL"
        Me.lblDEL.Size = New System.Drawing.Size(133, 21)
        Me.lblDEL.TabIndex = 11
        Me.lblDEL.Text = "Löschen erlaubt:"
        Me.lblDEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDEL
        '
        Me.chkDEL.AutoSize = True
        Me.chkDEL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.chkDEL.Location = New System.Drawing.Point(398, 325)
        Me.chkDEL.Name = "chkDEL"
        Me.chkDEL.Size = New System.Drawing.Size(15, 14)
        Me.chkDEL.TabIndex = 10
        Me.chkDEL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEL.UseVisualStyleBackColor = True
        '
        'lblCRE
        '
        Me.lblCRE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRE.ForeColor = System.Drawing.Color.Blue
        Me.lblCRE.Location = New System.Drawing.Point(260, 342)
        Me.lblCRE.Name = "lblCRE"
        Me.lblCRE.Size = New System.Drawing.Size(133, 21)
        Me.lblCRE.TabIndex = 13
        Me.lblCRE.Text = "Anlage erlaubt:"
        Me.lblCRE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCRE
        '
        Me.chkCRE.AutoSize = True
        Me.chkCRE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.chkCRE.Location = New System.Drawing.Point(398, 346)
        Me.chkCRE.Name = "chkCRE"
        Me.chkCRE.Size = New System.Drawing.Size(15, 14)
        Me.chkCRE.TabIndex = 12
        Me.chkCRE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCRE.UseVisualStyleBackColor = True
        '
        'lblPRT
        '
        Me.lblPRT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPRT.ForeColor = System.Drawing.Color.Blue
        Me.lblPRT.Location = New System.Drawing.Point(260, 363)
        Me.lblPRT.Name = "lblPRT"
        Me.lblPRT.Size = New System.Drawing.Size(133, 21)
        Me.lblPRT.TabIndex = 15
        Me.lblPRT.Text = "Drucken erlaubt:"
        Me.lblPRT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPRT
        '
        Me.chkPRT.AutoSize = True
        Me.chkPRT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPRT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.chkPRT.Location = New System.Drawing.Point(398, 367)
        Me.chkPRT.Name = "chkPRT"
        Me.chkPRT.Size = New System.Drawing.Size(15, 14)
        Me.chkPRT.TabIndex = 14
        Me.chkPRT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPRT.UseVisualStyleBackColor = True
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv01.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgv01.Location = New System.Drawing.Point(126, 410)
        Me.dgv01.Name = "dgv01"
        Me.dgv01.ReadOnly = True
        Me.dgv01.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv01.Size = New System.Drawing.Size(742, 209)
        Me.dgv01.TabIndex = 19
        Me.dgv01.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.lbl99)
        Me.Panel1.Controls.Add(Me.lbl98)
        Me.Panel1.Controls.Add(Me.LBLH02)
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(3, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1509, 62)
        Me.Panel1.TabIndex = 52
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Zugriffserlaubnis_50px
        Me.PictureBox1.Location = New System.Drawing.Point(33, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 56)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(95, 25)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Size = New System.Drawing.Size(259, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "ZUGRIFFSERLAUBNIS VERWALTEN"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(1252, 20)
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
        Me.LBLH02.Location = New System.Drawing.Point(1095, 22)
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
        Me.BUTH03.Image = My.Resources.Resources.loeschen_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(972, 19)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(117, 35)
        Me.BUTH03.TabIndex = 13
        Me.BUTH03.Text = "LÖSCHEN"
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
        Me.BUTH02.Location = New System.Drawing.Point(1112, 19)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(128, 35)
        Me.BUTH02.TabIndex = 12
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
        Me.BUTH01.Location = New System.Drawing.Point(1277, 19)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 35)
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
        Me.Panel2.Location = New System.Drawing.Point(12, 663)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1125, 40)
        Me.Panel2.TabIndex = 53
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
        'txtUSER
        '
        Me.txtUSER.BackColor = System.Drawing.Color.AliceBlue
        Me.txtUSER.Location = New System.Drawing.Point(398, 173)
        Me.txtUSER.Name = "txtUSER"
        Me.txtUSER.Size = New System.Drawing.Size(182, 21)
        Me.txtUSER.TabIndex = 1
        '
        'butUSER
        '
        Me.butUSER.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butUSER.Location = New System.Drawing.Point(591, 173)
        Me.butUSER.Name = "butUSER"
        Me.butUSER.Size = New System.Drawing.Size(40, 21)
        Me.butUSER.TabIndex = 2
        Me.butUSER.Text = "..."
        Me.butUSER.UseVisualStyleBackColor = True
        '
        'txtFUNK
        '
        Me.txtFUNK.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFUNK.Location = New System.Drawing.Point(398, 245)
        Me.txtFUNK.Name = "txtFUNK"
        Me.txtFUNK.Size = New System.Drawing.Size(414, 21)
        Me.txtFUNK.TabIndex = 3
        '
        'butFUNK
        '
        Me.butFUNK.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFUNK.Location = New System.Drawing.Point(828, 245)
        Me.butFUNK.Name = "butFUNK"
        Me.butFUNK.Size = New System.Drawing.Size(40, 21)
        Me.butFUNK.TabIndex = 4
        Me.butFUNK.Text = "..."
        Me.butFUNK.UseVisualStyleBackColor = True
        '
        'frm20190_Benutzerkonten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1457, 715)
        Me.Controls.Add(Me.butFUNK)
        Me.Controls.Add(Me.txtFUNK)
        Me.Controls.Add(Me.butUSER)
        Me.Controls.Add(Me.txtUSER)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgv01)
        Me.Controls.Add(Me.lblPRT)
        Me.Controls.Add(Me.chkPRT)
        Me.Controls.Add(Me.lblCRE)
        Me.Controls.Add(Me.chkCRE)
        Me.Controls.Add(Me.lblDEL)
        Me.Controls.Add(Me.chkDEL)
        Me.Controls.Add(Me.lblEDIT)
        Me.Controls.Add(Me.chkEDIT)
        Me.Controls.Add(Me.lblOPEN)
        Me.Controls.Add(Me.chkOPEN)
        Me.Controls.Add(Me.lblFUNK)
        Me.Controls.Add(Me.lblUSER)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm20190_Benutzerkonten"
        Me.Text = "NORDEVIK Time - Zugrifsserlaubnis verwalten"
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
    Friend WithEvents lblUSER As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblFUNK As System.Windows.Forms.Label
    Friend WithEvents chkOPEN As System.Windows.Forms.CheckBox
    Friend WithEvents lblOPEN As System.Windows.Forms.Label
    Friend WithEvents lblEDIT As System.Windows.Forms.Label
    Friend WithEvents chkEDIT As System.Windows.Forms.CheckBox
    Friend WithEvents lblDEL As System.Windows.Forms.Label
    Friend WithEvents chkDEL As System.Windows.Forms.CheckBox
    Friend WithEvents lblCRE As System.Windows.Forms.Label
    Friend WithEvents chkCRE As System.Windows.Forms.CheckBox
    Friend WithEvents lblPRT As System.Windows.Forms.Label
    Friend WithEvents chkPRT As System.Windows.Forms.CheckBox
    Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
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
    Friend WithEvents txtUSER As System.Windows.Forms.TextBox
    Friend WithEvents butUSER As System.Windows.Forms.Button
    Friend WithEvents txtFUNK As System.Windows.Forms.TextBox
    Friend WithEvents butFUNK As System.Windows.Forms.Button
End Class
