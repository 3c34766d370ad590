<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm30115_PEP_Woche_Verwalten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm30115_PEP_Woche_Verwalten))
        Me.txtNAME = New System.Windows.Forms.TextBox()
        Me.dgvEP = New System.Windows.Forms.DataGridView()
        Me.lblDATUM = New System.Windows.Forms.Label()
        Me.lblARBANF = New System.Windows.Forms.Label()
        Me.lblARBEND = New System.Windows.Forms.Label()
        Me.lblBEMERK = New System.Windows.Forms.Label()
        Me.txtBEMERK = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BUTH06 = New System.Windows.Forms.Button()
        Me.BUTH05 = New System.Windows.Forms.Button()
        Me.BUTH04 = New System.Windows.Forms.Button()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.cbxVONUHR = New System.Windows.Forms.ComboBox()
        Me.cbxBISUHR = New System.Windows.Forms.ComboBox()
        Me.lblTXVONUHR = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl98 = New System.Windows.Forms.Label()
        Me.lbl99 = New System.Windows.Forms.Label()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.TXTDATUM = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH05 = New System.Windows.Forms.Label()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.LBLH02 = New System.Windows.Forms.Label()
        Me.LBLH03 = New System.Windows.Forms.Label()
        Me.LBLH04 = New System.Windows.Forms.Label()
        Me.txtPNBEMERK = New System.Windows.Forms.TextBox()
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.prb01 = New System.Windows.Forms.ProgressBar()
        Me.LBLPLAN = New System.Windows.Forms.Label()
        Me.TXTPLAN = New System.Windows.Forms.TextBox()
        Me.lblZKSALDO = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMAXAZ = New System.Windows.Forms.TextBox()
        Me.chkEIGABTL = New System.Windows.Forms.CheckBox()
        CType(Me.dgvEP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNAME
        '
        Me.txtNAME.BackColor = System.Drawing.Color.AliceBlue
        Me.txtNAME.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNAME.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNAME.Location = New System.Drawing.Point(12, 96)
        Me.txtNAME.Name = "txtNAME"
        Me.txtNAME.Size = New System.Drawing.Size(829, 18)
        Me.txtNAME.TabIndex = 25
        Me.txtNAME.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvEP
        '
        Me.dgvEP.AllowUserToAddRows = False
        Me.dgvEP.AllowUserToDeleteRows = False
        Me.dgvEP.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgvEP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEP.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgvEP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgvEP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEP.Location = New System.Drawing.Point(850, 96)
        Me.dgvEP.Name = "dgvEP"
        Me.dgvEP.ReadOnly = True
        Me.dgvEP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvEP.Size = New System.Drawing.Size(435, 251)
        Me.dgvEP.TabIndex = 26
        Me.dgvEP.TabStop = False
        '
        'lblDATUM
        '
        Me.lblDATUM.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDATUM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDATUM.Location = New System.Drawing.Point(12, 186)
        Me.lblDATUM.Name = "lblDATUM"
        Me.lblDATUM.Size = New System.Drawing.Size(167, 21)
        Me.lblDATUM.TabIndex = 30
        Me.lblDATUM.Text = "Bitte Datum auswählen:"
        Me.lblDATUM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblARBANF
        '
        Me.lblARBANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblARBANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblARBANF.Location = New System.Drawing.Point(12, 217)
        Me.lblARBANF.Name = "lblARBANF"
        Me.lblARBANF.Size = New System.Drawing.Size(164, 21)
        Me.lblARBANF.TabIndex = 76
        Me.lblARBANF.Text = "Beginn Arbeitszeit:"
        Me.lblARBANF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblARBEND
        '
        Me.lblARBEND.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblARBEND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblARBEND.Location = New System.Drawing.Point(12, 245)
        Me.lblARBEND.Name = "lblARBEND"
        Me.lblARBEND.Size = New System.Drawing.Size(164, 21)
        Me.lblARBEND.TabIndex = 77
        Me.lblARBEND.Text = "Ende Arbeitszeit:"
        Me.lblARBEND.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBEMERK
        '
        Me.lblBEMERK.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBEMERK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBEMERK.Location = New System.Drawing.Point(12, 274)
        Me.lblBEMERK.Name = "lblBEMERK"
        Me.lblBEMERK.Size = New System.Drawing.Size(164, 21)
        Me.lblBEMERK.TabIndex = 79
        Me.lblBEMERK.Text = "Bemerkung:"
        Me.lblBEMERK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBEMERK
        '
        Me.txtBEMERK.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBEMERK.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBEMERK.Location = New System.Drawing.Point(182, 275)
        Me.txtBEMERK.Name = "txtBEMERK"
        Me.txtBEMERK.Size = New System.Drawing.Size(324, 23)
        Me.txtBEMERK.TabIndex = 80
        '
        'BUTH06
        '
        Me.BUTH06.BackColor = System.Drawing.Color.Transparent
        Me.BUTH06.FlatAppearance.BorderSize = 0
        Me.BUTH06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH06.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH06.ForeColor = System.Drawing.Color.White
        Me.BUTH06.Image = My.Resources.Resources.Neu_inaktiv_24px
        Me.BUTH06.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH06.Location = New System.Drawing.Point(428, 14)
        Me.BUTH06.Name = "BUTH06"
        Me.BUTH06.Size = New System.Drawing.Size(120, 35)
        Me.BUTH06.TabIndex = 25
        Me.BUTH06.Text = "MONAT"
        Me.BUTH06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH06, "Einsatzen auf den ganzen Monat duplizieren")
        Me.BUTH06.UseVisualStyleBackColor = False
        '
        'BUTH05
        '
        Me.BUTH05.BackColor = System.Drawing.Color.Transparent
        Me.BUTH05.FlatAppearance.BorderSize = 0
        Me.BUTH05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH05.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH05.ForeColor = System.Drawing.Color.White
        Me.BUTH05.Image = My.Resources.Resources.Neu_inaktiv_24px
        Me.BUTH05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH05.Location = New System.Drawing.Point(566, 14)
        Me.BUTH05.Name = "BUTH05"
        Me.BUTH05.Size = New System.Drawing.Size(110, 35)
        Me.BUTH05.TabIndex = 15
        Me.BUTH05.Text = "MO-FR"
        Me.BUTH05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH05, "Einatzzeiten auf die ganze Woche duplizieren")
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
        Me.BUTH04.Image = My.Resources.Resources.Vorschau_24px
        Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH04.Location = New System.Drawing.Point(707, 14)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(121, 35)
        Me.BUTH04.TabIndex = 14
        Me.BUTH04.Text = "SUCHEN"
        Me.BUTH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH04, "Personalnummer suchen")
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
        Me.BUTH03.Image = My.Resources.Resources.loeschen_24px1
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(859, 14)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(117, 35)
        Me.BUTH03.TabIndex = 13
        Me.BUTH03.Text = "LÖSCHEN"
        Me.BUTH03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH03, "Ausgewählte Einsatzzeit löschen")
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
        Me.BUTH02.Location = New System.Drawing.Point(999, 14)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(134, 35)
        Me.BUTH02.TabIndex = 12
        Me.BUTH02.Text = "SPEICHERN"
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH02, "Einsatzzeit speichern")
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
        Me.BUTH01.Location = New System.Drawing.Point(1164, 14)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 35)
        Me.BUTH01.TabIndex = 11
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH01, "Formular schließen")
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'cbxVONUHR
        '
        Me.cbxVONUHR.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxVONUHR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxVONUHR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxVONUHR.FormattingEnabled = True
        Me.cbxVONUHR.Location = New System.Drawing.Point(182, 215)
        Me.cbxVONUHR.Name = "cbxVONUHR"
        Me.cbxVONUHR.Size = New System.Drawing.Size(62, 26)
        Me.cbxVONUHR.TabIndex = 83
        '
        'cbxBISUHR
        '
        Me.cbxBISUHR.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxBISUHR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxBISUHR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxBISUHR.FormattingEnabled = True
        Me.cbxBISUHR.Location = New System.Drawing.Point(182, 243)
        Me.cbxBISUHR.Name = "cbxBISUHR"
        Me.cbxBISUHR.Size = New System.Drawing.Size(62, 26)
        Me.cbxBISUHR.TabIndex = 84
        '
        'lblTXVONUHR
        '
        Me.lblTXVONUHR.AutoSize = True
        Me.lblTXVONUHR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXVONUHR.ForeColor = System.Drawing.Color.Gray
        Me.lblTXVONUHR.Location = New System.Drawing.Point(246, 219)
        Me.lblTXVONUHR.Name = "lblTXVONUHR"
        Me.lblTXVONUHR.Size = New System.Drawing.Size(28, 18)
        Me.lblTXVONUHR.TabIndex = 85
        Me.lblTXVONUHR.Text = "Uhr"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(246, 246)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 18)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Uhr"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'lbl98
        '
        Me.lbl98.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl98.ForeColor = System.Drawing.Color.Red
        Me.lbl98.Location = New System.Drawing.Point(488, 80)
        Me.lbl98.Name = "lbl98"
        Me.lbl98.Size = New System.Drawing.Size(353, 13)
        Me.lbl98.TabIndex = 88
        Me.lbl98.Text = "Der Datensatz wurde gelöscht."
        Me.lbl98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl98.Visible = False
        '
        'lbl99
        '
        Me.lbl99.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl99.ForeColor = System.Drawing.Color.Red
        Me.lbl99.Location = New System.Drawing.Point(584, 70)
        Me.lbl99.Name = "lbl99"
        Me.lbl99.Size = New System.Drawing.Size(257, 19)
        Me.lbl99.TabIndex = 87
        Me.lbl99.Text = "Der Datensatz wurde gespeichert."
        Me.lbl99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl99.Visible = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.BackColor = System.Drawing.Color.AliceBlue
        Me.MonthCalendar1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthCalendar1.Location = New System.Drawing.Point(310, 193)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 89
        Me.MonthCalendar1.Visible = False
        '
        'TXTDATUM
        '
        Me.TXTDATUM.BackColor = System.Drawing.Color.AliceBlue
        Me.TXTDATUM.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTDATUM.Location = New System.Drawing.Point(182, 186)
        Me.TXTDATUM.Name = "TXTDATUM"
        Me.TXTDATUM.Size = New System.Drawing.Size(77, 23)
        Me.TXTDATUM.TabIndex = 90
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.BUTH06)
        Me.Panel1.Controls.Add(Me.LBLH05)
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
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1289, 55)
        Me.Panel1.TabIndex = 270
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Einsatzplanung_50px
        Me.PictureBox1.Location = New System.Drawing.Point(15, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(59, 63)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'LBLH05
        '
        Me.LBLH05.AutoSize = True
        Me.LBLH05.BackColor = System.Drawing.Color.Transparent
        Me.LBLH05.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH05.Location = New System.Drawing.Point(554, 17)
        Me.LBLH05.Name = "LBLH05"
        Me.LBLH05.Size = New System.Drawing.Size(19, 22)
        Me.LBLH05.TabIndex = 22
        Me.LBLH05.Text = "|"
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(111, 20)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Size = New System.Drawing.Size(217, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "EINSATZZEITEN VERWALTEN"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(1148, 17)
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
        Me.LBLH02.Location = New System.Drawing.Point(982, 17)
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
        Me.LBLH03.Location = New System.Drawing.Point(834, 17)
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
        Me.LBLH04.Location = New System.Drawing.Point(682, 17)
        Me.LBLH04.Name = "LBLH04"
        Me.LBLH04.Size = New System.Drawing.Size(19, 22)
        Me.LBLH04.TabIndex = 17
        Me.LBLH04.Text = "|"
        '
        'txtPNBEMERK
        '
        Me.txtPNBEMERK.BackColor = System.Drawing.Color.AliceBlue
        Me.txtPNBEMERK.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPNBEMERK.Location = New System.Drawing.Point(12, 124)
        Me.txtPNBEMERK.Multiline = True
        Me.txtPNBEMERK.Name = "txtPNBEMERK"
        Me.txtPNBEMERK.Size = New System.Drawing.Size(829, 49)
        Me.txtPNBEMERK.TabIndex = 271
        Me.txtPNBEMERK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgv01
        '
        Me.dgv01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv01.Location = New System.Drawing.Point(15, 388)
        Me.dgv01.Name = "dgv01"
        Me.dgv01.Size = New System.Drawing.Size(1270, 232)
        Me.dgv01.TabIndex = 272
        '
        'prb01
        '
        Me.prb01.ForeColor = System.Drawing.Color.DarkOrange
        Me.prb01.Location = New System.Drawing.Point(15, 370)
        Me.prb01.Name = "prb01"
        Me.prb01.Size = New System.Drawing.Size(1267, 5)
        Me.prb01.TabIndex = 273
        '
        'LBLPLAN
        '
        Me.LBLPLAN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLPLAN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LBLPLAN.Location = New System.Drawing.Point(12, 306)
        Me.LBLPLAN.Name = "LBLPLAN"
        Me.LBLPLAN.Size = New System.Drawing.Size(164, 21)
        Me.LBLPLAN.TabIndex = 274
        Me.LBLPLAN.Text = "geplant:"
        Me.LBLPLAN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXTPLAN
        '
        Me.TXTPLAN.BackColor = System.Drawing.Color.AliceBlue
        Me.TXTPLAN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTPLAN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TXTPLAN.Location = New System.Drawing.Point(182, 307)
        Me.TXTPLAN.Name = "TXTPLAN"
        Me.TXTPLAN.Size = New System.Drawing.Size(60, 23)
        Me.TXTPLAN.TabIndex = 275
        Me.TXTPLAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblZKSALDO
        '
        Me.lblZKSALDO.BackColor = System.Drawing.Color.AliceBlue
        Me.lblZKSALDO.Location = New System.Drawing.Point(570, 180)
        Me.lblZKSALDO.Name = "lblZKSALDO"
        Me.lblZKSALDO.Size = New System.Drawing.Size(270, 21)
        Me.lblZKSALDO.TabIndex = 276
        Me.lblZKSALDO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 334)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 21)
        Me.Label2.TabIndex = 277
        Me.Label2.Text = "max. Arbeitszeit Monat:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMAXAZ
        '
        Me.txtMAXAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txtMAXAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMAXAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMAXAZ.Location = New System.Drawing.Point(182, 335)
        Me.txtMAXAZ.Name = "txtMAXAZ"
        Me.txtMAXAZ.Size = New System.Drawing.Size(60, 23)
        Me.txtMAXAZ.TabIndex = 278
        Me.txtMAXAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkEIGABTL
        '
        Me.chkEIGABTL.AutoSize = True
        Me.chkEIGABTL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEIGABTL.Location = New System.Drawing.Point(611, 329)
        Me.chkEIGABTL.Name = "chkEIGABTL"
        Me.chkEIGABTL.Size = New System.Drawing.Size(229, 17)
        Me.chkEIGABTL.TabIndex = 279
        Me.chkEIGABTL.Text = "Urlaubstage nur aus akt. Abteilung:"
        Me.chkEIGABTL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEIGABTL.UseVisualStyleBackColor = True
        '
        'frm30115_PEP_Woche_Verwalten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1300, 656)
        Me.Controls.Add(Me.chkEIGABTL)
        Me.Controls.Add(Me.txtMAXAZ)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblZKSALDO)
        Me.Controls.Add(Me.TXTPLAN)
        Me.Controls.Add(Me.LBLPLAN)
        Me.Controls.Add(Me.prb01)
        Me.Controls.Add(Me.dgv01)
        Me.Controls.Add(Me.txtPNBEMERK)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TXTDATUM)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.lbl98)
        Me.Controls.Add(Me.lbl99)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTXVONUHR)
        Me.Controls.Add(Me.cbxBISUHR)
        Me.Controls.Add(Me.cbxVONUHR)
        Me.Controls.Add(Me.txtBEMERK)
        Me.Controls.Add(Me.lblBEMERK)
        Me.Controls.Add(Me.lblARBEND)
        Me.Controls.Add(Me.lblARBANF)
        Me.Controls.Add(Me.lblDATUM)
        Me.Controls.Add(Me.dgvEP)
        Me.Controls.Add(Me.txtNAME)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm30115_PEP_Woche_Verwalten"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einsatzzeiten erfassen"
        CType(Me.dgvEP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNAME As System.Windows.Forms.TextBox
    Friend WithEvents dgvEP As System.Windows.Forms.DataGridView
    Friend WithEvents lblDATUM As System.Windows.Forms.Label
    Friend WithEvents lblARBANF As System.Windows.Forms.Label
    Friend WithEvents lblARBEND As System.Windows.Forms.Label
    Friend WithEvents lblBEMERK As System.Windows.Forms.Label
    Friend WithEvents txtBEMERK As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbxVONUHR As System.Windows.Forms.ComboBox
    Friend WithEvents cbxBISUHR As System.Windows.Forms.ComboBox
    Friend WithEvents lblTXVONUHR As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbl98 As System.Windows.Forms.Label
    Friend WithEvents lbl99 As System.Windows.Forms.Label
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents TXTDATUM As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BUTH06 As System.Windows.Forms.Button
    Friend WithEvents LBLH05 As System.Windows.Forms.Label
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
    Friend WithEvents txtPNBEMERK As System.Windows.Forms.TextBox
    Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
    Friend WithEvents prb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents LBLPLAN As System.Windows.Forms.Label
    Friend WithEvents TXTPLAN As System.Windows.Forms.TextBox
    Friend WithEvents lblZKSALDO As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMAXAZ As System.Windows.Forms.TextBox
    Friend WithEvents chkEIGABTL As System.Windows.Forms.CheckBox
End Class
