<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm40400_Monatsabschluss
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

    ' Felder des älteren Monatslaufs BUTH02_Click (.2.vb), die nur frm40200 deklariert.
    Dim intTAG As Integer
    Dim intMAXTAG As Integer
    Dim lngVGLDAT As Long

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.LBLH03 = New System.Windows.Forms.Label()
        Me.LBLH04 = New System.Windows.Forms.Label()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.BUTH04 = New System.Windows.Forms.Button()
        Me.BUTH05 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BUTMAIL = New System.Windows.Forms.Button()
        Me.BUTHELP = New System.Windows.Forms.Button()
        Me.LBLHELP = New System.Windows.Forms.Label()
        Me.LBLMAIL = New System.Windows.Forms.Label()
        Me.LBLFON = New System.Windows.Forms.Label()
        Me.PICFON = New System.Windows.Forms.PictureBox()
        Me.lblJAHR = New System.Windows.Forms.Label()
        Me.cbxJAHR = New System.Windows.Forms.ComboBox()
        Me.lblMONAT = New System.Windows.Forms.Label()
        Me.cbxMONAT = New System.Windows.Forms.ComboBox()
        Me.lblVONABTL = New System.Windows.Forms.Label()
        Me.cbxVONABTL = New System.Windows.Forms.ComboBox()
        Me.lblBISABTL = New System.Windows.Forms.Label()
        Me.cbxBISABTL = New System.Windows.Forms.ComboBox()
        Me.lblVONPN = New System.Windows.Forms.Label()
        Me.cbxVONPN = New System.Windows.Forms.ComboBox()
        Me.lblBISPN = New System.Windows.Forms.Label()
        Me.cbxBISPN = New System.Windows.Forms.ComboBox()
        Me.gbxSORT = New System.Windows.Forms.GroupBox()
        Me.rbt1 = New System.Windows.Forms.RadioButton()
        Me.rbt2 = New System.Windows.Forms.RadioButton()
        Me.rbt3 = New System.Windows.Forms.RadioButton()
        Me.cbxDATEV = New System.Windows.Forms.CheckBox()
        Me.chkDEV = New System.Windows.Forms.CheckBox()
        Me.lblMOAB = New System.Windows.Forms.Label()
        Me.prb01 = New System.Windows.Forms.ProgressBar()
        Me.prb02 = New System.Windows.Forms.ProgressBar()
        Me.lblSTAT = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSTATUS = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbxSORT.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH05)
        Me.Panel1.Controls.Add(Me.LBLH04)
        Me.Panel1.Controls.Add(Me.BUTH04)
        Me.Panel1.Controls.Add(Me.LBLH03)
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 56)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Monatsabschluss_50px
        Me.PictureBox1.Location = New System.Drawing.Point(15, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(59, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(90, 18)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Text = "MONATSABSCHLUSS"
        '
        'BUTH02
        '
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.berechnen_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(300, 11)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(40, 36)
        Me.BUTH02.TabIndex = 15
        Me.BUTH02.Text = ""
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH02.UseVisualStyleBackColor = False
        Me.BUTH02.Visible = False
        '
        'BUTH05
        '
        Me.BUTH05.BackColor = System.Drawing.Color.Transparent
        Me.BUTH05.FlatAppearance.BorderSize = 0
        Me.BUTH05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH05.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH05.ForeColor = System.Drawing.Color.White
        Me.BUTH05.Image = My.Resources.Resources.berechnen_24px
        Me.BUTH05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH05.Location = New System.Drawing.Point(345, 11)
        Me.BUTH05.Name = "BUTH05"
        Me.BUTH05.Size = New System.Drawing.Size(195, 36)
        Me.BUTH05.TabIndex = 14
        Me.BUTH05.Text = "JAHRESABSCHLUSS"
        Me.BUTH05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH05.UseVisualStyleBackColor = False
        '
        'LBLH04
        '
        Me.LBLH04.AutoSize = True
        Me.LBLH04.BackColor = System.Drawing.Color.Transparent
        Me.LBLH04.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH04.ForeColor = System.Drawing.Color.FromArgb(87, 87, 87)
        Me.LBLH04.Location = New System.Drawing.Point(545, 18)
        Me.LBLH04.Name = "LBLH04"
        Me.LBLH04.Text = "|"
        '
        'BUTH04
        '
        Me.BUTH04.BackColor = System.Drawing.Color.Transparent
        Me.BUTH04.FlatAppearance.BorderSize = 0
        Me.BUTH04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH04.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH04.ForeColor = System.Drawing.Color.White
        Me.BUTH04.Image = My.Resources.Resources.buchen_24px
        Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH04.Location = New System.Drawing.Point(565, 11)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(110, 36)
        Me.BUTH04.TabIndex = 13
        Me.BUTH04.Text = "BUCHEN"
        Me.BUTH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH04.UseVisualStyleBackColor = False
        '
        'LBLH03
        '
        Me.LBLH03.AutoSize = True
        Me.LBLH03.BackColor = System.Drawing.Color.Transparent
        Me.LBLH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH03.ForeColor = System.Drawing.Color.FromArgb(87, 87, 87)
        Me.LBLH03.Location = New System.Drawing.Point(675, 18)
        Me.LBLH03.Name = "LBLH03"
        Me.LBLH03.Text = "|"
        '
        'BUTH03
        '
        Me.BUTH03.BackColor = System.Drawing.Color.Transparent
        Me.BUTH03.FlatAppearance.BorderSize = 0
        Me.BUTH03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH03.ForeColor = System.Drawing.Color.White
        Me.BUTH03.Image = My.Resources.Resources.Drucken_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(695, 11)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(135, 36)
        Me.BUTH03.TabIndex = 12
        Me.BUTH03.Text = "AUSWERTEN"
        Me.BUTH03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH03.UseVisualStyleBackColor = False
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(87, 87, 87)
        Me.LBLH01.Location = New System.Drawing.Point(830, 18)
        Me.LBLH01.Name = "LBLH01"
        Me.LBLH01.Text = "|"
        '
        'BUTH01
        '
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH01.ForeColor = System.Drawing.Color.White
        Me.BUTH01.Image = My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(850, 11)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(130, 36)
        Me.BUTH01.TabIndex = 11
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(19, 84, 146)
        Me.Panel2.Controls.Add(Me.BUTMAIL)
        Me.Panel2.Controls.Add(Me.BUTHELP)
        Me.Panel2.Controls.Add(Me.LBLHELP)
        Me.Panel2.Controls.Add(Me.LBLMAIL)
        Me.Panel2.Controls.Add(Me.LBLFON)
        Me.Panel2.Controls.Add(Me.PICFON)
        Me.Panel2.Location = New System.Drawing.Point(0, 560)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 40)
        Me.Panel2.TabIndex = 30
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
        Me.LBLHELP.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LBLHELP.ForeColor = System.Drawing.Color.White
        Me.LBLHELP.Location = New System.Drawing.Point(576, 12)
        Me.LBLHELP.Name = "LBLHELP"
        Me.LBLHELP.TabIndex = 5
        Me.LBLHELP.Text = "Hilfe / Fernwartung"
        '
        'LBLMAIL
        '
        Me.LBLMAIL.AutoSize = True
        Me.LBLMAIL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LBLMAIL.ForeColor = System.Drawing.Color.White
        Me.LBLMAIL.Location = New System.Drawing.Point(316, 12)
        Me.LBLMAIL.Name = "LBLMAIL"
        Me.LBLMAIL.TabIndex = 3
        Me.LBLMAIL.Text = "service@support.example"
        '
        'LBLFON
        '
        Me.LBLFON.AutoSize = True
        Me.LBLFON.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LBLFON.ForeColor = System.Drawing.Color.White
        Me.LBLFON.Location = New System.Drawing.Point(106, 12)
        Me.LBLFON.Name = "LBLFON"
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
        'lblJAHR
        '
        Me.lblJAHR.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblJAHR.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblJAHR.Location = New System.Drawing.Point(60, 150)
        Me.lblJAHR.Name = "lblJAHR"
        Me.lblJAHR.Size = New System.Drawing.Size(165, 21)
        Me.lblJAHR.Text = "Jahr:"
        Me.lblJAHR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxJAHR
        '
        Me.cbxJAHR.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxJAHR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.cbxJAHR.Location = New System.Drawing.Point(230, 148)
        Me.cbxJAHR.Name = "cbxJAHR"
        Me.cbxJAHR.Size = New System.Drawing.Size(98, 26)
        Me.cbxJAHR.TabIndex = 1
        '
        'lblMONAT
        '
        Me.lblMONAT.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblMONAT.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblMONAT.Location = New System.Drawing.Point(60, 182)
        Me.lblMONAT.Name = "lblMONAT"
        Me.lblMONAT.Size = New System.Drawing.Size(165, 21)
        Me.lblMONAT.Text = "Monat:"
        Me.lblMONAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxMONAT
        '
        Me.cbxMONAT.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxMONAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.cbxMONAT.Location = New System.Drawing.Point(230, 180)
        Me.cbxMONAT.Name = "cbxMONAT"
        Me.cbxMONAT.Size = New System.Drawing.Size(98, 26)
        Me.cbxMONAT.TabIndex = 2
        '
        'lblVONABTL
        '
        Me.lblVONABTL.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblVONABTL.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblVONABTL.Location = New System.Drawing.Point(60, 214)
        Me.lblVONABTL.Name = "lblVONABTL"
        Me.lblVONABTL.Size = New System.Drawing.Size(165, 21)
        Me.lblVONABTL.Text = "von Abteilung:"
        Me.lblVONABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxVONABTL
        '
        Me.cbxVONABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.cbxVONABTL.Location = New System.Drawing.Point(230, 212)
        Me.cbxVONABTL.Name = "cbxVONABTL"
        Me.cbxVONABTL.Size = New System.Drawing.Size(300, 26)
        Me.cbxVONABTL.TabIndex = 3
        '
        'lblBISABTL
        '
        Me.lblBISABTL.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBISABTL.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblBISABTL.Location = New System.Drawing.Point(60, 246)
        Me.lblBISABTL.Name = "lblBISABTL"
        Me.lblBISABTL.Size = New System.Drawing.Size(165, 21)
        Me.lblBISABTL.Text = "bis Abteilung:"
        Me.lblBISABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxBISABTL
        '
        Me.cbxBISABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.cbxBISABTL.Location = New System.Drawing.Point(230, 244)
        Me.cbxBISABTL.Name = "cbxBISABTL"
        Me.cbxBISABTL.Size = New System.Drawing.Size(300, 26)
        Me.cbxBISABTL.TabIndex = 4
        '
        'lblVONPN
        '
        Me.lblVONPN.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblVONPN.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblVONPN.Location = New System.Drawing.Point(60, 278)
        Me.lblVONPN.Name = "lblVONPN"
        Me.lblVONPN.Size = New System.Drawing.Size(165, 21)
        Me.lblVONPN.Text = "von Personalnr.:"
        Me.lblVONPN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxVONPN
        '
        Me.cbxVONPN.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.cbxVONPN.Location = New System.Drawing.Point(230, 276)
        Me.cbxVONPN.Name = "cbxVONPN"
        Me.cbxVONPN.Size = New System.Drawing.Size(300, 26)
        Me.cbxVONPN.TabIndex = 5
        '
        'lblBISPN
        '
        Me.lblBISPN.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBISPN.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblBISPN.Location = New System.Drawing.Point(60, 310)
        Me.lblBISPN.Name = "lblBISPN"
        Me.lblBISPN.Size = New System.Drawing.Size(165, 21)
        Me.lblBISPN.Text = "bis Personalnr.:"
        Me.lblBISPN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxBISPN
        '
        Me.cbxBISPN.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.cbxBISPN.Location = New System.Drawing.Point(230, 308)
        Me.cbxBISPN.Name = "cbxBISPN"
        Me.cbxBISPN.Size = New System.Drawing.Size(300, 26)
        Me.cbxBISPN.TabIndex = 6
        '
        'gbxSORT
        '
        Me.gbxSORT.Controls.Add(Me.rbt1)
        Me.gbxSORT.Controls.Add(Me.rbt2)
        Me.gbxSORT.Controls.Add(Me.rbt3)
        Me.gbxSORT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.gbxSORT.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.gbxSORT.Location = New System.Drawing.Point(580, 142)
        Me.gbxSORT.Name = "gbxSORT"
        Me.gbxSORT.Size = New System.Drawing.Size(330, 105)
        Me.gbxSORT.TabIndex = 7
        Me.gbxSORT.TabStop = False
        Me.gbxSORT.Text = "Bitte Sortierung auswählen"
        '
        'rbt1
        '
        Me.rbt1.AutoSize = True
        Me.rbt1.Checked = True
        Me.rbt1.Location = New System.Drawing.Point(20, 22)
        Me.rbt1.Name = "rbt1"
        Me.rbt1.TabIndex = 0
        Me.rbt1.Text = "sortiert nach Personalnummer"
        Me.rbt1.UseVisualStyleBackColor = True
        '
        'rbt2
        '
        Me.rbt2.AutoSize = True
        Me.rbt2.Location = New System.Drawing.Point(20, 47)
        Me.rbt2.Name = "rbt2"
        Me.rbt2.TabIndex = 1
        Me.rbt2.Text = "sortiert nach Abteilung"
        Me.rbt2.UseVisualStyleBackColor = True
        '
        'rbt3
        '
        Me.rbt3.AutoSize = True
        Me.rbt3.Location = New System.Drawing.Point(20, 72)
        Me.rbt3.Name = "rbt3"
        Me.rbt3.TabIndex = 2
        Me.rbt3.Text = "ohne Sortierung"
        Me.rbt3.UseVisualStyleBackColor = True
        '
        'cbxDATEV
        '
        Me.cbxDATEV.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.cbxDATEV.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.cbxDATEV.Location = New System.Drawing.Point(580, 260)
        Me.cbxDATEV.Name = "cbxDATEV"
        Me.cbxDATEV.Size = New System.Drawing.Size(360, 22)
        Me.cbxDATEV.TabIndex = 8
        Me.cbxDATEV.Text = "DATEV-Export beim Buchen des Monatsabschlusses"
        Me.cbxDATEV.UseVisualStyleBackColor = True
        '
        'chkDEV
        '
        Me.chkDEV.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.chkDEV.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.chkDEV.Location = New System.Drawing.Point(580, 290)
        Me.chkDEV.Name = "chkDEV"
        Me.chkDEV.Size = New System.Drawing.Size(360, 22)
        Me.chkDEV.TabIndex = 9
        Me.chkDEV.Text = "Bericht in Entwurfsansicht zeigen"
        Me.chkDEV.UseVisualStyleBackColor = True
        Me.chkDEV.Visible = False
        '
        'lblMOAB
        '
        Me.lblMOAB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMOAB.ForeColor = System.Drawing.Color.Red
        Me.lblMOAB.Location = New System.Drawing.Point(580, 320)
        Me.lblMOAB.Name = "lblMOAB"
        Me.lblMOAB.Size = New System.Drawing.Size(330, 22)
        Me.lblMOAB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'prb01
        '
        Me.prb01.Location = New System.Drawing.Point(60, 370)
        Me.prb01.Name = "prb01"
        Me.prb01.Size = New System.Drawing.Size(850, 5)
        '
        'prb02
        '
        Me.prb02.Location = New System.Drawing.Point(60, 382)
        Me.prb02.Name = "prb02"
        Me.prb02.Size = New System.Drawing.Size(850, 5)
        '
        'lblSTAT
        '
        Me.lblSTAT.Font = New System.Drawing.Font("Trebuchet MS", 8.25!)
        Me.lblSTAT.ForeColor = System.Drawing.Color.Gray
        Me.lblSTAT.Location = New System.Drawing.Point(60, 395)
        Me.lblSTAT.Name = "lblSTAT"
        Me.lblSTAT.Size = New System.Drawing.Size(850, 18)
        Me.lblSTAT.Text = ""
        Me.lblSTAT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(60, 418)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(850, 18)
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSTATUS
        '
        Me.lblSTATUS.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSTATUS.ForeColor = System.Drawing.Color.Green
        Me.lblSTATUS.Location = New System.Drawing.Point(60, 445)
        Me.lblSTATUS.Name = "lblSTATUS"
        Me.lblSTATUS.Size = New System.Drawing.Size(850, 18)
        Me.lblSTATUS.Text = "Verarbeitung abgeschlossen!"
        Me.lblSTATUS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSTATUS.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'frm40400_Monatsabschluss
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.lblSTATUS)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSTAT)
        Me.Controls.Add(Me.prb02)
        Me.Controls.Add(Me.prb01)
        Me.Controls.Add(Me.lblMOAB)
        Me.Controls.Add(Me.chkDEV)
        Me.Controls.Add(Me.cbxDATEV)
        Me.Controls.Add(Me.gbxSORT)
        Me.Controls.Add(Me.cbxBISPN)
        Me.Controls.Add(Me.lblBISPN)
        Me.Controls.Add(Me.cbxVONPN)
        Me.Controls.Add(Me.lblVONPN)
        Me.Controls.Add(Me.cbxBISABTL)
        Me.Controls.Add(Me.lblBISABTL)
        Me.Controls.Add(Me.cbxVONABTL)
        Me.Controls.Add(Me.lblVONABTL)
        Me.Controls.Add(Me.cbxMONAT)
        Me.Controls.Add(Me.lblMONAT)
        Me.Controls.Add(Me.cbxJAHR)
        Me.Controls.Add(Me.lblJAHR)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Name = "frm40400_Monatsabschluss"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "QUISY Time - Monatsabschluss"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbxSORT.ResumeLayout(False)
        Me.gbxSORT.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ' Die übrigen Steuerelemente sind in den Code-Teilen deklariert (.vb, .3.vb, .4.vb, .5.vb).
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents lblJAHR As System.Windows.Forms.Label
    Friend WithEvents lblMONAT As System.Windows.Forms.Label
    Friend WithEvents lblVONABTL As System.Windows.Forms.Label
    Friend WithEvents lblBISABTL As System.Windows.Forms.Label
    Friend WithEvents lblVONPN As System.Windows.Forms.Label
    Friend WithEvents lblBISPN As System.Windows.Forms.Label
    Friend WithEvents gbxSORT As System.Windows.Forms.GroupBox
    Friend WithEvents prb02 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
