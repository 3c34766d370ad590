Partial Class frm10200_Auswahl
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10200_Auswahl))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BUTMAIL = New System.Windows.Forms.Button()
        Me.BUTHELP = New System.Windows.Forms.Button()
        Me.LBLHELP = New System.Windows.Forms.Label()
        Me.LBLMAIL = New System.Windows.Forms.Label()
        Me.LBLFON = New System.Windows.Forms.Label()
        Me.PICFON = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.BUT11 = New System.Windows.Forms.Button()
        Me.BUT12 = New System.Windows.Forms.Button()
        Me.BUT13 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BUTH06 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BUTH07 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BUTH05 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BUTH04 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBLH02 = New System.Windows.Forms.Label()
        Me.PLSDAUS = New System.Windows.Forms.Panel()
        Me.BUT22 = New System.Windows.Forms.Button()
        Me.BUT23 = New System.Windows.Forms.Button()
        Me.BUT24 = New System.Windows.Forms.Button()
        Me.BUT21 = New System.Windows.Forms.Button()
        Me.PLPLAUS = New System.Windows.Forms.Panel()
        Me.BUT63 = New System.Windows.Forms.Button()
        Me.BUT64 = New System.Windows.Forms.Button()
        Me.BUT65 = New System.Windows.Forms.Button()
        Me.BUT61 = New System.Windows.Forms.Button()
        Me.PLAWAUS = New System.Windows.Forms.Panel()
        Me.BUT71 = New System.Windows.Forms.Button()
        Me.BUT72 = New System.Windows.Forms.Button()
        Me.BUT73 = New System.Windows.Forms.Button()
        Me.BUT74 = New System.Windows.Forms.Button()
        Me.BUT75 = New System.Windows.Forms.Button()
        Me.BUT76 = New System.Windows.Forms.Button()
        Me.PLSDTX = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsMANDANT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSTANDORT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFEIERTAGE = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAUFTRAG = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsABTEILUNG = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsKOSTENSTELLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsZEITMODELL = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsPERSONAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsEINSTELLUNG = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsZUGRIFF = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsKENNWORT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSTEMPELUHR = New System.Windows.Forms.ToolStripMenuItem()
        Me.PLPLTX = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PLAWTX = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PLSDAUS2 = New System.Windows.Forms.Panel()
        Me.BUT32 = New System.Windows.Forms.Button()
        Me.BUT33 = New System.Windows.Forms.Button()
        Me.BUT34 = New System.Windows.Forms.Button()
        Me.BUT35 = New System.Windows.Forms.Button()
        Me.BUT31 = New System.Windows.Forms.Button()
        Me.PLSDAUS3 = New System.Windows.Forms.Panel()
        Me.BUT41 = New System.Windows.Forms.Button()
        Me.BUT42 = New System.Windows.Forms.Button()
        Me.BUT43 = New System.Windows.Forms.Button()
        Me.BUT44 = New System.Windows.Forms.Button()
        Me.BUT45 = New System.Windows.Forms.Button()
        Me.PLSDAUS4 = New System.Windows.Forms.Panel()
        Me.BUT51 = New System.Windows.Forms.Button()
        Me.BUT52 = New System.Windows.Forms.Button()
        Me.BUT53 = New System.Windows.Forms.Button()
        Me.BUT54 = New System.Windows.Forms.Button()
        Me.BUT55 = New System.Windows.Forms.Button()
        Me.BUT15 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.URLAUBSPLANUNGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜBERNAHMEPLANZEITENToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PERSONALLISTE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ANWESENHEITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ANWESENHEITMONATToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MONATSABSCHLUSSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.timURLAUB = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2.SuspendLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PLSDAUS.SuspendLayout()
        Me.PLPLAUS.SuspendLayout()
        Me.PLAWAUS.SuspendLayout()
        Me.PLSDTX.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PLPLTX.SuspendLayout()
        Me.PLAWTX.SuspendLayout()
        Me.PLSDAUS2.SuspendLayout()
        Me.PLSDAUS3.SuspendLayout()
        Me.PLSDAUS4.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(45, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1160, 23)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Bei Fehlern im Debugger ""Fehler beim Binden des Haltepunkts"" :  Projekt / Eigens" & _
    "chaften / Kompilieren / Erweitert / Optimierung : Haken raus!"
        Me.Label1.Visible = False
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
        Me.Panel2.Location = New System.Drawing.Point(15, 960)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1125, 40)
        Me.Panel2.TabIndex = 37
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
        Me.LBLMAIL.Text = "service@zeitservice.example"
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Location = New System.Drawing.Point(505, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(348, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "TEST Hilfetext unter Mandanten verwalten, Eingabe Mandantennummer"
        Me.Label2.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(30, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(437, 31)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Herzlich willkommen,"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lbl02)
        Me.Panel1.Controls.Add(Me.BUT11)
        Me.Panel1.Controls.Add(Me.BUT12)
        Me.Panel1.Controls.Add(Me.BUT13)
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(12, 485)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1284, 161)
        Me.Panel1.TabIndex = 52
        '
        'lbl02
        '
        Me.lbl02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl02.Location = New System.Drawing.Point(32, 93)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(435, 61)
        Me.lbl02.TabIndex = 6
        Me.lbl02.Text = "Mandant"
        Me.lbl02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BUT11
        '
        Me.BUT11.BackColor = System.Drawing.Color.Transparent
        Me.BUT11.FlatAppearance.BorderSize = 0
        Me.BUT11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT11.ForeColor = System.Drawing.Color.White
        Me.BUT11.Image = My.Resources.Resources.Stammdaten_65px
        Me.BUT11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT11.Location = New System.Drawing.Point(692, 36)
        Me.BUT11.Name = "BUT11"
        Me.BUT11.Size = New System.Drawing.Size(150, 111)
        Me.BUT11.TabIndex = 13
        Me.BUT11.Text = "STAMMDATEN"
        Me.BUT11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT11.UseVisualStyleBackColor = False
        '
        'BUT12
        '
        Me.BUT12.BackColor = System.Drawing.Color.Transparent
        Me.BUT12.FlatAppearance.BorderSize = 0
        Me.BUT12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT12.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT12.ForeColor = System.Drawing.Color.White
        Me.BUT12.Image = My.Resources.Resources.Planung_65px
        Me.BUT12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT12.Location = New System.Drawing.Point(893, 36)
        Me.BUT12.Name = "BUT12"
        Me.BUT12.Size = New System.Drawing.Size(150, 111)
        Me.BUT12.TabIndex = 14
        Me.BUT12.Text = "PLANUNG"
        Me.BUT12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT12.UseVisualStyleBackColor = False
        '
        'BUT13
        '
        Me.BUT13.AutoSize = True
        Me.BUT13.BackColor = System.Drawing.Color.Transparent
        Me.BUT13.FlatAppearance.BorderSize = 0
        Me.BUT13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT13.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT13.ForeColor = System.Drawing.Color.White
        Me.BUT13.Image = My.Resources.Resources.Auswertung_50px1
        Me.BUT13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT13.Location = New System.Drawing.Point(1088, 36)
        Me.BUT13.Name = "BUT13"
        Me.BUT13.Size = New System.Drawing.Size(150, 111)
        Me.BUT13.TabIndex = 15
        Me.BUT13.Text = "AUSWERTUNG"
        Me.BUT13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT13.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.SkyBlue
        Me.Panel3.Controls.Add(Me.BUTH06)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.BUTH07)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.BUTH05)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.BUTH04)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.BUTH03)
        Me.Panel3.Controls.Add(Me.BUTH02)
        Me.Panel3.Controls.Add(Me.BUTH01)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.LBLH02)
        Me.Panel3.Location = New System.Drawing.Point(0, 120)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1293, 71)
        Me.Panel3.TabIndex = 53
        '
        'BUTH06
        '
        Me.BUTH06.FlatAppearance.BorderSize = 0
        Me.BUTH06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH06.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH06.ForeColor = System.Drawing.Color.White
        Me.BUTH06.Location = New System.Drawing.Point(757, 21)
        Me.BUTH06.Name = "BUTH06"
        Me.BUTH06.Size = New System.Drawing.Size(150, 26)
        Me.BUTH06.TabIndex = 15
        Me.BUTH06.Text = "HÄUFIGE FRAGEN"
        Me.BUTH06.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(715, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 22)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "|"
        '
        'BUTH07
        '
        Me.BUTH07.FlatAppearance.BorderSize = 0
        Me.BUTH07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH07.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH07.ForeColor = System.Drawing.Color.White
        Me.BUTH07.Location = New System.Drawing.Point(932, 21)
        Me.BUTH07.Name = "BUTH07"
        Me.BUTH07.Size = New System.Drawing.Size(155, 26)
        Me.BUTH07.TabIndex = 13
        Me.BUTH07.Text = "GRUNDSCHULUNG"
        Me.BUTH07.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(915, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 22)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "|"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.quisytime_logo_weiß
        Me.PictureBox1.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(268, 67)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'BUTH05
        '
        Me.BUTH05.FlatAppearance.BorderSize = 0
        Me.BUTH05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH05.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH05.ForeColor = System.Drawing.Color.White
        Me.BUTH05.Image = My.Resources.Resources.beenden_24px
        Me.BUTH05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH05.Location = New System.Drawing.Point(1136, 21)
        Me.BUTH05.Name = "BUTH05"
        Me.BUTH05.Size = New System.Drawing.Size(133, 26)
        Me.BUTH05.TabIndex = 10
        Me.BUTH05.Text = "BEENDEN"
        Me.BUTH05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH05.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(1095, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 22)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "|"
        '
        'BUTH04
        '
        Me.BUTH04.FlatAppearance.BorderSize = 0
        Me.BUTH04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH04.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH04.ForeColor = System.Drawing.Color.White
        Me.BUTH04.Location = New System.Drawing.Point(579, 21)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(135, 26)
        Me.BUTH04.TabIndex = 8
        Me.BUTH04.Text = "AUSWERTUNG"
        Me.BUTH04.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(568, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 22)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "|"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BUTH03
        '
        Me.BUTH03.FlatAppearance.BorderSize = 0
        Me.BUTH03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH03.ForeColor = System.Drawing.Color.White
        Me.BUTH03.Location = New System.Drawing.Point(474, 21)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(92, 26)
        Me.BUTH03.TabIndex = 6
        Me.BUTH03.Text = "PLANUNG"
        Me.BUTH03.UseVisualStyleBackColor = True
        '
        'BUTH02
        '
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Location = New System.Drawing.Point(334, 21)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(130, 26)
        Me.BUTH02.TabIndex = 5
        Me.BUTH02.Text = "STAMMDATEN"
        Me.BUTH02.UseVisualStyleBackColor = True
        '
        'BUTH01
        '
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH01.ForeColor = System.Drawing.Color.White
        Me.BUTH01.Location = New System.Drawing.Point(255, 21)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(70, 26)
        Me.BUTH01.TabIndex = 4
        Me.BUTH01.Text = "START"
        Me.BUTH01.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(459, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 22)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "|"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLH02
        '
        Me.LBLH02.AutoSize = True
        Me.LBLH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH02.Location = New System.Drawing.Point(324, 25)
        Me.LBLH02.Name = "LBLH02"
        Me.LBLH02.Size = New System.Drawing.Size(19, 22)
        Me.LBLH02.TabIndex = 1
        Me.LBLH02.Text = "|"
        '
        'PLSDAUS
        '
        Me.PLSDAUS.BackColor = System.Drawing.Color.SteelBlue
        Me.PLSDAUS.Controls.Add(Me.BUT22)
        Me.PLSDAUS.Controls.Add(Me.BUT23)
        Me.PLSDAUS.Controls.Add(Me.BUT24)
        Me.PLSDAUS.Controls.Add(Me.BUT21)
        Me.PLSDAUS.Location = New System.Drawing.Point(12, 383)
        Me.PLSDAUS.Name = "PLSDAUS"
        Me.PLSDAUS.Size = New System.Drawing.Size(1284, 24)
        Me.PLSDAUS.TabIndex = 54
        Me.PLSDAUS.Visible = False
        '
        'BUT22
        '
        Me.BUT22.BackColor = System.Drawing.Color.Transparent
        Me.BUT22.FlatAppearance.BorderSize = 0
        Me.BUT22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT22.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT22.ForeColor = System.Drawing.Color.White
        Me.BUT22.Image = My.Resources.Resources.Personaldaten_50px
        Me.BUT22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT22.Location = New System.Drawing.Point(668, 36)
        Me.BUT22.Name = "BUT22"
        Me.BUT22.Size = New System.Drawing.Size(158, 117)
        Me.BUT22.TabIndex = 31
        Me.BUT22.Text = "PERSONALDATEN"
        Me.BUT22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT22.UseVisualStyleBackColor = False
        '
        'BUT23
        '
        Me.BUT23.BackColor = System.Drawing.Color.Transparent
        Me.BUT23.FlatAppearance.BorderSize = 0
        Me.BUT23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT23.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT23.ForeColor = System.Drawing.Color.White
        Me.BUT23.Image = My.Resources.Resources.allg_Daten_65px
        Me.BUT23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT23.Location = New System.Drawing.Point(893, 36)
        Me.BUT23.Name = "BUT23"
        Me.BUT23.Size = New System.Drawing.Size(150, 117)
        Me.BUT23.TabIndex = 30
        Me.BUT23.Text = "ALLGEMEIN"
        Me.BUT23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT23.UseVisualStyleBackColor = False
        '
        'BUT24
        '
        Me.BUT24.BackColor = System.Drawing.Color.Transparent
        Me.BUT24.FlatAppearance.BorderSize = 0
        Me.BUT24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT24.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT24.ForeColor = System.Drawing.Color.White
        Me.BUT24.Image = My.Resources.Resources.System_65px
        Me.BUT24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT24.Location = New System.Drawing.Point(1088, 36)
        Me.BUT24.Name = "BUT24"
        Me.BUT24.Size = New System.Drawing.Size(150, 117)
        Me.BUT24.TabIndex = 29
        Me.BUT24.Text = "SYSTEM"
        Me.BUT24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT24.UseVisualStyleBackColor = False
        '
        'BUT21
        '
        Me.BUT21.BackColor = System.Drawing.Color.Transparent
        Me.BUT21.FlatAppearance.BorderSize = 0
        Me.BUT21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT21.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT21.ForeColor = System.Drawing.Color.White
        Me.BUT21.Image = My.Resources.Resources.zurueck_orange_50px
        Me.BUT21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT21.Location = New System.Drawing.Point(50, 36)
        Me.BUT21.Name = "BUT21"
        Me.BUT21.Size = New System.Drawing.Size(150, 111)
        Me.BUT21.TabIndex = 28
        Me.BUT21.Text = "ZURÜCK"
        Me.BUT21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT21.UseVisualStyleBackColor = False
        '
        'PLPLAUS
        '
        Me.PLPLAUS.BackColor = System.Drawing.Color.SteelBlue
        Me.PLPLAUS.Controls.Add(Me.BUT63)
        Me.PLPLAUS.Controls.Add(Me.BUT64)
        Me.PLPLAUS.Controls.Add(Me.BUT65)
        Me.PLPLAUS.Controls.Add(Me.BUT61)
        Me.PLPLAUS.Location = New System.Drawing.Point(15, 485)
        Me.PLPLAUS.Name = "PLPLAUS"
        Me.PLPLAUS.Size = New System.Drawing.Size(1284, 35)
        Me.PLPLAUS.TabIndex = 55
        Me.PLPLAUS.Visible = False
        '
        'BUT63
        '
        Me.BUT63.BackColor = System.Drawing.Color.Transparent
        Me.BUT63.FlatAppearance.BorderSize = 0
        Me.BUT63.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT63.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT63.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT63.ForeColor = System.Drawing.Color.White
        Me.BUT63.Image = My.Resources.Resources.Urlaubsantrag_50px
        Me.BUT63.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT63.Location = New System.Drawing.Point(692, 36)
        Me.BUT63.Name = "BUT63"
        Me.BUT63.Size = New System.Drawing.Size(150, 111)
        Me.BUT63.TabIndex = 43
        Me.BUT63.Text = "URLAUBS- VERWALTUNG"
        Me.BUT63.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT63.UseVisualStyleBackColor = False
        '
        'BUT64
        '
        Me.BUT64.BackColor = System.Drawing.Color.Transparent
        Me.BUT64.FlatAppearance.BorderSize = 0
        Me.BUT64.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT64.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT64.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT64.ForeColor = System.Drawing.Color.White
        Me.BUT64.Image = My.Resources.Resources.Einsatzplanung_65px
        Me.BUT64.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT64.Location = New System.Drawing.Point(891, 36)
        Me.BUT64.Name = "BUT64"
        Me.BUT64.Size = New System.Drawing.Size(150, 111)
        Me.BUT64.TabIndex = 42
        Me.BUT64.Text = "EINSATZ- PLANUNG"
        Me.BUT64.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT64.UseVisualStyleBackColor = False
        '
        'BUT65
        '
        Me.BUT65.BackColor = System.Drawing.Color.Transparent
        Me.BUT65.FlatAppearance.BorderSize = 0
        Me.BUT65.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT65.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT65.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT65.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT65.ForeColor = System.Drawing.Color.White
        Me.BUT65.Image = My.Resources.Resources.Uebernahme_Planzeit_65px
        Me.BUT65.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT65.Location = New System.Drawing.Point(1088, 36)
        Me.BUT65.Name = "BUT65"
        Me.BUT65.Size = New System.Drawing.Size(150, 111)
        Me.BUT65.TabIndex = 41
        Me.BUT65.Text = "ÜBERNAHME PLANZEIT"
        Me.BUT65.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT65.UseVisualStyleBackColor = False
        '
        'BUT61
        '
        Me.BUT61.BackColor = System.Drawing.Color.Transparent
        Me.BUT61.FlatAppearance.BorderSize = 0
        Me.BUT61.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BUT61.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT61.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT61.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT61.ForeColor = System.Drawing.Color.White
        Me.BUT61.Image = My.Resources.Resources.zurueck_hellorange_50px
        Me.BUT61.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT61.Location = New System.Drawing.Point(50, 36)
        Me.BUT61.Name = "BUT61"
        Me.BUT61.Size = New System.Drawing.Size(150, 111)
        Me.BUT61.TabIndex = 39
        Me.BUT61.Text = "ZURÜCK"
        Me.BUT61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT61.UseVisualStyleBackColor = False
        '
        'PLAWAUS
        '
        Me.PLAWAUS.BackColor = System.Drawing.Color.SteelBlue
        Me.PLAWAUS.Controls.Add(Me.BUT71)
        Me.PLAWAUS.Controls.Add(Me.BUT72)
        Me.PLAWAUS.Controls.Add(Me.BUT73)
        Me.PLAWAUS.Controls.Add(Me.BUT74)
        Me.PLAWAUS.Controls.Add(Me.BUT75)
        Me.PLAWAUS.Controls.Add(Me.BUT76)
        Me.PLAWAUS.Location = New System.Drawing.Point(12, 291)
        Me.PLAWAUS.Name = "PLAWAUS"
        Me.PLAWAUS.Size = New System.Drawing.Size(1290, 86)
        Me.PLAWAUS.TabIndex = 57
        Me.PLAWAUS.Visible = False
        '
        'BUT71
        '
        Me.BUT71.BackColor = System.Drawing.Color.Transparent
        Me.BUT71.FlatAppearance.BorderSize = 0
        Me.BUT71.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT71.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT71.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT71.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT71.ForeColor = System.Drawing.Color.White
        Me.BUT71.Image = My.Resources.Resources.zurueck_gelb_50px
        Me.BUT71.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT71.Location = New System.Drawing.Point(50, 36)
        Me.BUT71.Name = "BUT71"
        Me.BUT71.Size = New System.Drawing.Size(150, 111)
        Me.BUT71.TabIndex = 56
        Me.BUT71.Text = "ZURÜCK"
        Me.BUT71.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT71.UseVisualStyleBackColor = False
        '
        'BUT72
        '
        Me.BUT72.BackColor = System.Drawing.Color.Transparent
        Me.BUT72.FlatAppearance.BorderSize = 0
        Me.BUT72.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT72.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT72.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT72.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT72.ForeColor = System.Drawing.Color.White
        Me.BUT72.Image = My.Resources.Resources.Personalliste_65px
        Me.BUT72.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT72.Location = New System.Drawing.Point(289, 21)
        Me.BUT72.Name = "BUT72"
        Me.BUT72.Size = New System.Drawing.Size(150, 126)
        Me.BUT72.TabIndex = 55
        Me.BUT72.Text = "PERSONALLISTE"
        Me.BUT72.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT72.UseVisualStyleBackColor = False
        '
        'BUT73
        '
        Me.BUT73.BackColor = System.Drawing.Color.Transparent
        Me.BUT73.FlatAppearance.BorderSize = 0
        Me.BUT73.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT73.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT73.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT73.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT73.ForeColor = System.Drawing.Color.White
        Me.BUT73.Image = My.Resources.Resources.Anwesenheit_65px
        Me.BUT73.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT73.Location = New System.Drawing.Point(492, 21)
        Me.BUT73.Name = "BUT73"
        Me.BUT73.Size = New System.Drawing.Size(150, 126)
        Me.BUT73.TabIndex = 54
        Me.BUT73.Text = "ANWESENHEIT"
        Me.BUT73.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT73.UseVisualStyleBackColor = False
        '
        'BUT74
        '
        Me.BUT74.BackColor = System.Drawing.Color.Transparent
        Me.BUT74.FlatAppearance.BorderSize = 0
        Me.BUT74.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT74.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT74.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT74.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT74.ForeColor = System.Drawing.Color.White
        Me.BUT74.Image = My.Resources.Resources.Anwesenheit_Monat_50px1
        Me.BUT74.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT74.Location = New System.Drawing.Point(692, 21)
        Me.BUT74.Name = "BUT74"
        Me.BUT74.Size = New System.Drawing.Size(150, 126)
        Me.BUT74.TabIndex = 53
        Me.BUT74.Text = "ANWESENHEIT MONAT"
        Me.BUT74.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT74.UseVisualStyleBackColor = False
        '
        'BUT75
        '
        Me.BUT75.BackColor = System.Drawing.Color.Transparent
        Me.BUT75.FlatAppearance.BorderSize = 0
        Me.BUT75.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT75.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT75.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT75.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT75.ForeColor = System.Drawing.Color.White
        Me.BUT75.Image = My.Resources.Resources.Monatsabschluss_65px
        Me.BUT75.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT75.Location = New System.Drawing.Point(893, 21)
        Me.BUT75.Name = "BUT75"
        Me.BUT75.Size = New System.Drawing.Size(150, 126)
        Me.BUT75.TabIndex = 52
        Me.BUT75.Text = "MONATS- ABSCHLUSS"
        Me.BUT75.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT75.UseVisualStyleBackColor = False
        '
        'BUT76
        '
        Me.BUT76.BackColor = System.Drawing.Color.Transparent
        Me.BUT76.FlatAppearance.BorderSize = 0
        Me.BUT76.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT76.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT76.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT76.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT76.ForeColor = System.Drawing.Color.White
        Me.BUT76.Image = My.Resources.Resources.Auftragszeiten_65px
        Me.BUT76.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT76.Location = New System.Drawing.Point(1088, 21)
        Me.BUT76.Name = "BUT76"
        Me.BUT76.Size = New System.Drawing.Size(150, 126)
        Me.BUT76.TabIndex = 51
        Me.BUT76.Text = "AUFTRAGS- ZEITEN"
        Me.BUT76.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT76.UseVisualStyleBackColor = False
        '
        'PLSDTX
        '
        Me.PLSDTX.BackColor = System.Drawing.Color.Transparent
        Me.PLSDTX.Controls.Add(Me.Label10)
        Me.PLSDTX.Controls.Add(Me.ShapeContainer1)
        Me.PLSDTX.Location = New System.Drawing.Point(1332, 206)
        Me.PLSDTX.Name = "PLSDTX"
        Me.PLSDTX.Size = New System.Drawing.Size(69, 74)
        Me.PLSDTX.TabIndex = 58
        Me.PLSDTX.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(220, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(403, 35)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "S  T  A  M  M  D  A  T  E  N"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(69, 74)
        Me.ShapeContainer1.TabIndex = 1
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 40
        Me.LineShape1.X2 = 700
        Me.LineShape1.Y1 = 60
        Me.LineShape1.Y2 = 60
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.SteelBlue
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMANDANT, Me.tsSTANDORT, Me.tsFEIERTAGE, Me.tsAUFTRAG, Me.ToolStripMenuItem2, Me.tsABTEILUNG, Me.tsKOSTENSTELLE, Me.tsZEITMODELL, Me.tsPERSONAL, Me.ToolStripMenuItem3, Me.tsEINSTELLUNG, Me.tsZUGRIFF, Me.tsKENNWORT, Me.tsSTEMPELUHR})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(224, 368)
        '
        'tsMANDANT
        '
        Me.tsMANDANT.ForeColor = System.Drawing.Color.White
        Me.tsMANDANT.Name = "tsMANDANT"
        Me.tsMANDANT.Size = New System.Drawing.Size(223, 26)
        Me.tsMANDANT.Text = "MANDANTEN"
        '
        'tsSTANDORT
        '
        Me.tsSTANDORT.ForeColor = System.Drawing.Color.White
        Me.tsSTANDORT.Name = "tsSTANDORT"
        Me.tsSTANDORT.Size = New System.Drawing.Size(223, 26)
        Me.tsSTANDORT.Text = "STANDORTE"
        '
        'tsFEIERTAGE
        '
        Me.tsFEIERTAGE.ForeColor = System.Drawing.Color.White
        Me.tsFEIERTAGE.Name = "tsFEIERTAGE"
        Me.tsFEIERTAGE.Size = New System.Drawing.Size(223, 26)
        Me.tsFEIERTAGE.Text = "FEIERTAGE"
        '
        'tsAUFTRAG
        '
        Me.tsAUFTRAG.ForeColor = System.Drawing.Color.White
        Me.tsAUFTRAG.Name = "tsAUFTRAG"
        Me.tsAUFTRAG.Size = New System.Drawing.Size(223, 26)
        Me.tsAUFTRAG.Text = "AUFTRÄGE"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(223, 26)
        Me.ToolStripMenuItem2.Text = "-----"
        '
        'tsABTEILUNG
        '
        Me.tsABTEILUNG.ForeColor = System.Drawing.Color.White
        Me.tsABTEILUNG.Name = "tsABTEILUNG"
        Me.tsABTEILUNG.Size = New System.Drawing.Size(223, 26)
        Me.tsABTEILUNG.Text = "ABTEILUNGEN"
        '
        'tsKOSTENSTELLE
        '
        Me.tsKOSTENSTELLE.ForeColor = System.Drawing.Color.White
        Me.tsKOSTENSTELLE.Name = "tsKOSTENSTELLE"
        Me.tsKOSTENSTELLE.Size = New System.Drawing.Size(223, 26)
        Me.tsKOSTENSTELLE.Text = "KOSTENSTELLEN"
        '
        'tsZEITMODELL
        '
        Me.tsZEITMODELL.ForeColor = System.Drawing.Color.White
        Me.tsZEITMODELL.Name = "tsZEITMODELL"
        Me.tsZEITMODELL.Size = New System.Drawing.Size(223, 26)
        Me.tsZEITMODELL.Text = "ZEITMODELLE"
        '
        'tsPERSONAL
        '
        Me.tsPERSONAL.ForeColor = System.Drawing.Color.White
        Me.tsPERSONAL.Name = "tsPERSONAL"
        Me.tsPERSONAL.Size = New System.Drawing.Size(223, 26)
        Me.tsPERSONAL.Text = "PERSONALDATEN"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(223, 26)
        Me.ToolStripMenuItem3.Text = "-----"
        '
        'tsEINSTELLUNG
        '
        Me.tsEINSTELLUNG.ForeColor = System.Drawing.Color.White
        Me.tsEINSTELLUNG.Name = "tsEINSTELLUNG"
        Me.tsEINSTELLUNG.Size = New System.Drawing.Size(223, 26)
        Me.tsEINSTELLUNG.Text = "EINSTELLUNGEN"
        '
        'tsZUGRIFF
        '
        Me.tsZUGRIFF.ForeColor = System.Drawing.Color.White
        Me.tsZUGRIFF.Name = "tsZUGRIFF"
        Me.tsZUGRIFF.Size = New System.Drawing.Size(223, 26)
        Me.tsZUGRIFF.Text = "ZUGRIFFSERLAUBNIS"
        '
        'tsKENNWORT
        '
        Me.tsKENNWORT.ForeColor = System.Drawing.Color.White
        Me.tsKENNWORT.Name = "tsKENNWORT"
        Me.tsKENNWORT.Size = New System.Drawing.Size(223, 26)
        Me.tsKENNWORT.Text = "KENNWÖRTER"
        '
        'tsSTEMPELUHR
        '
        Me.tsSTEMPELUHR.ForeColor = System.Drawing.Color.White
        Me.tsSTEMPELUHR.Name = "tsSTEMPELUHR"
        Me.tsSTEMPELUHR.Size = New System.Drawing.Size(223, 26)
        Me.tsSTEMPELUHR.Text = "STEMPELUHREN"
        '
        'PLPLTX
        '
        Me.PLPLTX.BackColor = System.Drawing.Color.Transparent
        Me.PLPLTX.Controls.Add(Me.Label11)
        Me.PLPLTX.Controls.Add(Me.ShapeContainer2)
        Me.PLPLTX.Location = New System.Drawing.Point(1332, 65)
        Me.PLPLTX.Name = "PLPLTX"
        Me.PLPLTX.Size = New System.Drawing.Size(72, 63)
        Me.PLPLTX.TabIndex = 59
        Me.PLPLTX.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(263, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(195, 29)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "P  L  A  N  U  N  G"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(72, 63)
        Me.ShapeContainer2.TabIndex = 1
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.Orange
        Me.LineShape2.BorderWidth = 2
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 41
        Me.LineShape2.X2 = 701
        Me.LineShape2.Y1 = 49
        Me.LineShape2.Y2 = 49
        '
        'PLAWTX
        '
        Me.PLAWTX.BackColor = System.Drawing.Color.Transparent
        Me.PLAWTX.Controls.Add(Me.Label12)
        Me.PLAWTX.Controls.Add(Me.ShapeContainer3)
        Me.PLAWTX.Location = New System.Drawing.Point(1332, 134)
        Me.PLAWTX.Name = "PLAWTX"
        Me.PLAWTX.Size = New System.Drawing.Size(71, 66)
        Me.PLAWTX.TabIndex = 60
        Me.PLAWTX.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(220, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(288, 29)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "A  U  S  W  E  R  T  U  N  G"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(71, 66)
        Me.ShapeContainer3.TabIndex = 1
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.Gold
        Me.LineShape3.BorderWidth = 2
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 38
        Me.LineShape3.X2 = 698
        Me.LineShape3.Y1 = 55
        Me.LineShape3.Y2 = 55
        '
        'PLSDAUS2
        '
        Me.PLSDAUS2.BackColor = System.Drawing.Color.SteelBlue
        Me.PLSDAUS2.Controls.Add(Me.BUT32)
        Me.PLSDAUS2.Controls.Add(Me.BUT33)
        Me.PLSDAUS2.Controls.Add(Me.BUT34)
        Me.PLSDAUS2.Controls.Add(Me.BUT35)
        Me.PLSDAUS2.Controls.Add(Me.BUT31)
        Me.PLSDAUS2.Location = New System.Drawing.Point(12, 413)
        Me.PLSDAUS2.Name = "PLSDAUS2"
        Me.PLSDAUS2.Size = New System.Drawing.Size(1284, 21)
        Me.PLSDAUS2.TabIndex = 61
        Me.PLSDAUS2.Visible = False
        '
        'BUT32
        '
        Me.BUT32.BackColor = System.Drawing.Color.Transparent
        Me.BUT32.FlatAppearance.BorderSize = 0
        Me.BUT32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT32.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT32.ForeColor = System.Drawing.Color.White
        Me.BUT32.Image = My.Resources.Resources.Abteilungen_65px
        Me.BUT32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT32.Location = New System.Drawing.Point(499, 37)
        Me.BUT32.Name = "BUT32"
        Me.BUT32.Size = New System.Drawing.Size(150, 110)
        Me.BUT32.TabIndex = 29
        Me.BUT32.Text = "ABTEILUNGEN"
        Me.BUT32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT32.UseVisualStyleBackColor = False
        '
        'BUT33
        '
        Me.BUT33.BackColor = System.Drawing.Color.Transparent
        Me.BUT33.FlatAppearance.BorderSize = 0
        Me.BUT33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT33.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT33.ForeColor = System.Drawing.Color.White
        Me.BUT33.Image = My.Resources.Resources.Kostenstelle_65px
        Me.BUT33.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT33.Location = New System.Drawing.Point(685, 37)
        Me.BUT33.Name = "BUT33"
        Me.BUT33.Size = New System.Drawing.Size(184, 110)
        Me.BUT33.TabIndex = 28
        Me.BUT33.Text = "KOSTENSTELLEN"
        Me.BUT33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT33.UseVisualStyleBackColor = False
        '
        'BUT34
        '
        Me.BUT34.BackColor = System.Drawing.Color.Transparent
        Me.BUT34.FlatAppearance.BorderSize = 0
        Me.BUT34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT34.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT34.ForeColor = System.Drawing.Color.White
        Me.BUT34.Image = My.Resources.Resources.Zeitmodelle_65px
        Me.BUT34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT34.Location = New System.Drawing.Point(895, 37)
        Me.BUT34.Name = "BUT34"
        Me.BUT34.Size = New System.Drawing.Size(150, 110)
        Me.BUT34.TabIndex = 27
        Me.BUT34.Text = "ZEITMODELLE"
        Me.BUT34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT34.UseVisualStyleBackColor = False
        '
        'BUT35
        '
        Me.BUT35.BackColor = System.Drawing.Color.Transparent
        Me.BUT35.FlatAppearance.BorderSize = 0
        Me.BUT35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT35.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT35.ForeColor = System.Drawing.Color.White
        Me.BUT35.Image = My.Resources.Resources.Personaldaten_65px
        Me.BUT35.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT35.Location = New System.Drawing.Point(1100, 37)
        Me.BUT35.Name = "BUT35"
        Me.BUT35.Size = New System.Drawing.Size(150, 110)
        Me.BUT35.TabIndex = 26
        Me.BUT35.Text = "PERSONAL"
        Me.BUT35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT35.UseVisualStyleBackColor = False
        '
        'BUT31
        '
        Me.BUT31.BackColor = System.Drawing.Color.Transparent
        Me.BUT31.FlatAppearance.BorderSize = 0
        Me.BUT31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT31.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT31.ForeColor = System.Drawing.Color.White
        Me.BUT31.Image = My.Resources.Resources.zurueck_orange_50px
        Me.BUT31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT31.Location = New System.Drawing.Point(50, 36)
        Me.BUT31.Name = "BUT31"
        Me.BUT31.Size = New System.Drawing.Size(150, 111)
        Me.BUT31.TabIndex = 21
        Me.BUT31.Text = "ZURÜCK"
        Me.BUT31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT31.UseVisualStyleBackColor = False
        '
        'PLSDAUS3
        '
        Me.PLSDAUS3.BackColor = System.Drawing.Color.SteelBlue
        Me.PLSDAUS3.Controls.Add(Me.BUT41)
        Me.PLSDAUS3.Controls.Add(Me.BUT42)
        Me.PLSDAUS3.Controls.Add(Me.BUT43)
        Me.PLSDAUS3.Controls.Add(Me.BUT44)
        Me.PLSDAUS3.Controls.Add(Me.BUT45)
        Me.PLSDAUS3.Location = New System.Drawing.Point(12, 206)
        Me.PLSDAUS3.Name = "PLSDAUS3"
        Me.PLSDAUS3.Size = New System.Drawing.Size(1278, 150)
        Me.PLSDAUS3.TabIndex = 62
        Me.PLSDAUS3.Visible = False
        '
        'BUT41
        '
        Me.BUT41.BackColor = System.Drawing.Color.Transparent
        Me.BUT41.FlatAppearance.BorderSize = 0
        Me.BUT41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT41.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT41.ForeColor = System.Drawing.Color.White
        Me.BUT41.Image = My.Resources.Resources.zurueck_orange_50px
        Me.BUT41.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT41.Location = New System.Drawing.Point(50, 36)
        Me.BUT41.Name = "BUT41"
        Me.BUT41.Size = New System.Drawing.Size(150, 111)
        Me.BUT41.TabIndex = 52
        Me.BUT41.Text = "ZURÜCK"
        Me.BUT41.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT41.UseVisualStyleBackColor = False
        '
        'BUT42
        '
        Me.BUT42.BackColor = System.Drawing.Color.Transparent
        Me.BUT42.FlatAppearance.BorderSize = 0
        Me.BUT42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT42.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT42.ForeColor = System.Drawing.Color.White
        Me.BUT42.Image = My.Resources.Resources.Mandant_65px
        Me.BUT42.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT42.Location = New System.Drawing.Point(480, 38)
        Me.BUT42.Name = "BUT42"
        Me.BUT42.Size = New System.Drawing.Size(150, 109)
        Me.BUT42.TabIndex = 51
        Me.BUT42.Text = "MANDANT"
        Me.BUT42.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT42.UseVisualStyleBackColor = False
        '
        'BUT43
        '
        Me.BUT43.BackColor = System.Drawing.Color.Transparent
        Me.BUT43.FlatAppearance.BorderSize = 0
        Me.BUT43.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT43.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT43.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT43.ForeColor = System.Drawing.Color.White
        Me.BUT43.Image = My.Resources.Resources.Standort_65px
        Me.BUT43.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT43.Location = New System.Drawing.Point(686, 38)
        Me.BUT43.Name = "BUT43"
        Me.BUT43.Size = New System.Drawing.Size(150, 109)
        Me.BUT43.TabIndex = 50
        Me.BUT43.Text = "STANDORT"
        Me.BUT43.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT43.UseVisualStyleBackColor = False
        '
        'BUT44
        '
        Me.BUT44.BackColor = System.Drawing.Color.Transparent
        Me.BUT44.FlatAppearance.BorderSize = 0
        Me.BUT44.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT44.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT44.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT44.ForeColor = System.Drawing.Color.White
        Me.BUT44.Image = My.Resources.Resources.Feiertage_65px
        Me.BUT44.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT44.Location = New System.Drawing.Point(887, 38)
        Me.BUT44.Name = "BUT44"
        Me.BUT44.Size = New System.Drawing.Size(150, 109)
        Me.BUT44.TabIndex = 49
        Me.BUT44.Text = "FEIERTAGE"
        Me.BUT44.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT44.UseVisualStyleBackColor = False
        '
        'BUT45
        '
        Me.BUT45.BackColor = System.Drawing.Color.Transparent
        Me.BUT45.FlatAppearance.BorderSize = 0
        Me.BUT45.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT45.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT45.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT45.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT45.ForeColor = System.Drawing.Color.White
        Me.BUT45.Image = My.Resources.Resources.Auftraege_65px
        Me.BUT45.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT45.Location = New System.Drawing.Point(1094, 38)
        Me.BUT45.Name = "BUT45"
        Me.BUT45.Size = New System.Drawing.Size(150, 111)
        Me.BUT45.TabIndex = 48
        Me.BUT45.Text = "AUFTRÄGE"
        Me.BUT45.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT45.UseVisualStyleBackColor = False
        '
        'PLSDAUS4
        '
        Me.PLSDAUS4.BackColor = System.Drawing.Color.SteelBlue
        Me.PLSDAUS4.Controls.Add(Me.BUT51)
        Me.PLSDAUS4.Controls.Add(Me.BUT52)
        Me.PLSDAUS4.Controls.Add(Me.BUT53)
        Me.PLSDAUS4.Controls.Add(Me.BUT54)
        Me.PLSDAUS4.Controls.Add(Me.BUT55)
        Me.PLSDAUS4.Location = New System.Drawing.Point(12, 311)
        Me.PLSDAUS4.Name = "PLSDAUS4"
        Me.PLSDAUS4.Size = New System.Drawing.Size(1281, 22)
        Me.PLSDAUS4.TabIndex = 63
        Me.PLSDAUS4.Visible = False
        '
        'BUT51
        '
        Me.BUT51.BackColor = System.Drawing.Color.Transparent
        Me.BUT51.FlatAppearance.BorderSize = 0
        Me.BUT51.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT51.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT51.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT51.ForeColor = System.Drawing.Color.White
        Me.BUT51.Image = My.Resources.Resources.zurueck_orange_50px
        Me.BUT51.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT51.Location = New System.Drawing.Point(50, 36)
        Me.BUT51.Name = "BUT51"
        Me.BUT51.Size = New System.Drawing.Size(150, 111)
        Me.BUT51.TabIndex = 53
        Me.BUT51.Text = "ZURÜCK"
        Me.BUT51.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT51.UseVisualStyleBackColor = False
        '
        'BUT52
        '
        Me.BUT52.BackColor = System.Drawing.Color.Transparent
        Me.BUT52.FlatAppearance.BorderSize = 0
        Me.BUT52.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT52.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT52.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT52.ForeColor = System.Drawing.Color.White
        Me.BUT52.Image = My.Resources.Resources.Einstellung_65px
        Me.BUT52.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT52.Location = New System.Drawing.Point(471, 30)
        Me.BUT52.Name = "BUT52"
        Me.BUT52.Size = New System.Drawing.Size(150, 117)
        Me.BUT52.TabIndex = 52
        Me.BUT52.Text = "EINSTELLUNGEN"
        Me.BUT52.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT52.UseVisualStyleBackColor = False
        '
        'BUT53
        '
        Me.BUT53.BackColor = System.Drawing.Color.Transparent
        Me.BUT53.FlatAppearance.BorderSize = 0
        Me.BUT53.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT53.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT53.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT53.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT53.ForeColor = System.Drawing.Color.White
        Me.BUT53.Image = My.Resources.Resources.Zugriffserlaubnis_65px
        Me.BUT53.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT53.Location = New System.Drawing.Point(689, 30)
        Me.BUT53.Name = "BUT53"
        Me.BUT53.Size = New System.Drawing.Size(150, 117)
        Me.BUT53.TabIndex = 51
        Me.BUT53.Text = "ZUGRIFFS- ERLAUBNIS"
        Me.BUT53.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT53.UseVisualStyleBackColor = False
        '
        'BUT54
        '
        Me.BUT54.BackColor = System.Drawing.Color.Transparent
        Me.BUT54.FlatAppearance.BorderSize = 0
        Me.BUT54.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT54.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT54.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT54.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT54.ForeColor = System.Drawing.Color.White
        Me.BUT54.Image = My.Resources.Resources.Kennwoerter_65px
        Me.BUT54.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT54.Location = New System.Drawing.Point(890, 30)
        Me.BUT54.Name = "BUT54"
        Me.BUT54.Size = New System.Drawing.Size(150, 117)
        Me.BUT54.TabIndex = 50
        Me.BUT54.Text = "KENNWÖRTER"
        Me.BUT54.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT54.UseVisualStyleBackColor = False
        '
        'BUT55
        '
        Me.BUT55.BackColor = System.Drawing.Color.Transparent
        Me.BUT55.FlatAppearance.BorderSize = 0
        Me.BUT55.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT55.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUT55.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT55.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT55.ForeColor = System.Drawing.Color.White
        Me.BUT55.Image = My.Resources.Resources.Stempeluhren_65px
        Me.BUT55.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BUT55.Location = New System.Drawing.Point(1085, 30)
        Me.BUT55.Name = "BUT55"
        Me.BUT55.Size = New System.Drawing.Size(150, 115)
        Me.BUT55.TabIndex = 49
        Me.BUT55.Text = "STEMPELUHREN"
        Me.BUT55.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT55.UseVisualStyleBackColor = False
        '
        'BUT15
        '
        Me.BUT15.BackColor = System.Drawing.Color.LightSlateGray
        Me.BUT15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BUT15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUT15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUT15.ForeColor = System.Drawing.Color.White
        Me.BUT15.Image = My.Resources.Resources.ENDE
        Me.BUT15.Location = New System.Drawing.Point(882, 19)
        Me.BUT15.Name = "BUT15"
        Me.BUT15.Size = New System.Drawing.Size(160, 22)
        Me.BUT15.TabIndex = 17
        Me.BUT15.Text = "beenden"
        Me.BUT15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUT15.UseVisualStyleBackColor = False
        Me.BUT15.Visible = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.BackColor = System.Drawing.Color.SteelBlue
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.URLAUBSPLANUNGToolStripMenuItem, Me.ToolStripMenuItem1, Me.ÜBERNAHMEPLANZEITENToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(255, 82)
        '
        'URLAUBSPLANUNGToolStripMenuItem
        '
        Me.URLAUBSPLANUNGToolStripMenuItem.Font = New System.Drawing.Font("Trebuchet MS", 12.0!)
        Me.URLAUBSPLANUNGToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.URLAUBSPLANUNGToolStripMenuItem.Name = "URLAUBSPLANUNGToolStripMenuItem"
        Me.URLAUBSPLANUNGToolStripMenuItem.Size = New System.Drawing.Size(254, 26)
        Me.URLAUBSPLANUNGToolStripMenuItem.Text = "URLAUBSPLANUNG"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.BackColor = System.Drawing.Color.SteelBlue
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(254, 26)
        Me.ToolStripMenuItem1.Text = "EINSATZPLANUNG"
        '
        'ÜBERNAHMEPLANZEITENToolStripMenuItem
        '
        Me.ÜBERNAHMEPLANZEITENToolStripMenuItem.BackColor = System.Drawing.Color.SteelBlue
        Me.ÜBERNAHMEPLANZEITENToolStripMenuItem.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ÜBERNAHMEPLANZEITENToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ÜBERNAHMEPLANZEITENToolStripMenuItem.Name = "ÜBERNAHMEPLANZEITENToolStripMenuItem"
        Me.ÜBERNAHMEPLANZEITENToolStripMenuItem.Size = New System.Drawing.Size(254, 26)
        Me.ÜBERNAHMEPLANZEITENToolStripMenuItem.Text = "ÜBERNAHME PLANZEITEN"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.BackColor = System.Drawing.Color.SteelBlue
        Me.ContextMenuStrip3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PERSONALLISTE, Me.ANWESENHEITToolStripMenuItem, Me.ANWESENHEITMONATToolStripMenuItem, Me.MONATSABSCHLUSSToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(236, 108)
        '
        'PERSONALLISTE
        '
        Me.PERSONALLISTE.BackColor = System.Drawing.Color.SteelBlue
        Me.PERSONALLISTE.ForeColor = System.Drawing.Color.White
        Me.PERSONALLISTE.Name = "PERSONALLISTE"
        Me.PERSONALLISTE.Size = New System.Drawing.Size(235, 26)
        Me.PERSONALLISTE.Text = "PERSONALLISTE"
        '
        'ANWESENHEITToolStripMenuItem
        '
        Me.ANWESENHEITToolStripMenuItem.BackColor = System.Drawing.Color.SteelBlue
        Me.ANWESENHEITToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ANWESENHEITToolStripMenuItem.Name = "ANWESENHEITToolStripMenuItem"
        Me.ANWESENHEITToolStripMenuItem.Size = New System.Drawing.Size(235, 26)
        Me.ANWESENHEITToolStripMenuItem.Text = "ANWESENHEIT"
        '
        'ANWESENHEITMONATToolStripMenuItem
        '
        Me.ANWESENHEITMONATToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ANWESENHEITMONATToolStripMenuItem.Name = "ANWESENHEITMONATToolStripMenuItem"
        Me.ANWESENHEITMONATToolStripMenuItem.Size = New System.Drawing.Size(235, 26)
        Me.ANWESENHEITMONATToolStripMenuItem.Text = "ANWESENHEIT MONAT"
        '
        'MONATSABSCHLUSSToolStripMenuItem
        '
        Me.MONATSABSCHLUSSToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.MONATSABSCHLUSSToolStripMenuItem.Name = "MONATSABSCHLUSSToolStripMenuItem"
        Me.MONATSABSCHLUSSToolStripMenuItem.Size = New System.Drawing.Size(235, 26)
        Me.MONATSABSCHLUSSToolStripMenuItem.Text = "MONATSABSCHLUSS"
        '
        'timURLAUB
        '
        Me.timURLAUB.Enabled = True
        Me.timURLAUB.Interval = 1000
        '
        'frm10200_Auswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.QT_WALLPAPER
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1676, 1023)
        Me.Controls.Add(Me.PLSDAUS4)
        Me.Controls.Add(Me.PLSDAUS3)
        Me.Controls.Add(Me.PLSDAUS2)
        Me.Controls.Add(Me.PLAWTX)
        Me.Controls.Add(Me.PLPLTX)
        Me.Controls.Add(Me.PLSDTX)
        Me.Controls.Add(Me.PLAWAUS)
        Me.Controls.Add(Me.PLPLAUS)
        Me.Controls.Add(Me.PLSDAUS)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BUT15)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm10200_Auswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NORDEVIK Time - Herzlich willkommen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PLSDAUS.ResumeLayout(False)
        Me.PLPLAUS.ResumeLayout(False)
        Me.PLAWAUS.ResumeLayout(False)
        Me.PLSDTX.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PLPLTX.ResumeLayout(False)
        Me.PLPLTX.PerformLayout()
        Me.PLAWTX.ResumeLayout(False)
        Me.PLAWTX.PerformLayout()
        Me.PLSDAUS2.ResumeLayout(False)
        Me.PLSDAUS3.ResumeLayout(False)
        Me.PLSDAUS4.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
