<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm40110_Personallisten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm40110_Personallisten))
        Me.lblHEAD = New System.Windows.Forms.Label()
        Me.chkDEV = New System.Windows.Forms.CheckBox()
        Me.lblBISKS = New System.Windows.Forms.Label()
        Me.lblVONKS = New System.Windows.Forms.Label()
        Me.lblBISABTL = New System.Windows.Forms.Label()
        Me.lblVONABTL = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gbxTYP = New System.Windows.Forms.GroupBox()
        Me.rbt04 = New System.Windows.Forms.RadioButton()
        Me.rbt03 = New System.Windows.Forms.RadioButton()
        Me.rbt02 = New System.Windows.Forms.RadioButton()
        Me.rbt01 = New System.Windows.Forms.RadioButton()
        Me.bbxSORT = New System.Windows.Forms.GroupBox()
        Me.rbt22 = New System.Windows.Forms.RadioButton()
        Me.rbt21 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.lblVONJA = New System.Windows.Forms.Label()
        Me.lblBISJA = New System.Windows.Forms.Label()
        Me.lblVONMO = New System.Windows.Forms.Label()
        Me.cbxVONJA = New System.Windows.Forms.ComboBox()
        Me.cbxBISJA = New System.Windows.Forms.ComboBox()
        Me.lblBISMO = New System.Windows.Forms.Label()
        Me.cbxVONMO = New System.Windows.Forms.ComboBox()
        Me.cbxBISMO = New System.Windows.Forms.ComboBox()
        Me.PRB01 = New System.Windows.Forms.ProgressBar()
        Me.txtVONABTL = New System.Windows.Forms.TextBox()
        Me.butVONABTL = New System.Windows.Forms.Button()
        Me.butBISABTL = New System.Windows.Forms.Button()
        Me.txtBISABTL = New System.Windows.Forms.TextBox()
        Me.butBISKS = New System.Windows.Forms.Button()
        Me.txtBISKS = New System.Windows.Forms.TextBox()
        Me.butVONKS = New System.Windows.Forms.Button()
        Me.txtVONKS = New System.Windows.Forms.TextBox()
        Me.butBISPN = New System.Windows.Forms.Button()
        Me.txtBISPN = New System.Windows.Forms.TextBox()
        Me.butVONPN = New System.Windows.Forms.Button()
        Me.txtVONPN = New System.Windows.Forms.TextBox()
        Me.gbxTYP.SuspendLayout()
        Me.bbxSORT.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHEAD
        '
        Me.lblHEAD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblHEAD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHEAD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.lblHEAD.Location = New System.Drawing.Point(59, 134)
        Me.lblHEAD.Name = "lblHEAD"
        Me.lblHEAD.Size = New System.Drawing.Size(696, 71)
        Me.lblHEAD.TabIndex = 523
        Me.lblHEAD.Text = "Mit dieser Funktion erstellen Sie Personal-Stammlisten oder Urlaubslisten."
        Me.lblHEAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkDEV
        '
        Me.chkDEV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDEV.ForeColor = System.Drawing.Color.LightSlateGray
        Me.chkDEV.Location = New System.Drawing.Point(397, 232)
        Me.chkDEV.Name = "chkDEV"
        Me.chkDEV.Size = New System.Drawing.Size(227, 20)
        Me.chkDEV.TabIndex = 529
        Me.chkDEV.Text = "Bericht in Entwurfsansicht zeigen"
        Me.chkDEV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.UseVisualStyleBackColor = True
        '
        'lblBISKS
        '
        Me.lblBISKS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISKS.Location = New System.Drawing.Point(60, 363)
        Me.lblBISKS.Name = "lblBISKS"
        Me.lblBISKS.Size = New System.Drawing.Size(141, 21)
        Me.lblBISKS.TabIndex = 536
        Me.lblBISKS.Text = "bis Kostenstelle:"
        Me.lblBISKS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVONKS
        '
        Me.lblVONKS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONKS.Location = New System.Drawing.Point(60, 336)
        Me.lblVONKS.Name = "lblVONKS"
        Me.lblVONKS.Size = New System.Drawing.Size(141, 21)
        Me.lblVONKS.TabIndex = 534
        Me.lblVONKS.Text = "von Kostenstelle:"
        Me.lblVONKS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBISABTL
        '
        Me.lblBISABTL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISABTL.Location = New System.Drawing.Point(59, 300)
        Me.lblBISABTL.Name = "lblBISABTL"
        Me.lblBISABTL.Size = New System.Drawing.Size(141, 21)
        Me.lblBISABTL.TabIndex = 532
        Me.lblBISABTL.Text = "bis Abteilung:"
        Me.lblBISABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVONABTL
        '
        Me.lblVONABTL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONABTL.Location = New System.Drawing.Point(60, 273)
        Me.lblVONABTL.Name = "lblVONABTL"
        Me.lblVONABTL.Size = New System.Drawing.Size(141, 21)
        Me.lblVONABTL.TabIndex = 530
        Me.lblVONABTL.Text = "von Abteilung:"
        Me.lblVONABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(61, 402)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 21)
        Me.Label1.TabIndex = 539
        Me.Label1.Text = "von Personalnr.:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(61, 429)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 21)
        Me.Label2.TabIndex = 541
        Me.Label2.Text = "bis Personalnr.:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbxTYP
        '
        Me.gbxTYP.Controls.Add(Me.rbt04)
        Me.gbxTYP.Controls.Add(Me.rbt03)
        Me.gbxTYP.Controls.Add(Me.rbt02)
        Me.gbxTYP.Controls.Add(Me.rbt01)
        Me.gbxTYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gbxTYP.Location = New System.Drawing.Point(397, 272)
        Me.gbxTYP.Name = "gbxTYP"
        Me.gbxTYP.Size = New System.Drawing.Size(357, 177)
        Me.gbxTYP.TabIndex = 542
        Me.gbxTYP.TabStop = False
        Me.gbxTYP.Text = "Bitte Typ auswählen"
        '
        'rbt04
        '
        Me.rbt04.AutoSize = True
        Me.rbt04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt04.Location = New System.Drawing.Point(17, 103)
        Me.rbt04.Name = "rbt04"
        Me.rbt04.Size = New System.Drawing.Size(94, 22)
        Me.rbt04.TabIndex = 9
        Me.rbt04.TabStop = True
        Me.rbt04.Text = "Urlaubsliste"
        Me.rbt04.UseVisualStyleBackColor = True
        '
        'rbt03
        '
        Me.rbt03.AutoSize = True
        Me.rbt03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt03.Location = New System.Drawing.Point(17, 79)
        Me.rbt03.Name = "rbt03"
        Me.rbt03.Size = New System.Drawing.Size(93, 22)
        Me.rbt03.TabIndex = 8
        Me.rbt03.Text = "Telefonliste"
        Me.rbt03.UseVisualStyleBackColor = True
        '
        'rbt02
        '
        Me.rbt02.AutoSize = True
        Me.rbt02.Checked = True
        Me.rbt02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt02.Location = New System.Drawing.Point(17, 31)
        Me.rbt02.Name = "rbt02"
        Me.rbt02.Size = New System.Drawing.Size(229, 22)
        Me.rbt02.TabIndex = 6
        Me.rbt02.TabStop = True
        Me.rbt02.Text = "Stammliste sortiert nach Abteilung"
        Me.rbt02.UseVisualStyleBackColor = True
        '
        'rbt01
        '
        Me.rbt01.AutoSize = True
        Me.rbt01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt01.Location = New System.Drawing.Point(17, 55)
        Me.rbt01.Name = "rbt01"
        Me.rbt01.Size = New System.Drawing.Size(245, 22)
        Me.rbt01.TabIndex = 7
        Me.rbt01.Text = "Stammliste sortiert nach Kostenstelle"
        Me.rbt01.UseVisualStyleBackColor = True
        '
        'bbxSORT
        '
        Me.bbxSORT.Controls.Add(Me.rbt22)
        Me.bbxSORT.Controls.Add(Me.rbt21)
        Me.bbxSORT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bbxSORT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bbxSORT.Location = New System.Drawing.Point(398, 460)
        Me.bbxSORT.Name = "bbxSORT"
        Me.bbxSORT.Size = New System.Drawing.Size(355, 73)
        Me.bbxSORT.TabIndex = 543
        Me.bbxSORT.TabStop = False
        Me.bbxSORT.Text = "Bitte Sortierung auswählen"
        '
        'rbt22
        '
        Me.rbt22.AutoSize = True
        Me.rbt22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt22.Location = New System.Drawing.Point(16, 43)
        Me.rbt22.Name = "rbt22"
        Me.rbt22.Size = New System.Drawing.Size(129, 22)
        Me.rbt22.TabIndex = 10
        Me.rbt22.Text = "gemäß Nachname"
        Me.rbt22.UseVisualStyleBackColor = True
        '
        'rbt21
        '
        Me.rbt21.AutoSize = True
        Me.rbt21.Checked = True
        Me.rbt21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt21.Location = New System.Drawing.Point(16, 20)
        Me.rbt21.Name = "rbt21"
        Me.rbt21.Size = New System.Drawing.Size(165, 22)
        Me.rbt21.TabIndex = 9
        Me.rbt21.TabStop = True
        Me.rbt21.Text = "gemäß Personalnummer"
        Me.rbt21.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(0, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(855, 56)
        Me.Panel1.TabIndex = 544
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Personalliste_50px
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
        Me.LBLH00.Size = New System.Drawing.Size(139, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "PERSONALLISTEN"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(530, 18)
        Me.LBLH01.Name = "LBLH01"
        Me.LBLH01.Size = New System.Drawing.Size(19, 22)
        Me.LBLH01.TabIndex = 20
        Me.LBLH01.Text = "|"
        '
        'BUTH02
        '
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.Drucken_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(390, 13)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(134, 36)
        Me.BUTH02.TabIndex = 12
        Me.BUTH02.Text = "DRUCKEN"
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
        Me.BUTH01.Location = New System.Drawing.Point(555, 11)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 36)
        Me.BUTH01.TabIndex = 11
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'lblVONJA
        '
        Me.lblVONJA.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONJA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONJA.Location = New System.Drawing.Point(61, 469)
        Me.lblVONJA.Name = "lblVONJA"
        Me.lblVONJA.Size = New System.Drawing.Size(141, 21)
        Me.lblVONJA.TabIndex = 545
        Me.lblVONJA.Text = "von Jahr:"
        Me.lblVONJA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVONJA.Visible = False
        '
        'lblBISJA
        '
        Me.lblBISJA.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISJA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISJA.Location = New System.Drawing.Point(61, 496)
        Me.lblBISJA.Name = "lblBISJA"
        Me.lblBISJA.Size = New System.Drawing.Size(141, 21)
        Me.lblBISJA.TabIndex = 546
        Me.lblBISJA.Text = "bis Jahr:"
        Me.lblBISJA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBISJA.Visible = False
        '
        'lblVONMO
        '
        Me.lblVONMO.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONMO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONMO.Location = New System.Drawing.Point(60, 526)
        Me.lblVONMO.Name = "lblVONMO"
        Me.lblVONMO.Size = New System.Drawing.Size(141, 21)
        Me.lblVONMO.TabIndex = 550
        Me.lblVONMO.Text = "von Monat:"
        Me.lblVONMO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVONMO.Visible = False
        '
        'cbxVONJA
        '
        Me.cbxVONJA.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxVONJA.DropDownWidth = 250
        Me.cbxVONJA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxVONJA.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxVONJA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxVONJA.FormattingEnabled = True
        Me.cbxVONJA.Location = New System.Drawing.Point(208, 468)
        Me.cbxVONJA.Name = "cbxVONJA"
        Me.cbxVONJA.Size = New System.Drawing.Size(65, 24)
        Me.cbxVONJA.TabIndex = 551
        Me.cbxVONJA.Visible = False
        '
        'cbxBISJA
        '
        Me.cbxBISJA.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxBISJA.DropDownWidth = 250
        Me.cbxBISJA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxBISJA.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxBISJA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxBISJA.FormattingEnabled = True
        Me.cbxBISJA.Location = New System.Drawing.Point(208, 495)
        Me.cbxBISJA.Name = "cbxBISJA"
        Me.cbxBISJA.Size = New System.Drawing.Size(65, 24)
        Me.cbxBISJA.TabIndex = 552
        Me.cbxBISJA.Visible = False
        '
        'lblBISMO
        '
        Me.lblBISMO.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISMO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISMO.Location = New System.Drawing.Point(61, 553)
        Me.lblBISMO.Name = "lblBISMO"
        Me.lblBISMO.Size = New System.Drawing.Size(141, 21)
        Me.lblBISMO.TabIndex = 553
        Me.lblBISMO.Text = "bis Monat:"
        Me.lblBISMO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBISMO.Visible = False
        '
        'cbxVONMO
        '
        Me.cbxVONMO.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxVONMO.DropDownWidth = 250
        Me.cbxVONMO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxVONMO.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxVONMO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxVONMO.FormattingEnabled = True
        Me.cbxVONMO.Location = New System.Drawing.Point(208, 525)
        Me.cbxVONMO.Name = "cbxVONMO"
        Me.cbxVONMO.Size = New System.Drawing.Size(65, 24)
        Me.cbxVONMO.TabIndex = 554
        Me.cbxVONMO.Visible = False
        '
        'cbxBISMO
        '
        Me.cbxBISMO.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxBISMO.DropDownWidth = 250
        Me.cbxBISMO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxBISMO.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxBISMO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxBISMO.FormattingEnabled = True
        Me.cbxBISMO.Location = New System.Drawing.Point(208, 552)
        Me.cbxBISMO.Name = "cbxBISMO"
        Me.cbxBISMO.Size = New System.Drawing.Size(65, 24)
        Me.cbxBISMO.TabIndex = 555
        Me.cbxBISMO.Visible = False
        '
        'PRB01
        '
        Me.PRB01.ForeColor = System.Drawing.Color.Blue
        Me.PRB01.Location = New System.Drawing.Point(0, 103)
        Me.PRB01.Name = "PRB01"
        Me.PRB01.Size = New System.Drawing.Size(853, 5)
        Me.PRB01.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PRB01.TabIndex = 556
        '
        'txtVONABTL
        '
        Me.txtVONABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONABTL.Location = New System.Drawing.Point(209, 273)
        Me.txtVONABTL.Name = "txtVONABTL"
        Me.txtVONABTL.Size = New System.Drawing.Size(117, 21)
        Me.txtVONABTL.TabIndex = 1
        '
        'butVONABTL
        '
        Me.butVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVONABTL.Location = New System.Drawing.Point(334, 270)
        Me.butVONABTL.Name = "butVONABTL"
        Me.butVONABTL.Size = New System.Drawing.Size(40, 25)
        Me.butVONABTL.TabIndex = 2
        Me.butVONABTL.Text = "..."
        Me.butVONABTL.UseVisualStyleBackColor = True
        '
        'butBISABTL
        '
        Me.butBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBISABTL.Location = New System.Drawing.Point(334, 300)
        Me.butBISABTL.Name = "butBISABTL"
        Me.butBISABTL.Size = New System.Drawing.Size(40, 25)
        Me.butBISABTL.TabIndex = 4
        Me.butBISABTL.Text = "..."
        Me.butBISABTL.UseVisualStyleBackColor = True
        '
        'txtBISABTL
        '
        Me.txtBISABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISABTL.Location = New System.Drawing.Point(209, 303)
        Me.txtBISABTL.Name = "txtBISABTL"
        Me.txtBISABTL.Size = New System.Drawing.Size(117, 21)
        Me.txtBISABTL.TabIndex = 3
        '
        'butBISKS
        '
        Me.butBISKS.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBISKS.Location = New System.Drawing.Point(334, 363)
        Me.butBISKS.Name = "butBISKS"
        Me.butBISKS.Size = New System.Drawing.Size(40, 25)
        Me.butBISKS.TabIndex = 8
        Me.butBISKS.Text = "..."
        Me.butBISKS.UseVisualStyleBackColor = True
        '
        'txtBISKS
        '
        Me.txtBISKS.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISKS.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISKS.Location = New System.Drawing.Point(209, 366)
        Me.txtBISKS.Name = "txtBISKS"
        Me.txtBISKS.Size = New System.Drawing.Size(117, 21)
        Me.txtBISKS.TabIndex = 7
        '
        'butVONKS
        '
        Me.butVONKS.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVONKS.Location = New System.Drawing.Point(334, 333)
        Me.butVONKS.Name = "butVONKS"
        Me.butVONKS.Size = New System.Drawing.Size(40, 25)
        Me.butVONKS.TabIndex = 6
        Me.butVONKS.Text = "..."
        Me.butVONKS.UseVisualStyleBackColor = True
        '
        'txtVONKS
        '
        Me.txtVONKS.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONKS.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONKS.Location = New System.Drawing.Point(209, 336)
        Me.txtVONKS.Name = "txtVONKS"
        Me.txtVONKS.Size = New System.Drawing.Size(117, 21)
        Me.txtVONKS.TabIndex = 5
        '
        'butBISPN
        '
        Me.butBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBISPN.Location = New System.Drawing.Point(334, 429)
        Me.butBISPN.Name = "butBISPN"
        Me.butBISPN.Size = New System.Drawing.Size(40, 25)
        Me.butBISPN.TabIndex = 12
        Me.butBISPN.Text = "..."
        Me.butBISPN.UseVisualStyleBackColor = True
        '
        'txtBISPN
        '
        Me.txtBISPN.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISPN.Location = New System.Drawing.Point(209, 432)
        Me.txtBISPN.Name = "txtBISPN"
        Me.txtBISPN.Size = New System.Drawing.Size(117, 21)
        Me.txtBISPN.TabIndex = 11
        '
        'butVONPN
        '
        Me.butVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVONPN.Location = New System.Drawing.Point(334, 399)
        Me.butVONPN.Name = "butVONPN"
        Me.butVONPN.Size = New System.Drawing.Size(40, 25)
        Me.butVONPN.TabIndex = 10
        Me.butVONPN.Text = "..."
        Me.butVONPN.UseVisualStyleBackColor = True
        '
        'txtVONPN
        '
        Me.txtVONPN.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONPN.Location = New System.Drawing.Point(209, 402)
        Me.txtVONPN.Name = "txtVONPN"
        Me.txtVONPN.Size = New System.Drawing.Size(117, 21)
        Me.txtVONPN.TabIndex = 9
        '
        'frm40110_Personallisten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(854, 623)
        Me.Controls.Add(Me.butBISPN)
        Me.Controls.Add(Me.txtBISPN)
        Me.Controls.Add(Me.butVONPN)
        Me.Controls.Add(Me.txtVONPN)
        Me.Controls.Add(Me.butBISKS)
        Me.Controls.Add(Me.txtBISKS)
        Me.Controls.Add(Me.butVONKS)
        Me.Controls.Add(Me.txtVONKS)
        Me.Controls.Add(Me.butBISABTL)
        Me.Controls.Add(Me.txtBISABTL)
        Me.Controls.Add(Me.butVONABTL)
        Me.Controls.Add(Me.txtVONABTL)
        Me.Controls.Add(Me.PRB01)
        Me.Controls.Add(Me.cbxBISMO)
        Me.Controls.Add(Me.cbxVONMO)
        Me.Controls.Add(Me.lblBISMO)
        Me.Controls.Add(Me.cbxBISJA)
        Me.Controls.Add(Me.cbxVONJA)
        Me.Controls.Add(Me.lblVONMO)
        Me.Controls.Add(Me.lblBISJA)
        Me.Controls.Add(Me.lblVONJA)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.bbxSORT)
        Me.Controls.Add(Me.gbxTYP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblBISKS)
        Me.Controls.Add(Me.lblVONKS)
        Me.Controls.Add(Me.lblBISABTL)
        Me.Controls.Add(Me.lblVONABTL)
        Me.Controls.Add(Me.chkDEV)
        Me.Controls.Add(Me.lblHEAD)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm40110_Personallisten"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "NORDEVIK Time - Stammlisten Personal"
        Me.gbxTYP.ResumeLayout(False)
        Me.gbxTYP.PerformLayout()
        Me.bbxSORT.ResumeLayout(False)
        Me.bbxSORT.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHEAD As System.Windows.Forms.Label
    Friend WithEvents chkDEV As System.Windows.Forms.CheckBox
    Friend WithEvents lblBISKS As System.Windows.Forms.Label
    Friend WithEvents lblVONKS As System.Windows.Forms.Label
    Friend WithEvents lblBISABTL As System.Windows.Forms.Label
    Friend WithEvents lblVONABTL As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbxTYP As System.Windows.Forms.GroupBox
    Friend WithEvents rbt03 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt02 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt01 As System.Windows.Forms.RadioButton
    Friend WithEvents bbxSORT As System.Windows.Forms.GroupBox
    Friend WithEvents rbt22 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt21 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents rbt04 As System.Windows.Forms.RadioButton
    Friend WithEvents lblVONJA As System.Windows.Forms.Label
    Friend WithEvents lblBISJA As System.Windows.Forms.Label
    Friend WithEvents lblVONMO As System.Windows.Forms.Label
    Friend WithEvents cbxVONJA As System.Windows.Forms.ComboBox
    Friend WithEvents cbxBISJA As System.Windows.Forms.ComboBox
    Friend WithEvents lblBISMO As System.Windows.Forms.Label
    Friend WithEvents cbxVONMO As System.Windows.Forms.ComboBox
    Friend WithEvents cbxBISMO As System.Windows.Forms.ComboBox
    Friend WithEvents PRB01 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtVONABTL As System.Windows.Forms.TextBox
    Friend WithEvents butVONABTL As System.Windows.Forms.Button
    Friend WithEvents butBISABTL As System.Windows.Forms.Button
    Friend WithEvents txtBISABTL As System.Windows.Forms.TextBox
    Friend WithEvents butBISKS As System.Windows.Forms.Button
    Friend WithEvents txtBISKS As System.Windows.Forms.TextBox
    Friend WithEvents butVONKS As System.Windows.Forms.Button
    Friend WithEvents txtVONKS As System.Windows.Forms.TextBox
    Friend WithEvents butBISPN As System.Windows.Forms.Button
    Friend WithEvents txtBISPN As System.Windows.Forms.TextBox
    Friend WithEvents butVONPN As System.Windows.Forms.Button
    Friend WithEvents txtVONPN As System.Windows.Forms.TextBox
End Class
