<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm20150_Kostenstelle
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20150_Kostenstelle))
		Me.chkDEV = New System.Windows.Forms.CheckBox()
		Me.dgv01 = New System.Windows.Forms.DataGridView()
		Me.txtKSBEZ = New System.Windows.Forms.TextBox()
		Me.lbl02 = New System.Windows.Forms.Label()
		Me.lbl01 = New System.Windows.Forms.Label()
		Me.txtKSNR = New System.Windows.Forms.TextBox()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.BUTMAIL = New System.Windows.Forms.Button()
		Me.BUTHELP = New System.Windows.Forms.Button()
		Me.lblFON = New System.Windows.Forms.Label()
		Me.lblMAIL = New System.Windows.Forms.Label()
		Me.lblHELP = New System.Windows.Forms.Label()
		Me.PictureBox2 = New System.Windows.Forms.PictureBox()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.LBLH00 = New System.Windows.Forms.Label()
		Me.LBLH01 = New System.Windows.Forms.Label()
		Me.lbl99 = New System.Windows.Forms.Label()
		Me.lbl98 = New System.Windows.Forms.Label()
		Me.LBLH02 = New System.Windows.Forms.Label()
		Me.LBLH03 = New System.Windows.Forms.Label()
		Me.BUTH04 = New System.Windows.Forms.Button()
		Me.BUTH03 = New System.Windows.Forms.Button()
		Me.BUTH02 = New System.Windows.Forms.Button()
		Me.BUTH01 = New System.Windows.Forms.Button()
		CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel2.SuspendLayout()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'chkDEV
		'
		Me.chkDEV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkDEV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDEV.ForeColor = System.Drawing.Color.LightSlateGray
		Me.chkDEV.Location = New System.Drawing.Point(513, 191)
		Me.chkDEV.Name = "chkDEV"
		Me.chkDEV.Size = New System.Drawing.Size(231, 20)
		Me.chkDEV.TabIndex = 35
		Me.chkDEV.Text = "Bericht in Entwurfsansicht zeigen:"
		Me.chkDEV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkDEV.UseVisualStyleBackColor = True
		Me.chkDEV.Visible = False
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
		Me.dgv01.Location = New System.Drawing.Point(265, 313)
		Me.dgv01.Name = "dgv01"
		Me.dgv01.ReadOnly = True
		Me.dgv01.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.dgv01.Size = New System.Drawing.Size(688, 251)
		Me.dgv01.TabIndex = 32
		Me.dgv01.TabStop = False
		'
		'txtKSBEZ
		'
		Me.txtKSBEZ.BackColor = System.Drawing.Color.AliceBlue
		Me.txtKSBEZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtKSBEZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
		Me.txtKSBEZ.Location = New System.Drawing.Point(265, 256)
		Me.txtKSBEZ.Name = "txtKSBEZ"
		Me.txtKSBEZ.Size = New System.Drawing.Size(479, 23)
		Me.txtKSBEZ.TabIndex = 31
		'
		'lbl02
		'
		Me.lbl02.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lbl02.Location = New System.Drawing.Point(118, 256)
		Me.lbl02.Name = "lbl02"
		Me.lbl02.Size = New System.Drawing.Size(131, 21)
		Me.lbl02.TabIndex = 30
		Me.lbl02.Text = "Bezeichnung:"
		Me.lbl02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lbl01
		'
		Me.lbl01.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lbl01.Location = New System.Drawing.Point(118, 217)
		Me.lbl01.Name = "lbl01"
		Me.lbl01.Size = New System.Drawing.Size(131, 21)
		Me.lbl01.TabIndex = 29
		Me.lbl01.Text = "Kostenstelle:"
		Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtKSNR
		'
		Me.txtKSNR.BackColor = System.Drawing.Color.AliceBlue
		Me.txtKSNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtKSNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
		Me.txtKSNR.Location = New System.Drawing.Point(265, 217)
		Me.txtKSNR.MaximumSize = New System.Drawing.Size(110, 24)
		Me.txtKSNR.MinimumSize = New System.Drawing.Size(110, 24)
		Me.txtKSNR.Name = "txtKSNR"
		Me.txtKSNR.Size = New System.Drawing.Size(110, 24)
		Me.txtKSNR.TabIndex = 28
		'
		'Timer1
		'
		Me.Timer1.Interval = 2000
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
		Me.Panel2.Controls.Add(Me.BUTMAIL)
		Me.Panel2.Controls.Add(Me.BUTHELP)
		Me.Panel2.Controls.Add(Me.lblFON)
		Me.Panel2.Controls.Add(Me.lblMAIL)
		Me.Panel2.Controls.Add(Me.lblHELP)
		Me.Panel2.Controls.Add(Me.PictureBox2)
		Me.Panel2.Location = New System.Drawing.Point(58, 623)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(1125, 40)
		Me.Panel2.TabIndex = 40
		'
		'BUTMAIL
		'
		Me.BUTMAIL.FlatAppearance.BorderSize = 0
		Me.BUTMAIL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BUTMAIL.Image = Global.QSTIME10.My.Resources.Resources.E_Mail_24px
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
		Me.BUTHELP.Image = Global.QSTIME10.My.Resources.Resources.Hilfe_24px
		Me.BUTHELP.Location = New System.Drawing.Point(538, 3)
		Me.BUTHELP.Name = "BUTHELP"
		Me.BUTHELP.Size = New System.Drawing.Size(33, 31)
		Me.BUTHELP.TabIndex = 6
		Me.BUTHELP.UseVisualStyleBackColor = False
		'
		'lblFON
		'
		Me.lblFON.AutoSize = True
		Me.lblFON.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFON.ForeColor = System.Drawing.Color.White
		Me.lblFON.Location = New System.Drawing.Point(576, 12)
		Me.lblFON.Name = "lblFON"
		Me.lblFON.Size = New System.Drawing.Size(151, 16)
		Me.lblFON.TabIndex = 5
		Me.lblFON.Text = "Hilfe / Fernwartung"
		'
		'lblMAIL
		'
		Me.lblMAIL.AutoSize = True
		Me.lblMAIL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMAIL.ForeColor = System.Drawing.Color.White
		Me.lblMAIL.Location = New System.Drawing.Point(316, 12)
		Me.lblMAIL.Name = "lblMAIL"
		Me.lblMAIL.Size = New System.Drawing.Size(169, 16)
		Me.lblMAIL.TabIndex = 3
		Me.lblMAIL.Text = "service@support.example"
		'
		'lblHELP
		'
		Me.lblHELP.AutoSize = True
		Me.lblHELP.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHELP.ForeColor = System.Drawing.Color.White
		Me.lblHELP.Location = New System.Drawing.Point(106, 12)
		Me.lblHELP.Name = "lblHELP"
		Me.lblHELP.Size = New System.Drawing.Size(128, 16)
		Me.lblHELP.TabIndex = 1
		Me.lblHELP.Text = "01234 56 789 00"
		'
		'PictureBox2
		'
		Me.PictureBox2.Image = Global.QSTIME10.My.Resources.Resources.Telefon_24px
		Me.PictureBox2.Location = New System.Drawing.Point(66, 9)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(33, 27)
		Me.PictureBox2.TabIndex = 0
		Me.PictureBox2.TabStop = False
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
		Me.Panel1.Controls.Add(Me.LBLH03)
		Me.Panel1.Controls.Add(Me.BUTH04)
		Me.Panel1.Controls.Add(Me.BUTH03)
		Me.Panel1.Controls.Add(Me.BUTH02)
		Me.Panel1.Controls.Add(Me.BUTH01)
		Me.Panel1.Location = New System.Drawing.Point(28, 76)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(1310, 62)
		Me.Panel1.TabIndex = 39
		'
		'PictureBox1
		'
		Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox1.Image = Global.QSTIME10.My.Resources.Resources.Kostenstelle_50px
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
		Me.LBLH00.Size = New System.Drawing.Size(229, 22)
		Me.LBLH00.TabIndex = 21
		Me.LBLH00.Text = "KOSTENSTELLEN VERWALTEN"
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
		Me.LBLH02.Location = New System.Drawing.Point(1016, 22)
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
		Me.LBLH03.Location = New System.Drawing.Point(868, 22)
		Me.LBLH03.Name = "LBLH03"
		Me.LBLH03.Size = New System.Drawing.Size(19, 22)
		Me.LBLH03.TabIndex = 18
		Me.LBLH03.Text = "|"
		'
		'BUTH04
		'
		Me.BUTH04.BackColor = System.Drawing.Color.Transparent
		Me.BUTH04.FlatAppearance.BorderSize = 0
		Me.BUTH04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BUTH04.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BUTH04.ForeColor = System.Drawing.Color.White
		Me.BUTH04.Image = Global.QSTIME10.My.Resources.Resources.Drucken_24px
		Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.BUTH04.Location = New System.Drawing.Point(735, 18)
		Me.BUTH04.Name = "BUTH04"
		Me.BUTH04.Size = New System.Drawing.Size(127, 36)
		Me.BUTH04.TabIndex = 15
		Me.BUTH04.Text = "DRUCKEN"
		Me.BUTH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BUTH04.UseVisualStyleBackColor = False
		'
		'BUTH03
		'
		Me.BUTH03.BackColor = System.Drawing.Color.Transparent
		Me.BUTH03.FlatAppearance.BorderSize = 0
		Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BUTH03.ForeColor = System.Drawing.Color.White
		Me.BUTH03.Image = Global.QSTIME10.My.Resources.Resources.loeschen_24px
		Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.BUTH03.Location = New System.Drawing.Point(893, 19)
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
		Me.BUTH02.Image = Global.QSTIME10.My.Resources.Resources.speichern_24px
		Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.BUTH02.Location = New System.Drawing.Point(1033, 19)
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
		Me.BUTH01.Image = Global.QSTIME10.My.Resources.Resources.Aufklapppfeil_inaktiv_15px
		Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.BUTH01.Location = New System.Drawing.Point(1198, 19)
		Me.BUTH01.Name = "BUTH01"
		Me.BUTH01.Size = New System.Drawing.Size(109, 35)
		Me.BUTH01.TabIndex = 11
		Me.BUTH01.Text = "ZURÜCK"
		Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BUTH01.UseVisualStyleBackColor = False
		'
		'frm20150_Kostenstelle
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(1376, 727)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.chkDEV)
		Me.Controls.Add(Me.dgv01)
		Me.Controls.Add(Me.txtKSBEZ)
		Me.Controls.Add(Me.lbl02)
		Me.Controls.Add(Me.lbl01)
		Me.Controls.Add(Me.txtKSNR)
		Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frm20150_Kostenstelle"
		Me.Text = "NORDEVIK Time - Kostenstellen verwalten"
		CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents chkDEV As System.Windows.Forms.CheckBox
	Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
	Friend WithEvents txtKSBEZ As System.Windows.Forms.TextBox
	Friend WithEvents lbl02 As System.Windows.Forms.Label
	Friend WithEvents lbl01 As System.Windows.Forms.Label
	Friend WithEvents txtKSNR As System.Windows.Forms.TextBox
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents BUTMAIL As System.Windows.Forms.Button
	Friend WithEvents BUTHELP As System.Windows.Forms.Button
	Friend WithEvents lblFON As System.Windows.Forms.Label
	Friend WithEvents lblMAIL As System.Windows.Forms.Label
	Friend WithEvents lblHELP As System.Windows.Forms.Label
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents LBLH00 As System.Windows.Forms.Label
	Friend WithEvents LBLH01 As System.Windows.Forms.Label
	Friend WithEvents lbl99 As System.Windows.Forms.Label
	Friend WithEvents lbl98 As System.Windows.Forms.Label
	Friend WithEvents LBLH02 As System.Windows.Forms.Label
	Friend WithEvents LBLH03 As System.Windows.Forms.Label
	Friend WithEvents BUTH04 As System.Windows.Forms.Button
	Friend WithEvents BUTH03 As System.Windows.Forms.Button
	Friend WithEvents BUTH02 As System.Windows.Forms.Button
	Friend WithEvents BUTH01 As System.Windows.Forms.Button
End Class
