<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm40200_AnwesenheitMonat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm40200_AnwesenheitMonat))
        Me.cbxMONAT = New System.Windows.Forms.ComboBox()
        Me.lblMONAT = New System.Windows.Forms.Label()
        Me.bbxSORT = New System.Windows.Forms.GroupBox()
        Me.rbt22 = New System.Windows.Forms.RadioButton()
        Me.rbt21 = New System.Windows.Forms.RadioButton()
        Me.gbxTYP = New System.Windows.Forms.GroupBox()
        Me.rbt04 = New System.Windows.Forms.RadioButton()
        Me.rbt03 = New System.Windows.Forms.RadioButton()
        Me.rbt02 = New System.Windows.Forms.RadioButton()
        Me.rbt01 = New System.Windows.Forms.RadioButton()
        Me.chkDEV = New System.Windows.Forms.CheckBox()
        Me.lblHEAD = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.prb01 = New System.Windows.Forms.ProgressBar()
        Me.prb02 = New System.Windows.Forms.ProgressBar()
        Me.lblMOAB = New System.Windows.Forms.Label()
        Me.lblSTAT = New System.Windows.Forms.Label()
        Me.butBISPN = New System.Windows.Forms.Button()
        Me.txtBISPN = New System.Windows.Forms.TextBox()
        Me.butVONPN = New System.Windows.Forms.Button()
        Me.txtVONPN = New System.Windows.Forms.TextBox()
        Me.butBISKS = New System.Windows.Forms.Button()
        Me.txtBISKS = New System.Windows.Forms.TextBox()
        Me.butVONKS = New System.Windows.Forms.Button()
        Me.txtVONKS = New System.Windows.Forms.TextBox()
        Me.butBISABTL = New System.Windows.Forms.Button()
        Me.txtBISABTL = New System.Windows.Forms.TextBox()
        Me.butVONABTL = New System.Windows.Forms.Button()
        Me.txtVONABTL = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBISKS = New System.Windows.Forms.Label()
        Me.lblVONKS = New System.Windows.Forms.Label()
        Me.lblBISABTL = New System.Windows.Forms.Label()
        Me.lblVONABTL = New System.Windows.Forms.Label()
        Me.bbxSORT.SuspendLayout()
        Me.gbxTYP.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbxMONAT
        '
        Me.cbxMONAT.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxMONAT.DropDownWidth = 98
        Me.cbxMONAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxMONAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxMONAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxMONAT.FormattingEnabled = True
        Me.cbxMONAT.Location = New System.Drawing.Point(239, 420)
        Me.cbxMONAT.Name = "cbxMONAT"
        Me.cbxMONAT.Size = New System.Drawing.Size(98, 26)
        Me.cbxMONAT.TabIndex = 587
        '
        'lblMONAT
        '
        Me.lblMONAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMONAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMONAT.Location = New System.Drawing.Point(66, 419)
        Me.lblMONAT.Name = "lblMONAT"
        Me.lblMONAT.Size = New System.Drawing.Size(162, 21)
        Me.lblMONAT.TabIndex = 586
        Me.lblMONAT.Text = "bitte Monat auswählen:"
        Me.lblMONAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bbxSORT
        '
        Me.bbxSORT.Controls.Add(Me.rbt22)
        Me.bbxSORT.Controls.Add(Me.rbt21)
        Me.bbxSORT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bbxSORT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bbxSORT.Location = New System.Drawing.Point(497, 434)
        Me.bbxSORT.Name = "bbxSORT"
        Me.bbxSORT.Size = New System.Drawing.Size(358, 77)
        Me.bbxSORT.TabIndex = 583
        Me.bbxSORT.TabStop = False
        Me.bbxSORT.Text = "Bitte Sortierung auswählen"
        '
        'rbt22
        '
        Me.rbt22.AutoSize = True
        Me.rbt22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt22.Location = New System.Drawing.Point(22, 43)
        Me.rbt22.Name = "rbt22"
        Me.rbt22.Size = New System.Drawing.Size(129, 22)
        Me.rbt22.TabIndex = 1
        Me.rbt22.Text = "gemäß Nachname"
        Me.rbt22.UseVisualStyleBackColor = True
        '
        'rbt21
        '
        Me.rbt21.AutoSize = True
        Me.rbt21.Checked = True
        Me.rbt21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt21.Location = New System.Drawing.Point(22, 20)
        Me.rbt21.Name = "rbt21"
        Me.rbt21.Size = New System.Drawing.Size(165, 22)
        Me.rbt21.TabIndex = 0
        Me.rbt21.TabStop = True
        Me.rbt21.Text = "gemäß Personalnummer"
        Me.rbt21.UseVisualStyleBackColor = True
        '
        'gbxTYP
        '
        Me.gbxTYP.Controls.Add(Me.rbt04)
        Me.gbxTYP.Controls.Add(Me.rbt03)
        Me.gbxTYP.Controls.Add(Me.rbt02)
        Me.gbxTYP.Controls.Add(Me.rbt01)
        Me.gbxTYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gbxTYP.Location = New System.Drawing.Point(496, 285)
        Me.gbxTYP.Name = "gbxTYP"
        Me.gbxTYP.Size = New System.Drawing.Size(359, 143)
        Me.gbxTYP.TabIndex = 582
        Me.gbxTYP.TabStop = False
        Me.gbxTYP.Text = "Bitte Typ auswählen"
        '
        'rbt04
        '
        Me.rbt04.AutoSize = True
        Me.rbt04.Checked = True
        Me.rbt04.Location = New System.Drawing.Point(23, 60)
        Me.rbt04.Name = "rbt04"
        Me.rbt04.Size = New System.Drawing.Size(199, 22)
        Me.rbt04.TabIndex = 3
        Me.rbt04.TabStop = True
        Me.rbt04.Text = "Anwesenheitsliste ausführlich"
        Me.rbt04.UseVisualStyleBackColor = True
        '
        'rbt03
        '
        Me.rbt03.AutoSize = True
        Me.rbt03.Location = New System.Drawing.Point(50, 115)
        Me.rbt03.Name = "rbt03"
        Me.rbt03.Size = New System.Drawing.Size(236, 22)
        Me.rbt03.TabIndex = 2
        Me.rbt03.Text = "Anwesenheitsliste nach Kostenstelle"
        Me.rbt03.UseVisualStyleBackColor = True
        Me.rbt03.Visible = False
        '
        'rbt02
        '
        Me.rbt02.AutoSize = True
        Me.rbt02.Location = New System.Drawing.Point(50, 90)
        Me.rbt02.Name = "rbt02"
        Me.rbt02.Size = New System.Drawing.Size(220, 22)
        Me.rbt02.TabIndex = 1
        Me.rbt02.Text = "Anwesenheitsliste nach Abteilung"
        Me.rbt02.UseVisualStyleBackColor = True
        Me.rbt02.Visible = False
        '
        'rbt01
        '
        Me.rbt01.AutoSize = True
        Me.rbt01.Location = New System.Drawing.Point(23, 36)
        Me.rbt01.Name = "rbt01"
        Me.rbt01.Size = New System.Drawing.Size(155, 22)
        Me.rbt01.TabIndex = 0
        Me.rbt01.Text = "Anwesenheitsliste alle"
        Me.rbt01.UseVisualStyleBackColor = True
        '
        'chkDEV
        '
        Me.chkDEV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDEV.ForeColor = System.Drawing.Color.LightSlateGray
        Me.chkDEV.Location = New System.Drawing.Point(489, 246)
        Me.chkDEV.Name = "chkDEV"
        Me.chkDEV.Size = New System.Drawing.Size(366, 20)
        Me.chkDEV.TabIndex = 569
        Me.chkDEV.Text = "Bericht in Entwurfsansicht zeigen:"
        Me.chkDEV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.UseVisualStyleBackColor = True
        Me.chkDEV.Visible = False
        '
        'lblHEAD
        '
        Me.lblHEAD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEAD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHEAD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHEAD.ForeColor = System.Drawing.Color.Blue
        Me.lblHEAD.Location = New System.Drawing.Point(35, 137)
        Me.lblHEAD.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHEAD.Name = "lblHEAD"
        Me.lblHEAD.Size = New System.Drawing.Size(820, 71)
        Me.lblHEAD.TabIndex = 566
        Me.lblHEAD.Text = "Mit dieser Funktion erstellen Sie monatliche Anwesenheitslisten (z.B. für die Doku" & _
    "mentation ""Mindestlohn"")"
        Me.lblHEAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(12, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(860, 56)
        Me.Panel1.TabIndex = 588
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Anwesenheit_Monat_50px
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
        Me.LBLH00.Size = New System.Drawing.Size(165, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "ANWESENHEITSLISTE"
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
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(40, 463)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 36)
        Me.Button1.TabIndex = 589
        Me.Button1.Text = "TEST"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'prb01
        '
        Me.prb01.Location = New System.Drawing.Point(43, 533)
        Me.prb01.Name = "prb01"
        Me.prb01.Size = New System.Drawing.Size(811, 5)
        Me.prb01.TabIndex = 590
        '
        'prb02
        '
        Me.prb02.Location = New System.Drawing.Point(43, 545)
        Me.prb02.Name = "prb02"
        Me.prb02.Size = New System.Drawing.Size(811, 5)
        Me.prb02.TabIndex = 591
        '
        'lblMOAB
        '
        Me.lblMOAB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMOAB.ForeColor = System.Drawing.Color.Red
        Me.lblMOAB.Location = New System.Drawing.Point(510, 214)
        Me.lblMOAB.Name = "lblMOAB"
        Me.lblMOAB.Size = New System.Drawing.Size(344, 25)
        Me.lblMOAB.TabIndex = 592
        Me.lblMOAB.Text = "Label3"
        Me.lblMOAB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSTAT
        '
        Me.lblSTAT.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTAT.ForeColor = System.Drawing.Color.Gray
        Me.lblSTAT.Location = New System.Drawing.Point(240, 561)
        Me.lblSTAT.Name = "lblSTAT"
        Me.lblSTAT.Size = New System.Drawing.Size(407, 16)
        Me.lblSTAT.TabIndex = 593
        Me.lblSTAT.Text = "..."
        Me.lblSTAT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butBISPN
        '
        Me.butBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBISPN.Location = New System.Drawing.Point(364, 387)
        Me.butBISPN.Name = "butBISPN"
        Me.butBISPN.Size = New System.Drawing.Size(40, 25)
        Me.butBISPN.TabIndex = 605
        Me.butBISPN.Text = "..."
        Me.butBISPN.UseVisualStyleBackColor = True
        '
        'txtBISPN
        '
        Me.txtBISPN.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISPN.Location = New System.Drawing.Point(239, 390)
        Me.txtBISPN.Name = "txtBISPN"
        Me.txtBISPN.Size = New System.Drawing.Size(117, 21)
        Me.txtBISPN.TabIndex = 604
        '
        'butVONPN
        '
        Me.butVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVONPN.Location = New System.Drawing.Point(364, 357)
        Me.butVONPN.Name = "butVONPN"
        Me.butVONPN.Size = New System.Drawing.Size(40, 25)
        Me.butVONPN.TabIndex = 603
        Me.butVONPN.Text = "..."
        Me.butVONPN.UseVisualStyleBackColor = True
        '
        'txtVONPN
        '
        Me.txtVONPN.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONPN.Location = New System.Drawing.Point(239, 360)
        Me.txtVONPN.Name = "txtVONPN"
        Me.txtVONPN.Size = New System.Drawing.Size(117, 21)
        Me.txtVONPN.TabIndex = 602
        '
        'butBISKS
        '
        Me.butBISKS.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBISKS.Location = New System.Drawing.Point(364, 245)
        Me.butBISKS.Name = "butBISKS"
        Me.butBISKS.Size = New System.Drawing.Size(40, 25)
        Me.butBISKS.TabIndex = 601
        Me.butBISKS.Text = "..."
        Me.butBISKS.UseVisualStyleBackColor = True
        Me.butBISKS.Visible = False
        '
        'txtBISKS
        '
        Me.txtBISKS.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISKS.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISKS.Location = New System.Drawing.Point(239, 248)
        Me.txtBISKS.Name = "txtBISKS"
        Me.txtBISKS.Size = New System.Drawing.Size(117, 21)
        Me.txtBISKS.TabIndex = 600
        Me.txtBISKS.Visible = False
        '
        'butVONKS
        '
        Me.butVONKS.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVONKS.Location = New System.Drawing.Point(364, 215)
        Me.butVONKS.Name = "butVONKS"
        Me.butVONKS.Size = New System.Drawing.Size(40, 25)
        Me.butVONKS.TabIndex = 599
        Me.butVONKS.Text = "..."
        Me.butVONKS.UseVisualStyleBackColor = True
        Me.butVONKS.Visible = False
        '
        'txtVONKS
        '
        Me.txtVONKS.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONKS.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONKS.Location = New System.Drawing.Point(239, 218)
        Me.txtVONKS.Name = "txtVONKS"
        Me.txtVONKS.Size = New System.Drawing.Size(117, 21)
        Me.txtVONKS.TabIndex = 598
        Me.txtVONKS.Visible = False
        '
        'butBISABTL
        '
        Me.butBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBISABTL.Location = New System.Drawing.Point(364, 326)
        Me.butBISABTL.Name = "butBISABTL"
        Me.butBISABTL.Size = New System.Drawing.Size(40, 25)
        Me.butBISABTL.TabIndex = 597
        Me.butBISABTL.Text = "..."
        Me.butBISABTL.UseVisualStyleBackColor = True
        '
        'txtBISABTL
        '
        Me.txtBISABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISABTL.Location = New System.Drawing.Point(239, 329)
        Me.txtBISABTL.Name = "txtBISABTL"
        Me.txtBISABTL.Size = New System.Drawing.Size(117, 21)
        Me.txtBISABTL.TabIndex = 596
        '
        'butVONABTL
        '
        Me.butVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVONABTL.Location = New System.Drawing.Point(364, 296)
        Me.butVONABTL.Name = "butVONABTL"
        Me.butVONABTL.Size = New System.Drawing.Size(40, 25)
        Me.butVONABTL.TabIndex = 595
        Me.butVONABTL.Text = "..."
        Me.butVONABTL.UseVisualStyleBackColor = True
        '
        'txtVONABTL
        '
        Me.txtVONABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONABTL.Location = New System.Drawing.Point(239, 299)
        Me.txtVONABTL.Name = "txtVONABTL"
        Me.txtVONABTL.Size = New System.Drawing.Size(117, 21)
        Me.txtVONABTL.TabIndex = 594
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(69, 387)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 21)
        Me.Label2.TabIndex = 611
        Me.Label2.Text = "bis Personalnr.:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(69, 360)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 21)
        Me.Label1.TabIndex = 610
        Me.Label1.Text = "von Personalnr.:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBISKS
        '
        Me.lblBISKS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISKS.Location = New System.Drawing.Point(69, 245)
        Me.lblBISKS.Name = "lblBISKS"
        Me.lblBISKS.Size = New System.Drawing.Size(162, 21)
        Me.lblBISKS.TabIndex = 609
        Me.lblBISKS.Text = "bis Kostenstelle:"
        Me.lblBISKS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBISKS.Visible = False
        '
        'lblVONKS
        '
        Me.lblVONKS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONKS.Location = New System.Drawing.Point(69, 218)
        Me.lblVONKS.Name = "lblVONKS"
        Me.lblVONKS.Size = New System.Drawing.Size(162, 21)
        Me.lblVONKS.TabIndex = 608
        Me.lblVONKS.Text = "von Kostenstelle:"
        Me.lblVONKS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVONKS.Visible = False
        '
        'lblBISABTL
        '
        Me.lblBISABTL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISABTL.Location = New System.Drawing.Point(72, 326)
        Me.lblBISABTL.Name = "lblBISABTL"
        Me.lblBISABTL.Size = New System.Drawing.Size(158, 21)
        Me.lblBISABTL.TabIndex = 607
        Me.lblBISABTL.Text = "bis Abteilung:"
        Me.lblBISABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVONABTL
        '
        Me.lblVONABTL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONABTL.Location = New System.Drawing.Point(69, 299)
        Me.lblVONABTL.Name = "lblVONABTL"
        Me.lblVONABTL.Size = New System.Drawing.Size(162, 21)
        Me.lblVONABTL.TabIndex = 606
        Me.lblVONABTL.Text = "von Abteilung:"
        Me.lblVONABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm40200_AnwesenheitMonat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(899, 602)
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
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblBISKS)
        Me.Controls.Add(Me.lblVONKS)
        Me.Controls.Add(Me.lblBISABTL)
        Me.Controls.Add(Me.lblVONABTL)
        Me.Controls.Add(Me.lblSTAT)
        Me.Controls.Add(Me.lblMOAB)
        Me.Controls.Add(Me.prb02)
        Me.Controls.Add(Me.prb01)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cbxMONAT)
        Me.Controls.Add(Me.lblMONAT)
        Me.Controls.Add(Me.bbxSORT)
        Me.Controls.Add(Me.gbxTYP)
        Me.Controls.Add(Me.chkDEV)
        Me.Controls.Add(Me.lblHEAD)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm40200_AnwesenheitMonat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Anwesenheitsliste Monat"
        Me.bbxSORT.ResumeLayout(False)
        Me.bbxSORT.PerformLayout()
        Me.gbxTYP.ResumeLayout(False)
        Me.gbxTYP.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbxMONAT As System.Windows.Forms.ComboBox
    Friend WithEvents lblMONAT As System.Windows.Forms.Label
    Friend WithEvents bbxSORT As System.Windows.Forms.GroupBox
    Friend WithEvents rbt22 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt21 As System.Windows.Forms.RadioButton
    Friend WithEvents gbxTYP As System.Windows.Forms.GroupBox
    Friend WithEvents rbt03 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt02 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt01 As System.Windows.Forms.RadioButton
    Friend WithEvents chkDEV As System.Windows.Forms.CheckBox
    Friend WithEvents lblHEAD As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents rbt04 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents prb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents prb02 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMOAB As System.Windows.Forms.Label
    Friend WithEvents lblSTAT As System.Windows.Forms.Label
    Friend WithEvents butBISPN As System.Windows.Forms.Button
    Friend WithEvents txtBISPN As System.Windows.Forms.TextBox
    Friend WithEvents butVONPN As System.Windows.Forms.Button
    Friend WithEvents txtVONPN As System.Windows.Forms.TextBox
    Friend WithEvents butBISKS As System.Windows.Forms.Button
    Friend WithEvents txtBISKS As System.Windows.Forms.TextBox
    Friend WithEvents butVONKS As System.Windows.Forms.Button
    Friend WithEvents txtVONKS As System.Windows.Forms.TextBox
    Friend WithEvents butBISABTL As System.Windows.Forms.Button
    Friend WithEvents txtBISABTL As System.Windows.Forms.TextBox
    Friend WithEvents butVONABTL As System.Windows.Forms.Button
    Friend WithEvents txtVONABTL As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblBISKS As System.Windows.Forms.Label
    Friend WithEvents lblVONKS As System.Windows.Forms.Label
    Friend WithEvents lblBISABTL As System.Windows.Forms.Label
    Friend WithEvents lblVONABTL As System.Windows.Forms.Label
End Class
