<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm40150_AnwesenheitsListe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm40150_AnwesenheitsListe))
        Me.bbxSORT = New System.Windows.Forms.GroupBox()
        Me.rbt22 = New System.Windows.Forms.RadioButton()
        Me.rbt21 = New System.Windows.Forms.RadioButton()
        Me.gbxTYP = New System.Windows.Forms.GroupBox()
        Me.rbt05 = New System.Windows.Forms.RadioButton()
        Me.rbt04 = New System.Windows.Forms.RadioButton()
        Me.rbt03 = New System.Windows.Forms.RadioButton()
        Me.rbt02 = New System.Windows.Forms.RadioButton()
        Me.rbt01 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbxBISKS = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxVONKS = New System.Windows.Forms.ComboBox()
        Me.cbxBISPN = New System.Windows.Forms.ComboBox()
        Me.lblBISKS = New System.Windows.Forms.Label()
        Me.cbxVONPN = New System.Windows.Forms.ComboBox()
        Me.lblVONKS = New System.Windows.Forms.Label()
        Me.cbxBISABTL = New System.Windows.Forms.ComboBox()
        Me.lblBISABTL = New System.Windows.Forms.Label()
        Me.cbxVONABTL = New System.Windows.Forms.ComboBox()
        Me.lblVONABTL = New System.Windows.Forms.Label()
        Me.chkDEV = New System.Windows.Forms.CheckBox()
        Me.chkHEUTE = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblMONAT = New System.Windows.Forms.Label()
        Me.cbxMONAT = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.bbxSORT.SuspendLayout()
        Me.gbxTYP.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bbxSORT
        '
        Me.bbxSORT.Controls.Add(Me.rbt22)
        Me.bbxSORT.Controls.Add(Me.rbt21)
        Me.bbxSORT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bbxSORT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bbxSORT.Location = New System.Drawing.Point(446, 413)
        Me.bbxSORT.Name = "bbxSORT"
        Me.bbxSORT.Size = New System.Drawing.Size(307, 73)
        Me.bbxSORT.TabIndex = 561
        Me.bbxSORT.TabStop = False
        Me.bbxSORT.Text = "Bitte Sortierung auswählen"
        '
        'rbt22
        '
        Me.rbt22.AutoSize = True
        Me.rbt22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbt22.Location = New System.Drawing.Point(19, 43)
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
        Me.rbt21.Location = New System.Drawing.Point(19, 20)
        Me.rbt21.Name = "rbt21"
        Me.rbt21.Size = New System.Drawing.Size(165, 22)
        Me.rbt21.TabIndex = 0
        Me.rbt21.TabStop = True
        Me.rbt21.Text = "gemäß Personalnummer"
        Me.rbt21.UseVisualStyleBackColor = True
        '
        'gbxTYP
        '
        Me.gbxTYP.Controls.Add(Me.rbt05)
        Me.gbxTYP.Controls.Add(Me.rbt04)
        Me.gbxTYP.Controls.Add(Me.rbt03)
        Me.gbxTYP.Controls.Add(Me.rbt02)
        Me.gbxTYP.Controls.Add(Me.rbt01)
        Me.gbxTYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gbxTYP.Location = New System.Drawing.Point(445, 225)
        Me.gbxTYP.Name = "gbxTYP"
        Me.gbxTYP.Size = New System.Drawing.Size(308, 177)
        Me.gbxTYP.TabIndex = 560
        Me.gbxTYP.TabStop = False
        Me.gbxTYP.Text = "Bitte Typ auswählen"
        '
        'rbt05
        '
        Me.rbt05.AutoSize = True
        Me.rbt05.Location = New System.Drawing.Point(20, 128)
        Me.rbt05.Name = "rbt05"
        Me.rbt05.Size = New System.Drawing.Size(124, 22)
        Me.rbt05.TabIndex = 4
        Me.rbt05.Text = "Überstundenliste"
        Me.rbt05.UseVisualStyleBackColor = True
        '
        'rbt04
        '
        Me.rbt04.AutoSize = True
        Me.rbt04.Location = New System.Drawing.Point(20, 105)
        Me.rbt04.Name = "rbt04"
        Me.rbt04.Size = New System.Drawing.Size(87, 22)
        Me.rbt04.TabIndex = 3
        Me.rbt04.Text = "Fehlerliste"
        Me.rbt04.UseVisualStyleBackColor = True
        '
        'rbt03
        '
        Me.rbt03.AutoSize = True
        Me.rbt03.Location = New System.Drawing.Point(20, 82)
        Me.rbt03.Name = "rbt03"
        Me.rbt03.Size = New System.Drawing.Size(236, 22)
        Me.rbt03.TabIndex = 2
        Me.rbt03.Text = "Anwesenheitsliste nach Kostenstelle"
        Me.rbt03.UseVisualStyleBackColor = True
        '
        'rbt02
        '
        Me.rbt02.AutoSize = True
        Me.rbt02.Location = New System.Drawing.Point(20, 59)
        Me.rbt02.Name = "rbt02"
        Me.rbt02.Size = New System.Drawing.Size(220, 22)
        Me.rbt02.TabIndex = 1
        Me.rbt02.Text = "Anwesenheitsliste nach Abteilung"
        Me.rbt02.UseVisualStyleBackColor = True
        '
        'rbt01
        '
        Me.rbt01.AutoSize = True
        Me.rbt01.Checked = True
        Me.rbt01.Location = New System.Drawing.Point(20, 36)
        Me.rbt01.Name = "rbt01"
        Me.rbt01.Size = New System.Drawing.Size(155, 22)
        Me.rbt01.TabIndex = 0
        Me.rbt01.TabStop = True
        Me.rbt01.Text = "Anwesenheitsliste alle"
        Me.rbt01.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(52, 374)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 21)
        Me.Label2.TabIndex = 559
        Me.Label2.Text = "bis Personalnr.:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxBISKS
        '
        Me.cbxBISKS.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxBISKS.DropDownWidth = 250
        Me.cbxBISKS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxBISKS.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxBISKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxBISKS.FormattingEnabled = True
        Me.cbxBISKS.Location = New System.Drawing.Point(225, 317)
        Me.cbxBISKS.Name = "cbxBISKS"
        Me.cbxBISKS.Size = New System.Drawing.Size(137, 26)
        Me.cbxBISKS.TabIndex = 558
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(52, 353)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 21)
        Me.Label1.TabIndex = 557
        Me.Label1.Text = "bis Personalnr.:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxVONKS
        '
        Me.cbxVONKS.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxVONKS.DropDownWidth = 250
        Me.cbxVONKS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxVONKS.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxVONKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxVONKS.FormattingEnabled = True
        Me.cbxVONKS.Location = New System.Drawing.Point(225, 289)
        Me.cbxVONKS.Name = "cbxVONKS"
        Me.cbxVONKS.Size = New System.Drawing.Size(137, 26)
        Me.cbxVONKS.TabIndex = 556
        '
        'cbxBISPN
        '
        Me.cbxBISPN.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxBISPN.DropDownWidth = 250
        Me.cbxBISPN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxBISPN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxBISPN.FormattingEnabled = True
        Me.cbxBISPN.Location = New System.Drawing.Point(225, 381)
        Me.cbxBISPN.Name = "cbxBISPN"
        Me.cbxBISPN.Size = New System.Drawing.Size(137, 26)
        Me.cbxBISPN.TabIndex = 555
        '
        'lblBISKS
        '
        Me.lblBISKS.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISKS.Location = New System.Drawing.Point(52, 316)
        Me.lblBISKS.Name = "lblBISKS"
        Me.lblBISKS.Size = New System.Drawing.Size(164, 21)
        Me.lblBISKS.TabIndex = 554
        Me.lblBISKS.Text = "bis Kostenstelle:"
        Me.lblBISKS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxVONPN
        '
        Me.cbxVONPN.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxVONPN.DropDownWidth = 250
        Me.cbxVONPN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxVONPN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxVONPN.FormattingEnabled = True
        Me.cbxVONPN.Location = New System.Drawing.Point(225, 354)
        Me.cbxVONPN.Name = "cbxVONPN"
        Me.cbxVONPN.Size = New System.Drawing.Size(137, 26)
        Me.cbxVONPN.TabIndex = 553
        '
        'lblVONKS
        '
        Me.lblVONKS.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONKS.Location = New System.Drawing.Point(52, 289)
        Me.lblVONKS.Name = "lblVONKS"
        Me.lblVONKS.Size = New System.Drawing.Size(164, 21)
        Me.lblVONKS.TabIndex = 552
        Me.lblVONKS.Text = "von Kostenstelle:"
        Me.lblVONKS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxBISABTL
        '
        Me.cbxBISABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxBISABTL.DropDownWidth = 250
        Me.cbxBISABTL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxBISABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxBISABTL.FormattingEnabled = True
        Me.cbxBISABTL.Location = New System.Drawing.Point(225, 252)
        Me.cbxBISABTL.Name = "cbxBISABTL"
        Me.cbxBISABTL.Size = New System.Drawing.Size(137, 26)
        Me.cbxBISABTL.TabIndex = 551
        '
        'lblBISABTL
        '
        Me.lblBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISABTL.Location = New System.Drawing.Point(52, 252)
        Me.lblBISABTL.Name = "lblBISABTL"
        Me.lblBISABTL.Size = New System.Drawing.Size(164, 21)
        Me.lblBISABTL.TabIndex = 550
        Me.lblBISABTL.Text = "bis Abteilung:"
        Me.lblBISABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxVONABTL
        '
        Me.cbxVONABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxVONABTL.DropDownWidth = 250
        Me.cbxVONABTL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxVONABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxVONABTL.FormattingEnabled = True
        Me.cbxVONABTL.Location = New System.Drawing.Point(225, 225)
        Me.cbxVONABTL.Name = "cbxVONABTL"
        Me.cbxVONABTL.Size = New System.Drawing.Size(137, 26)
        Me.cbxVONABTL.TabIndex = 549
        '
        'lblVONABTL
        '
        Me.lblVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONABTL.Location = New System.Drawing.Point(52, 225)
        Me.lblVONABTL.Name = "lblVONABTL"
        Me.lblVONABTL.Size = New System.Drawing.Size(164, 21)
        Me.lblVONABTL.TabIndex = 548
        Me.lblVONABTL.Text = "von Abteilung:"
        Me.lblVONABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDEV
        '
        Me.chkDEV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDEV.ForeColor = System.Drawing.Color.LightSlateGray
        Me.chkDEV.Location = New System.Drawing.Point(439, 186)
        Me.chkDEV.Name = "chkDEV"
        Me.chkDEV.Size = New System.Drawing.Size(314, 20)
        Me.chkDEV.TabIndex = 547
        Me.chkDEV.Text = "Bericht in Entwurfsansicht zeigen:"
        Me.chkDEV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.UseVisualStyleBackColor = True
        Me.chkDEV.Visible = False
        '
        'chkHEUTE
        '
        Me.chkHEUTE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHEUTE.Checked = True
        Me.chkHEUTE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHEUTE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHEUTE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkHEUTE.Location = New System.Drawing.Point(51, 413)
        Me.chkHEUTE.Name = "chkHEUTE"
        Me.chkHEUTE.Size = New System.Drawing.Size(189, 27)
        Me.chkHEUTE.TabIndex = 562
        Me.chkHEUTE.Text = "für heutiges Datum:"
        Me.chkHEUTE.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(52, 443)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 21)
        Me.Label3.TabIndex = 563
        Me.Label3.Text = "o d e r"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMONAT
        '
        Me.lblMONAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMONAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMONAT.Location = New System.Drawing.Point(52, 464)
        Me.lblMONAT.Name = "lblMONAT"
        Me.lblMONAT.Size = New System.Drawing.Size(164, 21)
        Me.lblMONAT.TabIndex = 564
        Me.lblMONAT.Text = "Monat auswählen:"
        Me.lblMONAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxMONAT
        '
        Me.cbxMONAT.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxMONAT.DropDownWidth = 250
        Me.cbxMONAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxMONAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxMONAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbxMONAT.FormattingEnabled = True
        Me.cbxMONAT.Location = New System.Drawing.Point(225, 465)
        Me.cbxMONAT.Name = "cbxMONAT"
        Me.cbxMONAT.Size = New System.Drawing.Size(85, 26)
        Me.cbxMONAT.TabIndex = 565
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(3, 59)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(674, 56)
        Me.Panel1.TabIndex = 566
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
        Me.LBLH00.Size = New System.Drawing.Size(176, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "ANWESENHEITSLISTEN"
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
        'frm40150_AnwesenheitsListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(822, 598)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cbxMONAT)
        Me.Controls.Add(Me.lblMONAT)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkHEUTE)
        Me.Controls.Add(Me.bbxSORT)
        Me.Controls.Add(Me.gbxTYP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbxBISKS)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbxVONKS)
        Me.Controls.Add(Me.cbxBISPN)
        Me.Controls.Add(Me.lblBISKS)
        Me.Controls.Add(Me.cbxVONPN)
        Me.Controls.Add(Me.lblVONKS)
        Me.Controls.Add(Me.cbxBISABTL)
        Me.Controls.Add(Me.lblBISABTL)
        Me.Controls.Add(Me.cbxVONABTL)
        Me.Controls.Add(Me.lblVONABTL)
        Me.Controls.Add(Me.chkDEV)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm40150_AnwesenheitsListe"
        Me.Text = "Anwesenheitsliste"
        Me.bbxSORT.ResumeLayout(False)
        Me.bbxSORT.PerformLayout()
        Me.gbxTYP.ResumeLayout(False)
        Me.gbxTYP.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bbxSORT As System.Windows.Forms.GroupBox
    Friend WithEvents rbt22 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt21 As System.Windows.Forms.RadioButton
    Friend WithEvents gbxTYP As System.Windows.Forms.GroupBox
    Friend WithEvents rbt03 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt02 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt01 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbxBISKS As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxVONKS As System.Windows.Forms.ComboBox
    Friend WithEvents cbxBISPN As System.Windows.Forms.ComboBox
    Friend WithEvents lblBISKS As System.Windows.Forms.Label
    Friend WithEvents cbxVONPN As System.Windows.Forms.ComboBox
    Friend WithEvents lblVONKS As System.Windows.Forms.Label
    Friend WithEvents cbxBISABTL As System.Windows.Forms.ComboBox
    Friend WithEvents lblBISABTL As System.Windows.Forms.Label
    Friend WithEvents cbxVONABTL As System.Windows.Forms.ComboBox
    Friend WithEvents lblVONABTL As System.Windows.Forms.Label
    Friend WithEvents chkDEV As System.Windows.Forms.CheckBox
    Friend WithEvents rbt05 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt04 As System.Windows.Forms.RadioButton
    Friend WithEvents chkHEUTE As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblMONAT As System.Windows.Forms.Label
    Friend WithEvents cbxMONAT As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
End Class
