Partial Class frm20170_Personal
	Inherits System.Windows.Forms.Form

	'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20170_Personal))
        Me.txtNR = New System.Windows.Forms.TextBox()
        Me.lblNR = New System.Windows.Forms.Label()
        Me.chkAKTIV = New System.Windows.Forms.CheckBox()
        Me.lblANREDE = New System.Windows.Forms.Label()
        Me.txtTITEL = New System.Windows.Forms.TextBox()
        Me.lblTITEL = New System.Windows.Forms.Label()
        Me.txtNACH = New System.Windows.Forms.TextBox()
        Me.lblNACH = New System.Windows.Forms.Label()
        Me.txtVOR = New System.Windows.Forms.TextBox()
        Me.lblVOR = New System.Windows.Forms.Label()
        Me.txtZUSATZ = New System.Windows.Forms.TextBox()
        Me.lblZUSATZ = New System.Windows.Forms.Label()
        Me.txtSTRASSE = New System.Windows.Forms.TextBox()
        Me.lblSTRASSE = New System.Windows.Forms.Label()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.lblPLZORT = New System.Windows.Forms.Label()
        Me.txtORT = New System.Windows.Forms.TextBox()
        Me.txtLAND = New System.Windows.Forms.TextBox()
        Me.lblLAND = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.txtTELEFON = New System.Windows.Forms.TextBox()
        Me.lblTELEFON = New System.Windows.Forms.Label()
        Me.txtMOBIL = New System.Windows.Forms.TextBox()
        Me.lblMOBIL = New System.Windows.Forms.Label()
        Me.txtEMAIL = New System.Windows.Forms.TextBox()
        Me.lblEMAIL = New System.Windows.Forms.Label()
        Me.lblKST = New System.Windows.Forms.Label()
        Me.txtKST = New System.Windows.Forms.TextBox()
        Me.txtABTL = New System.Windows.Forms.TextBox()
        Me.lblABTL = New System.Windows.Forms.Label()
        Me.txtABTLTEL = New System.Windows.Forms.TextBox()
        Me.lblABTLTEL = New System.Windows.Forms.Label()
        Me.txtABTLPOS = New System.Windows.Forms.TextBox()
        Me.lblABTLPOS = New System.Windows.Forms.Label()
        Me.txtGEBORT = New System.Windows.Forms.TextBox()
        Me.lblGEBURT = New System.Windows.Forms.Label()
        Me.txtGEBURT = New System.Windows.Forms.MaskedTextBox()
        Me.txtGESCHLECHT = New System.Windows.Forms.TextBox()
        Me.lblGESCHLECHT = New System.Windows.Forms.Label()
        Me.lblNAT = New System.Windows.Forms.Label()
        Me.txtBEMERKUNG = New System.Windows.Forms.TextBox()
        Me.lblBEMERKUNG = New System.Windows.Forms.Label()
        Me.txtURLTAGE = New System.Windows.Forms.TextBox()
        Me.lblURLTAGE = New System.Windows.Forms.Label()
        Me.txtURLANF = New System.Windows.Forms.MaskedTextBox()
        Me.lblURLANF = New System.Windows.Forms.Label()
        Me.txtEIN1 = New System.Windows.Forms.MaskedTextBox()
        Me.lnbEIN1 = New System.Windows.Forms.Label()
        Me.txtAUS1 = New System.Windows.Forms.MaskedTextBox()
        Me.lblAUS1 = New System.Windows.Forms.Label()
        Me.txtAUS2 = New System.Windows.Forms.MaskedTextBox()
        Me.lblAUS2 = New System.Windows.Forms.Label()
        Me.txtEIN2 = New System.Windows.Forms.MaskedTextBox()
        Me.lblEIN2 = New System.Windows.Forms.Label()
        Me.txtAUS3 = New System.Windows.Forms.MaskedTextBox()
        Me.lblAUS3 = New System.Windows.Forms.Label()
        Me.txtEIN3 = New System.Windows.Forms.MaskedTextBox()
        Me.lblEIN3 = New System.Windows.Forms.Label()
        Me.lblZMNR = New System.Windows.Forms.Label()
        Me.txtZMTEXT = New System.Windows.Forms.TextBox()
        Me.lbl98 = New System.Windows.Forms.Label()
        Me.lbl99 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtNAT = New System.Windows.Forms.TextBox()
        Me.butBILD = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtPICPATH = New System.Windows.Forms.TextBox()
        Me.lblFARBE = New System.Windows.Forms.Label()
        Me.txtFARBE = New System.Windows.Forms.TextBox()
        Me.lblFONT_ANZ = New System.Windows.Forms.Label()
        Me.lblFONT = New System.Windows.Forms.Label()
        Me.txtFONT = New System.Windows.Forms.TextBox()
        Me.lblFARBE_ANZ = New System.Windows.Forms.Label()
        Me.lblRESTURL = New System.Windows.Forms.Label()
        Me.txtRESTURL = New System.Windows.Forms.TextBox()
        Me.lblMMAZ = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BUTH06 = New System.Windows.Forms.Button()
        Me.LBLH05 = New System.Windows.Forms.Label()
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BUTMAIL = New System.Windows.Forms.Button()
        Me.BUTHELP = New System.Windows.Forms.Button()
        Me.LBLHELP = New System.Windows.Forms.Label()
        Me.LBLMAIL = New System.Windows.Forms.Label()
        Me.LBLFON = New System.Windows.Forms.Label()
        Me.PICFON = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkHEIRAT = New System.Windows.Forms.CheckBox()
        Me.lblHAUSNR = New System.Windows.Forms.Label()
        Me.txtHAUSNR = New System.Windows.Forms.TextBox()
        Me.chkZKKTO = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtZKABDAT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.butHINW2 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.butHINW1 = New System.Windows.Forms.Button()
        Me.txtARBTAG = New System.Windows.Forms.TextBox()
        Me.butUEBAUS = New System.Windows.Forms.Button()
        Me.txtWOAZ = New System.Windows.Forms.MaskedTextBox()
        Me.lblZWURL = New System.Windows.Forms.Label()
        Me.txtZWURL = New System.Windows.Forms.MaskedTextBox()
        Me.txtMAXAZMO = New System.Windows.Forms.MaskedTextBox()
        Me.lblMAXAZMO = New System.Windows.Forms.Label()
        Me.butFONT = New System.Windows.Forms.Button()
        Me.butFARBE = New System.Windows.Forms.Button()
        Me.pbxBILD = New System.Windows.Forms.PictureBox()
        Me.chkFLEX = New System.Windows.Forms.CheckBox()
        Me.txtZKANF = New System.Windows.Forms.MaskedTextBox()
        Me.txtZKSALDO = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtANREDE = New System.Windows.Forms.TextBox()
        Me.butHERR = New System.Windows.Forms.Button()
        Me.butFRAU = New System.Windows.Forms.Button()
        Me.butKEINE = New System.Windows.Forms.Button()
        Me.txtKSNR = New System.Windows.Forms.TextBox()
        Me.butKST = New System.Windows.Forms.Button()
        Me.txtABNR = New System.Windows.Forms.TextBox()
        Me.butABTL = New System.Windows.Forms.Button()
        Me.butW = New System.Windows.Forms.Button()
        Me.butM = New System.Windows.Forms.Button()
        Me.butD = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNATKURZ = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtZMNR = New System.Windows.Forms.TextBox()
        Me.butZMNR = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBILD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNR
        '
        Me.txtNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtNR.Location = New System.Drawing.Point(264, 133)
        Me.txtNR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNR.Name = "txtNR"
        Me.txtNR.Size = New System.Drawing.Size(102, 23)
        Me.txtNR.TabIndex = 1
        Me.txtNR.TabStop = False
        '
        'lblNR
        '
        Me.lblNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblNR.Location = New System.Drawing.Point(70, 132)
        Me.lblNR.Name = "lblNR"
        Me.lblNR.Size = New System.Drawing.Size(159, 20)
        Me.lblNR.TabIndex = 188
        Me.lblNR.Text = "Personalnummer:"
        Me.lblNR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAKTIV
        '
        Me.chkAKTIV.AutoSize = True
        Me.chkAKTIV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAKTIV.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAKTIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.chkAKTIV.Location = New System.Drawing.Point(569, 130)
        Me.chkAKTIV.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkAKTIV.Name = "chkAKTIV"
        Me.chkAKTIV.Size = New System.Drawing.Size(62, 22)
        Me.chkAKTIV.TabIndex = 2
        Me.chkAKTIV.TabStop = False
        Me.chkAKTIV.Text = "aktiv?"
        Me.chkAKTIV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAKTIV.UseVisualStyleBackColor = True
        '
        'lblANREDE
        '
        Me.lblANREDE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblANREDE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblANREDE.Location = New System.Drawing.Point(70, 176)
        Me.lblANREDE.Name = "lblANREDE"
        Me.lblANREDE.Size = New System.Drawing.Size(159, 16)
        Me.lblANREDE.TabIndex = 192
        Me.lblANREDE.Text = "Anrede:"
        Me.lblANREDE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTITEL
        '
        Me.txtTITEL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtTITEL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTITEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtTITEL.Location = New System.Drawing.Point(264, 199)
        Me.txtTITEL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTITEL.Name = "txtTITEL"
        Me.txtTITEL.Size = New System.Drawing.Size(102, 23)
        Me.txtTITEL.TabIndex = 4
        '
        'lblTITEL
        '
        Me.lblTITEL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblTITEL.Location = New System.Drawing.Point(70, 199)
        Me.lblTITEL.Name = "lblTITEL"
        Me.lblTITEL.Size = New System.Drawing.Size(163, 16)
        Me.lblTITEL.TabIndex = 195
        Me.lblTITEL.Text = "Titel:"
        Me.lblTITEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNACH
        '
        Me.txtNACH.BackColor = System.Drawing.Color.AliceBlue
        Me.txtNACH.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNACH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtNACH.Location = New System.Drawing.Point(264, 225)
        Me.txtNACH.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNACH.Name = "txtNACH"
        Me.txtNACH.Size = New System.Drawing.Size(361, 23)
        Me.txtNACH.TabIndex = 5
        '
        'lblNACH
        '
        Me.lblNACH.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNACH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblNACH.Location = New System.Drawing.Point(70, 225)
        Me.lblNACH.Name = "lblNACH"
        Me.lblNACH.Size = New System.Drawing.Size(159, 16)
        Me.lblNACH.TabIndex = 197
        Me.lblNACH.Text = "Nachname:"
        Me.lblNACH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVOR
        '
        Me.txtVOR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVOR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtVOR.Location = New System.Drawing.Point(264, 251)
        Me.txtVOR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVOR.Name = "txtVOR"
        Me.txtVOR.Size = New System.Drawing.Size(361, 23)
        Me.txtVOR.TabIndex = 6
        '
        'lblVOR
        '
        Me.lblVOR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblVOR.Location = New System.Drawing.Point(70, 251)
        Me.lblVOR.Name = "lblVOR"
        Me.lblVOR.Size = New System.Drawing.Size(160, 16)
        Me.lblVOR.TabIndex = 199
        Me.lblVOR.Text = "Vorname(n):"
        Me.lblVOR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZUSATZ
        '
        Me.txtZUSATZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txtZUSATZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZUSATZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtZUSATZ.Location = New System.Drawing.Point(264, 277)
        Me.txtZUSATZ.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtZUSATZ.Name = "txtZUSATZ"
        Me.txtZUSATZ.Size = New System.Drawing.Size(361, 23)
        Me.txtZUSATZ.TabIndex = 7
        '
        'lblZUSATZ
        '
        Me.lblZUSATZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZUSATZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblZUSATZ.Location = New System.Drawing.Point(70, 277)
        Me.lblZUSATZ.Name = "lblZUSATZ"
        Me.lblZUSATZ.Size = New System.Drawing.Size(159, 16)
        Me.lblZUSATZ.TabIndex = 201
        Me.lblZUSATZ.Text = "Adressenzusatz:"
        Me.lblZUSATZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSTRASSE
        '
        Me.txtSTRASSE.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSTRASSE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTRASSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtSTRASSE.Location = New System.Drawing.Point(264, 303)
        Me.txtSTRASSE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSTRASSE.Name = "txtSTRASSE"
        Me.txtSTRASSE.Size = New System.Drawing.Size(200, 23)
        Me.txtSTRASSE.TabIndex = 8
        '
        'lblSTRASSE
        '
        Me.lblSTRASSE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTRASSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblSTRASSE.Location = New System.Drawing.Point(70, 303)
        Me.lblSTRASSE.Name = "lblSTRASSE"
        Me.lblSTRASSE.Size = New System.Drawing.Size(159, 16)
        Me.lblSTRASSE.TabIndex = 203
        Me.lblSTRASSE.Text = "Straße:"
        Me.lblSTRASSE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPLZ
        '
        Me.txtPLZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txtPLZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtPLZ.Location = New System.Drawing.Point(264, 329)
        Me.txtPLZ.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(102, 23)
        Me.txtPLZ.TabIndex = 10
        '
        'lblPLZORT
        '
        Me.lblPLZORT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLZORT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblPLZORT.Location = New System.Drawing.Point(70, 329)
        Me.lblPLZORT.Name = "lblPLZORT"
        Me.lblPLZORT.Size = New System.Drawing.Size(159, 16)
        Me.lblPLZORT.TabIndex = 205
        Me.lblPLZORT.Text = "Postleitzahl / Ort:"
        Me.lblPLZORT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtORT
        '
        Me.txtORT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtORT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtORT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtORT.Location = New System.Drawing.Point(372, 329)
        Me.txtORT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtORT.Name = "txtORT"
        Me.txtORT.Size = New System.Drawing.Size(253, 23)
        Me.txtORT.TabIndex = 11
        '
        'txtLAND
        '
        Me.txtLAND.BackColor = System.Drawing.Color.AliceBlue
        Me.txtLAND.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLAND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtLAND.Location = New System.Drawing.Point(264, 355)
        Me.txtLAND.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLAND.Name = "txtLAND"
        Me.txtLAND.Size = New System.Drawing.Size(361, 23)
        Me.txtLAND.TabIndex = 12
        '
        'lblLAND
        '
        Me.lblLAND.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLAND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblLAND.Location = New System.Drawing.Point(70, 355)
        Me.lblLAND.Name = "lblLAND"
        Me.lblLAND.Size = New System.Drawing.Size(159, 16)
        Me.lblLAND.TabIndex = 208
        Me.lblLAND.Text = "Land"
        Me.lblLAND.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1359, 1045)
        Me.ShapeContainer1.TabIndex = 209
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 32
        Me.LineShape1.X2 = 1299
        Me.LineShape1.Y1 = 388
        Me.LineShape1.Y2 = 388
        '
        'txtTELEFON
        '
        Me.txtTELEFON.BackColor = System.Drawing.Color.AliceBlue
        Me.txtTELEFON.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTELEFON.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtTELEFON.Location = New System.Drawing.Point(775, 225)
        Me.txtTELEFON.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTELEFON.Name = "txtTELEFON"
        Me.txtTELEFON.Size = New System.Drawing.Size(180, 23)
        Me.txtTELEFON.TabIndex = 13
        '
        'lblTELEFON
        '
        Me.lblTELEFON.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTELEFON.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblTELEFON.Location = New System.Drawing.Point(643, 223)
        Me.lblTELEFON.Name = "lblTELEFON"
        Me.lblTELEFON.Size = New System.Drawing.Size(112, 16)
        Me.lblTELEFON.TabIndex = 211
        Me.lblTELEFON.Text = "Telefon:"
        Me.lblTELEFON.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMOBIL
        '
        Me.txtMOBIL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtMOBIL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMOBIL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtMOBIL.Location = New System.Drawing.Point(775, 251)
        Me.txtMOBIL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMOBIL.Name = "txtMOBIL"
        Me.txtMOBIL.Size = New System.Drawing.Size(180, 23)
        Me.txtMOBIL.TabIndex = 14
        '
        'lblMOBIL
        '
        Me.lblMOBIL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMOBIL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblMOBIL.Location = New System.Drawing.Point(645, 251)
        Me.lblMOBIL.Name = "lblMOBIL"
        Me.lblMOBIL.Size = New System.Drawing.Size(112, 16)
        Me.lblMOBIL.TabIndex = 213
        Me.lblMOBIL.Text = "Mobiltelefon:"
        Me.lblMOBIL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEMAIL
        '
        Me.txtEMAIL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEMAIL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMAIL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtEMAIL.Location = New System.Drawing.Point(775, 277)
        Me.txtEMAIL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEMAIL.Name = "txtEMAIL"
        Me.txtEMAIL.Size = New System.Drawing.Size(317, 23)
        Me.txtEMAIL.TabIndex = 15
        '
        'lblEMAIL
        '
        Me.lblEMAIL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMAIL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblEMAIL.Location = New System.Drawing.Point(645, 277)
        Me.lblEMAIL.Name = "lblEMAIL"
        Me.lblEMAIL.Size = New System.Drawing.Size(116, 16)
        Me.lblEMAIL.TabIndex = 215
        Me.lblEMAIL.Text = "E-Mail-Adresse:"
        Me.lblEMAIL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKST
        '
        Me.lblKST.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKST.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblKST.Location = New System.Drawing.Point(70, 405)
        Me.lblKST.Name = "lblKST"
        Me.lblKST.Size = New System.Drawing.Size(159, 16)
        Me.lblKST.TabIndex = 217
        Me.lblKST.Text = "Kostenstelle:"
        Me.lblKST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKST
        '
        Me.txtKST.BackColor = System.Drawing.Color.AliceBlue
        Me.txtKST.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKST.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtKST.Location = New System.Drawing.Point(408, 403)
        Me.txtKST.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtKST.Name = "txtKST"
        Me.txtKST.Size = New System.Drawing.Size(217, 23)
        Me.txtKST.TabIndex = 18
        Me.txtKST.TabStop = False
        '
        'txtABTL
        '
        Me.txtABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtABTL.Location = New System.Drawing.Point(408, 434)
        Me.txtABTL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtABTL.Name = "txtABTL"
        Me.txtABTL.Size = New System.Drawing.Size(217, 23)
        Me.txtABTL.TabIndex = 21
        Me.txtABTL.TabStop = False
        '
        'lblABTL
        '
        Me.lblABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblABTL.Location = New System.Drawing.Point(70, 437)
        Me.lblABTL.Name = "lblABTL"
        Me.lblABTL.Size = New System.Drawing.Size(159, 18)
        Me.lblABTL.TabIndex = 220
        Me.lblABTL.Text = "Abteilung:"
        Me.lblABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtABTLTEL
        '
        Me.txtABTLTEL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABTLTEL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABTLTEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtABTLTEL.Location = New System.Drawing.Point(264, 463)
        Me.txtABTLTEL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtABTLTEL.Name = "txtABTLTEL"
        Me.txtABTLTEL.Size = New System.Drawing.Size(102, 23)
        Me.txtABTLTEL.TabIndex = 18
        '
        'lblABTLTEL
        '
        Me.lblABTLTEL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblABTLTEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblABTLTEL.Location = New System.Drawing.Point(70, 465)
        Me.lblABTLTEL.Name = "lblABTLTEL"
        Me.lblABTLTEL.Size = New System.Drawing.Size(159, 18)
        Me.lblABTLTEL.TabIndex = 224
        Me.lblABTLTEL.Text = "Telefon Abteilung:"
        Me.lblABTLTEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtABTLPOS
        '
        Me.txtABTLPOS.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABTLPOS.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABTLPOS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtABTLPOS.Location = New System.Drawing.Point(264, 492)
        Me.txtABTLPOS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtABTLPOS.Name = "txtABTLPOS"
        Me.txtABTLPOS.Size = New System.Drawing.Size(102, 23)
        Me.txtABTLPOS.TabIndex = 19
        '
        'lblABTLPOS
        '
        Me.lblABTLPOS.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblABTLPOS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblABTLPOS.Location = New System.Drawing.Point(70, 495)
        Me.lblABTLPOS.Name = "lblABTLPOS"
        Me.lblABTLPOS.Size = New System.Drawing.Size(159, 18)
        Me.lblABTLPOS.TabIndex = 226
        Me.lblABTLPOS.Text = "Position Abteilung:"
        Me.lblABTLPOS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGEBORT
        '
        Me.txtGEBORT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtGEBORT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGEBORT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtGEBORT.Location = New System.Drawing.Point(372, 522)
        Me.txtGEBORT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGEBORT.Name = "txtGEBORT"
        Me.txtGEBORT.Size = New System.Drawing.Size(253, 23)
        Me.txtGEBORT.TabIndex = 21
        '
        'lblGEBURT
        '
        Me.lblGEBURT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGEBURT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblGEBURT.Location = New System.Drawing.Point(70, 523)
        Me.lblGEBURT.Name = "lblGEBURT"
        Me.lblGEBURT.Size = New System.Drawing.Size(188, 18)
        Me.lblGEBURT.TabIndex = 228
        Me.lblGEBURT.Text = "Geburtstag / Geburtsort:"
        Me.lblGEBURT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGEBURT
        '
        Me.txtGEBURT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtGEBURT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGEBURT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtGEBURT.Location = New System.Drawing.Point(264, 522)
        Me.txtGEBURT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGEBURT.Mask = "00/00/0000"
        Me.txtGEBURT.Name = "txtGEBURT"
        Me.txtGEBURT.Size = New System.Drawing.Size(102, 23)
        Me.txtGEBURT.TabIndex = 20
        Me.txtGEBURT.ValidatingType = GetType(Date)
        '
        'txtGESCHLECHT
        '
        Me.txtGESCHLECHT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtGESCHLECHT.Enabled = False
        Me.txtGESCHLECHT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGESCHLECHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtGESCHLECHT.Location = New System.Drawing.Point(264, 552)
        Me.txtGESCHLECHT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGESCHLECHT.Name = "txtGESCHLECHT"
        Me.txtGESCHLECHT.Size = New System.Drawing.Size(48, 23)
        Me.txtGESCHLECHT.TabIndex = 22
        '
        'lblGESCHLECHT
        '
        Me.lblGESCHLECHT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGESCHLECHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblGESCHLECHT.Location = New System.Drawing.Point(70, 555)
        Me.lblGESCHLECHT.Name = "lblGESCHLECHT"
        Me.lblGESCHLECHT.Size = New System.Drawing.Size(159, 18)
        Me.lblGESCHLECHT.TabIndex = 230
        Me.lblGESCHLECHT.Text = "Geschlecht:"
        Me.lblGESCHLECHT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAT
        '
        Me.lblNAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblNAT.Location = New System.Drawing.Point(70, 609)
        Me.lblNAT.Name = "lblNAT"
        Me.lblNAT.Size = New System.Drawing.Size(159, 18)
        Me.lblNAT.TabIndex = 233
        Me.lblNAT.Text = "Nation:"
        Me.lblNAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBEMERKUNG
        '
        Me.txtBEMERKUNG.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBEMERKUNG.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBEMERKUNG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtBEMERKUNG.Location = New System.Drawing.Point(264, 643)
        Me.txtBEMERKUNG.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBEMERKUNG.Multiline = True
        Me.txtBEMERKUNG.Name = "txtBEMERKUNG"
        Me.txtBEMERKUNG.Size = New System.Drawing.Size(361, 89)
        Me.txtBEMERKUNG.TabIndex = 30
        '
        'lblBEMERKUNG
        '
        Me.lblBEMERKUNG.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBEMERKUNG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblBEMERKUNG.Location = New System.Drawing.Point(70, 636)
        Me.lblBEMERKUNG.Name = "lblBEMERKUNG"
        Me.lblBEMERKUNG.Size = New System.Drawing.Size(109, 18)
        Me.lblBEMERKUNG.TabIndex = 235
        Me.lblBEMERKUNG.Text = "Bemerkung:"
        Me.lblBEMERKUNG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtURLTAGE
        '
        Me.txtURLTAGE.BackColor = System.Drawing.Color.AliceBlue
        Me.txtURLTAGE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURLTAGE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtURLTAGE.Location = New System.Drawing.Point(775, 522)
        Me.txtURLTAGE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtURLTAGE.Name = "txtURLTAGE"
        Me.txtURLTAGE.Size = New System.Drawing.Size(50, 23)
        Me.txtURLTAGE.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtURLTAGE, resources.GetString("txtURLTAGE.ToolTip"))
        '
        'lblURLTAGE
        '
        Me.lblURLTAGE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURLTAGE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblURLTAGE.Location = New System.Drawing.Point(646, 523)
        Me.lblURLTAGE.Name = "lblURLTAGE"
        Me.lblURLTAGE.Size = New System.Drawing.Size(112, 18)
        Me.lblURLTAGE.TabIndex = 237
        Me.lblURLTAGE.Text = "Urlaubstg./Jahr:"
        Me.lblURLTAGE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtURLANF
        '
        Me.txtURLANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txtURLANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURLANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtURLANF.Location = New System.Drawing.Point(775, 583)
        Me.txtURLANF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtURLANF.Mask = "00/00/0000"
        Me.txtURLANF.Name = "txtURLANF"
        Me.txtURLANF.Size = New System.Drawing.Size(85, 23)
        Me.txtURLANF.TabIndex = 33
        Me.txtURLANF.ValidatingType = GetType(Date)
        '
        'lblURLANF
        '
        Me.lblURLANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURLANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblURLANF.Location = New System.Drawing.Point(646, 588)
        Me.lblURLANF.Name = "lblURLANF"
        Me.lblURLANF.Size = New System.Drawing.Size(112, 18)
        Me.lblURLANF.TabIndex = 239
        Me.lblURLANF.Text = "Beginn Anspruch:"
        Me.lblURLANF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEIN1
        '
        Me.txtEIN1.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEIN1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEIN1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtEIN1.Location = New System.Drawing.Point(775, 614)
        Me.txtEIN1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEIN1.Mask = "00/00/0000"
        Me.txtEIN1.Name = "txtEIN1"
        Me.txtEIN1.Size = New System.Drawing.Size(85, 23)
        Me.txtEIN1.TabIndex = 35
        Me.txtEIN1.ValidatingType = GetType(Date)
        '
        'lnbEIN1
        '
        Me.lnbEIN1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnbEIN1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lnbEIN1.Location = New System.Drawing.Point(646, 617)
        Me.lnbEIN1.Name = "lnbEIN1"
        Me.lnbEIN1.Size = New System.Drawing.Size(112, 18)
        Me.lnbEIN1.TabIndex = 241
        Me.lnbEIN1.Text = "Eintrittsdatum 1:"
        Me.lnbEIN1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAUS1
        '
        Me.txtAUS1.BackColor = System.Drawing.Color.AliceBlue
        Me.txtAUS1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAUS1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtAUS1.Location = New System.Drawing.Point(1064, 583)
        Me.txtAUS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAUS1.Mask = "00/00/0000"
        Me.txtAUS1.Name = "txtAUS1"
        Me.txtAUS1.Size = New System.Drawing.Size(80, 23)
        Me.txtAUS1.TabIndex = 36
        Me.txtAUS1.ValidatingType = GetType(Date)
        '
        'lblAUS1
        '
        Me.lblAUS1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAUS1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblAUS1.Location = New System.Drawing.Point(916, 586)
        Me.lblAUS1.Name = "lblAUS1"
        Me.lblAUS1.Size = New System.Drawing.Size(124, 18)
        Me.lblAUS1.TabIndex = 243
        Me.lblAUS1.Text = "Austrittsdatum 1:"
        Me.lblAUS1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAUS2
        '
        Me.txtAUS2.BackColor = System.Drawing.Color.AliceBlue
        Me.txtAUS2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAUS2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtAUS2.Location = New System.Drawing.Point(1064, 614)
        Me.txtAUS2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAUS2.Mask = "00/00/0000"
        Me.txtAUS2.Name = "txtAUS2"
        Me.txtAUS2.Size = New System.Drawing.Size(80, 23)
        Me.txtAUS2.TabIndex = 38
        Me.txtAUS2.ValidatingType = GetType(Date)
        '
        'lblAUS2
        '
        Me.lblAUS2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAUS2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblAUS2.Location = New System.Drawing.Point(916, 617)
        Me.lblAUS2.Name = "lblAUS2"
        Me.lblAUS2.Size = New System.Drawing.Size(124, 18)
        Me.lblAUS2.TabIndex = 247
        Me.lblAUS2.Text = "Austrittsdatum 2:"
        Me.lblAUS2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEIN2
        '
        Me.txtEIN2.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEIN2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEIN2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtEIN2.Location = New System.Drawing.Point(775, 645)
        Me.txtEIN2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEIN2.Mask = "00/00/0000"
        Me.txtEIN2.Name = "txtEIN2"
        Me.txtEIN2.Size = New System.Drawing.Size(85, 23)
        Me.txtEIN2.TabIndex = 37
        Me.txtEIN2.ValidatingType = GetType(Date)
        '
        'lblEIN2
        '
        Me.lblEIN2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEIN2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblEIN2.Location = New System.Drawing.Point(646, 648)
        Me.lblEIN2.Name = "lblEIN2"
        Me.lblEIN2.Size = New System.Drawing.Size(112, 18)
        Me.lblEIN2.TabIndex = 245
        Me.lblEIN2.Text = "Eintrittsdatum 2:"
        Me.lblEIN2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAUS3
        '
        Me.txtAUS3.BackColor = System.Drawing.Color.AliceBlue
        Me.txtAUS3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAUS3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtAUS3.Location = New System.Drawing.Point(1064, 643)
        Me.txtAUS3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAUS3.Mask = "00/00/0000"
        Me.txtAUS3.Name = "txtAUS3"
        Me.txtAUS3.Size = New System.Drawing.Size(80, 23)
        Me.txtAUS3.TabIndex = 40
        Me.txtAUS3.ValidatingType = GetType(Date)
        '
        'lblAUS3
        '
        Me.lblAUS3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAUS3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblAUS3.Location = New System.Drawing.Point(916, 648)
        Me.lblAUS3.Name = "lblAUS3"
        Me.lblAUS3.Size = New System.Drawing.Size(124, 18)
        Me.lblAUS3.TabIndex = 251
        Me.lblAUS3.Text = "Austrittsdatum 3:"
        Me.lblAUS3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEIN3
        '
        Me.txtEIN3.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEIN3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEIN3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtEIN3.Location = New System.Drawing.Point(775, 676)
        Me.txtEIN3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEIN3.Mask = "00/00/0000"
        Me.txtEIN3.Name = "txtEIN3"
        Me.txtEIN3.Size = New System.Drawing.Size(85, 23)
        Me.txtEIN3.TabIndex = 39
        Me.txtEIN3.ValidatingType = GetType(Date)
        '
        'lblEIN3
        '
        Me.lblEIN3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEIN3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblEIN3.Location = New System.Drawing.Point(646, 679)
        Me.lblEIN3.Name = "lblEIN3"
        Me.lblEIN3.Size = New System.Drawing.Size(112, 18)
        Me.lblEIN3.TabIndex = 249
        Me.lblEIN3.Text = "Eintrittsdatum 3:"
        Me.lblEIN3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZMNR
        '
        Me.lblZMNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZMNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblZMNR.Location = New System.Drawing.Point(646, 406)
        Me.lblZMNR.Name = "lblZMNR"
        Me.lblZMNR.Size = New System.Drawing.Size(120, 18)
        Me.lblZMNR.TabIndex = 252
        Me.lblZMNR.Text = "Zeitmodell:"
        Me.lblZMNR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZMTEXT
        '
        Me.txtZMTEXT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtZMTEXT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZMTEXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtZMTEXT.Location = New System.Drawing.Point(919, 403)
        Me.txtZMTEXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtZMTEXT.Name = "txtZMTEXT"
        Me.txtZMTEXT.Size = New System.Drawing.Size(225, 23)
        Me.txtZMTEXT.TabIndex = 33
        Me.txtZMTEXT.TabStop = False
        '
        'lbl98
        '
        Me.lbl98.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl98.ForeColor = System.Drawing.Color.White
        Me.lbl98.Location = New System.Drawing.Point(150, 3)
        Me.lbl98.Name = "lbl98"
        Me.lbl98.Size = New System.Drawing.Size(204, 17)
        Me.lbl98.TabIndex = 254
        Me.lbl98.Text = "Der Datensatz wurde gelöscht."
        Me.lbl98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl98.Visible = False
        '
        'lbl99
        '
        Me.lbl99.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl99.ForeColor = System.Drawing.Color.White
        Me.lbl99.Location = New System.Drawing.Point(112, 3)
        Me.lbl99.Name = "lbl99"
        Me.lbl99.Size = New System.Drawing.Size(215, 17)
        Me.lbl99.TabIndex = 253
        Me.lbl99.Text = "Der Datensatz wurde gespeichert."
        Me.lbl99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl99.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'txtNAT
        '
        Me.txtNAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtNAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtNAT.Location = New System.Drawing.Point(408, 606)
        Me.txtNAT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNAT.Name = "txtNAT"
        Me.txtNAT.Size = New System.Drawing.Size(217, 23)
        Me.txtNAT.TabIndex = 29
        Me.txtNAT.TabStop = False
        '
        'butBILD
        '
        Me.butBILD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBILD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.butBILD.Location = New System.Drawing.Point(912, 350)
        Me.butBILD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butBILD.Name = "butBILD"
        Me.butBILD.Size = New System.Drawing.Size(180, 28)
        Me.butBILD.TabIndex = 257
        Me.butBILD.Text = "Bild wählen"
        Me.butBILD.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'txtPICPATH
        '
        Me.txtPICPATH.Location = New System.Drawing.Point(1038, 312)
        Me.txtPICPATH.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPICPATH.Name = "txtPICPATH"
        Me.txtPICPATH.Size = New System.Drawing.Size(50, 23)
        Me.txtPICPATH.TabIndex = 258
        Me.txtPICPATH.Visible = False
        '
        'lblFARBE
        '
        Me.lblFARBE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFARBE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblFARBE.Location = New System.Drawing.Point(646, 719)
        Me.lblFARBE.Name = "lblFARBE"
        Me.lblFARBE.Size = New System.Drawing.Size(112, 18)
        Me.lblFARBE.TabIndex = 259
        Me.lblFARBE.Text = "Farbe für Pläne:"
        Me.lblFARBE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFARBE
        '
        Me.txtFARBE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFARBE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFARBE.Location = New System.Drawing.Point(701, 759)
        Me.txtFARBE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFARBE.Name = "txtFARBE"
        Me.txtFARBE.Size = New System.Drawing.Size(20, 23)
        Me.txtFARBE.TabIndex = 260
        Me.txtFARBE.Visible = False
        '
        'lblFONT_ANZ
        '
        Me.lblFONT_ANZ.BackColor = System.Drawing.Color.White
        Me.lblFONT_ANZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFONT_ANZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFONT_ANZ.Location = New System.Drawing.Point(1015, 719)
        Me.lblFONT_ANZ.Name = "lblFONT_ANZ"
        Me.lblFONT_ANZ.Size = New System.Drawing.Size(73, 29)
        Me.lblFONT_ANZ.TabIndex = 264
        Me.lblFONT_ANZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFONT
        '
        Me.lblFONT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFONT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblFONT.Location = New System.Drawing.Point(894, 719)
        Me.lblFONT.Name = "lblFONT"
        Me.lblFONT.Size = New System.Drawing.Size(112, 18)
        Me.lblFONT.TabIndex = 263
        Me.lblFONT.Text = "Farbe der Schrift:"
        Me.lblFONT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFONT
        '
        Me.txtFONT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFONT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFONT.Location = New System.Drawing.Point(1151, 722)
        Me.txtFONT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFONT.Name = "txtFONT"
        Me.txtFONT.Size = New System.Drawing.Size(19, 23)
        Me.txtFONT.TabIndex = 266
        Me.txtFONT.Visible = False
        '
        'lblFARBE_ANZ
        '
        Me.lblFARBE_ANZ.BackColor = System.Drawing.Color.White
        Me.lblFARBE_ANZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFARBE_ANZ.ForeColor = System.Drawing.Color.Blue
        Me.lblFARBE_ANZ.Location = New System.Drawing.Point(778, 719)
        Me.lblFARBE_ANZ.Name = "lblFARBE_ANZ"
        Me.lblFARBE_ANZ.Size = New System.Drawing.Size(73, 29)
        Me.lblFARBE_ANZ.TabIndex = 262
        Me.lblFARBE_ANZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRESTURL
        '
        Me.lblRESTURL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRESTURL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblRESTURL.Location = New System.Drawing.Point(646, 555)
        Me.lblRESTURL.Name = "lblRESTURL"
        Me.lblRESTURL.Size = New System.Drawing.Size(112, 18)
        Me.lblRESTURL.TabIndex = 267
        Me.lblRESTURL.Text = "Resturlaub Vorj.:"
        Me.lblRESTURL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRESTURL
        '
        Me.txtRESTURL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtRESTURL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRESTURL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtRESTURL.Location = New System.Drawing.Point(775, 552)
        Me.txtRESTURL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRESTURL.Name = "txtRESTURL"
        Me.txtRESTURL.Size = New System.Drawing.Size(50, 23)
        Me.txtRESTURL.TabIndex = 31
        '
        'lblMMAZ
        '
        Me.lblMMAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMMAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblMMAZ.Location = New System.Drawing.Point(646, 437)
        Me.lblMMAZ.Name = "lblMMAZ"
        Me.lblMMAZ.Size = New System.Drawing.Size(123, 18)
        Me.lblMMAZ.TabIndex = 268
        Me.lblMMAZ.Text = "Wochen-Arb.Zeit:"
        Me.lblMMAZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.Panel1.Controls.Add(Me.lbl98)
        Me.Panel1.Controls.Add(Me.lbl99)
        Me.Panel1.Location = New System.Drawing.Point(12, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1289, 55)
        Me.Panel1.TabIndex = 269
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Personaldaten_50px
        Me.PictureBox1.Location = New System.Drawing.Point(15, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(59, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'BUTH06
        '
        Me.BUTH06.BackColor = System.Drawing.Color.Transparent
        Me.BUTH06.FlatAppearance.BorderSize = 0
        Me.BUTH06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH06.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH06.ForeColor = System.Drawing.Color.White
        Me.BUTH06.Image = My.Resources.Resources.Kalender_24px
        Me.BUTH06.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH06.Location = New System.Drawing.Point(391, 17)
        Me.BUTH06.Name = "BUTH06"
        Me.BUTH06.Size = New System.Drawing.Size(181, 25)
        Me.BUTH06.TabIndex = 25
        Me.BUTH06.Text = "PERS.KALENDER"
        Me.BUTH06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH06.UseVisualStyleBackColor = False
        '
        'LBLH05
        '
        Me.LBLH05.AutoSize = True
        Me.LBLH05.BackColor = System.Drawing.Color.Transparent
        Me.LBLH05.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH05.Location = New System.Drawing.Point(578, 20)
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
        Me.LBLH00.Size = New System.Drawing.Size(232, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "PERSONALDATEN VERWALTEN"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(1138, 18)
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
        Me.LBLH02.Location = New System.Drawing.Point(981, 20)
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
        Me.LBLH03.Location = New System.Drawing.Point(833, 20)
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
        Me.LBLH04.Location = New System.Drawing.Point(706, 20)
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
        Me.BUTH05.Image = My.Resources.Resources.Vorschau_24px
        Me.BUTH05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH05.Location = New System.Drawing.Point(590, 17)
        Me.BUTH05.Name = "BUTH05"
        Me.BUTH05.Size = New System.Drawing.Size(110, 25)
        Me.BUTH05.TabIndex = 15
        Me.BUTH05.Text = "SUCHEN"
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
        Me.BUTH04.Image = My.Resources.Resources.Neu_inaktiv_24px1
        Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH04.Location = New System.Drawing.Point(731, 17)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(87, 25)
        Me.BUTH04.TabIndex = 14
        Me.BUTH04.Text = "NEU"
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
        Me.BUTH03.Image = My.Resources.Resources.loeschen_24px1
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(858, 17)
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
        Me.BUTH02.Location = New System.Drawing.Point(998, 17)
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
        Me.BUTH01.Location = New System.Drawing.Point(1163, 17)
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
        Me.Panel2.Location = New System.Drawing.Point(13, 899)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1125, 40)
        Me.Panel2.TabIndex = 270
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
        Me.LBLMAIL.Text = "service@zeiterfassung.example"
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
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(768, 765)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(367, 20)
        Me.Label2.TabIndex = 272
        Me.Label2.Text = "Mausklick auf die Farbe öffnet Ansicht der bereits vergebenen Farben"
        '
        'chkHEIRAT
        '
        Me.chkHEIRAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.chkHEIRAT.Location = New System.Drawing.Point(264, 581)
        Me.chkHEIRAT.Name = "chkHEIRAT"
        Me.chkHEIRAT.Size = New System.Drawing.Size(24, 22)
        Me.chkHEIRAT.TabIndex = 26
        Me.chkHEIRAT.UseVisualStyleBackColor = True
        '
        'lblHAUSNR
        '
        Me.lblHAUSNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHAUSNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblHAUSNR.Location = New System.Drawing.Point(487, 301)
        Me.lblHAUSNR.Name = "lblHAUSNR"
        Me.lblHAUSNR.Size = New System.Drawing.Size(70, 16)
        Me.lblHAUSNR.TabIndex = 275
        Me.lblHAUSNR.Text = "Haus-Nr.:"
        Me.lblHAUSNR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHAUSNR
        '
        Me.txtHAUSNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtHAUSNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHAUSNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtHAUSNR.Location = New System.Drawing.Point(563, 303)
        Me.txtHAUSNR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtHAUSNR.Name = "txtHAUSNR"
        Me.txtHAUSNR.Size = New System.Drawing.Size(62, 23)
        Me.txtHAUSNR.TabIndex = 9
        '
        'chkZKKTO
        '
        Me.chkZKKTO.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZKKTO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.chkZKKTO.Location = New System.Drawing.Point(1122, 466)
        Me.chkZKKTO.Name = "chkZKKTO"
        Me.chkZKKTO.Size = New System.Drawing.Size(22, 18)
        Me.chkZKKTO.TabIndex = 28
        Me.chkZKKTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZKKTO.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(916, 495)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 18)
        Me.Label3.TabIndex = 278
        Me.Label3.Text = "ZK saldieren ab JJJJMM:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZKABDAT
        '
        Me.txtZKABDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtZKABDAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZKABDAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtZKABDAT.Location = New System.Drawing.Point(1094, 492)
        Me.txtZKABDAT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtZKABDAT.Name = "txtZKABDAT"
        Me.txtZKABDAT.Size = New System.Drawing.Size(50, 23)
        Me.txtZKABDAT.TabIndex = 30
        Me.txtZKABDAT.Text = "202001"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(916, 555)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 18)
        Me.Label4.TabIndex = 280
        Me.Label4.Text = "Saldo Zeitkonto:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(916, 525)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(169, 18)
        Me.Label5.TabIndex = 282
        Me.Label5.Text = "Anf.Wert Zeitkonto:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butHINW2
        '
        Me.butHINW2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butHINW2.FlatAppearance.BorderSize = 0
        Me.butHINW2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHINW2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHINW2.Location = New System.Drawing.Point(835, 520)
        Me.butHINW2.Name = "butHINW2"
        Me.butHINW2.Size = New System.Drawing.Size(25, 29)
        Me.butHINW2.TabIndex = 286
        Me.butHINW2.Text = "?"
        Me.butHINW2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.butHINW2, resources.GetString("butHINW2.ToolTip"))
        Me.butHINW2.UseVisualStyleBackColor = False
        '
        'butHINW1
        '
        Me.butHINW1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butHINW1.FlatAppearance.BorderSize = 0
        Me.butHINW1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHINW1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHINW1.Location = New System.Drawing.Point(835, 458)
        Me.butHINW1.Name = "butHINW1"
        Me.butHINW1.Size = New System.Drawing.Size(25, 29)
        Me.butHINW1.TabIndex = 285
        Me.butHINW1.Text = "?"
        Me.butHINW1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.butHINW1, "Hier bitte die Anzahl der im Zeitmodell hinterlegten Arbeitstage eintragen.  Sollt" &
        "en Sie sich hier nicht sicher sein, finden Sie hier ein Hilfevideo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.butHINW1.UseVisualStyleBackColor = False
        '
        'txtARBTAG
        '
        Me.txtARBTAG.BackColor = System.Drawing.Color.AliceBlue
        Me.txtARBTAG.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtARBTAG.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtARBTAG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtARBTAG.Location = New System.Drawing.Point(1253, 473)
        Me.txtARBTAG.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtARBTAG.Name = "txtARBTAG"
        Me.txtARBTAG.Size = New System.Drawing.Size(48, 16)
        Me.txtARBTAG.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txtARBTAG, "Hier bitte die Anzahl der im Zeitmodell hinterlegten Arbeitstage eintragen.  Sollt" &
        "en Sie sich hier nicht sicher sein, finden Sie hier ein Hilfevideo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtARBTAG.Visible = False
        '
        'butUEBAUS
        '
        Me.butUEBAUS.Location = New System.Drawing.Point(1166, 512)
        Me.butUEBAUS.Name = "butUEBAUS"
        Me.butUEBAUS.Size = New System.Drawing.Size(118, 44)
        Me.butUEBAUS.TabIndex = 291
        Me.butUEBAUS.Text = "Auszahlung Überstunden"
        Me.ToolTip1.SetToolTip(Me.butUEBAUS, "Geben Sie hier die Anzahl der Übestunden ein, die Sie ausbezahlt haben")
        Me.butUEBAUS.UseVisualStyleBackColor = True
        '
        'txtWOAZ
        '
        Me.txtWOAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txtWOAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWOAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtWOAZ.Location = New System.Drawing.Point(775, 434)
        Me.txtWOAZ.Mask = "90:00"
        Me.txtWOAZ.Name = "txtWOAZ"
        Me.txtWOAZ.Size = New System.Drawing.Size(50, 23)
        Me.txtWOAZ.TabIndex = 27
        Me.txtWOAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtWOAZ.ValidatingType = GetType(Date)
        '
        'lblZWURL
        '
        Me.lblZWURL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZWURL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblZWURL.Location = New System.Drawing.Point(646, 466)
        Me.lblZWURL.Name = "lblZWURL"
        Me.lblZWURL.Size = New System.Drawing.Size(123, 18)
        Me.lblZWURL.TabIndex = 284
        Me.lblZWURL.Text = "Zeitwert Url.Tag:"
        Me.lblZWURL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZWURL
        '
        Me.txtZWURL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtZWURL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZWURL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtZWURL.Location = New System.Drawing.Point(775, 463)
        Me.txtZWURL.Mask = "90:00"
        Me.txtZWURL.Name = "txtZWURL"
        Me.txtZWURL.Size = New System.Drawing.Size(50, 23)
        Me.txtZWURL.TabIndex = 28
        Me.txtZWURL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtZWURL.ValidatingType = GetType(Date)
        '
        'txtMAXAZMO
        '
        Me.txtMAXAZMO.BackColor = System.Drawing.Color.AliceBlue
        Me.txtMAXAZMO.Enabled = False
        Me.txtMAXAZMO.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMAXAZMO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtMAXAZMO.Location = New System.Drawing.Point(775, 492)
        Me.txtMAXAZMO.Mask = "900:00"
        Me.txtMAXAZMO.Name = "txtMAXAZMO"
        Me.txtMAXAZMO.Size = New System.Drawing.Size(50, 23)
        Me.txtMAXAZMO.TabIndex = 289
        Me.txtMAXAZMO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMAXAZMO.ValidatingType = GetType(Date)
        '
        'lblMAXAZMO
        '
        Me.lblMAXAZMO.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAXAZMO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.lblMAXAZMO.Location = New System.Drawing.Point(646, 493)
        Me.lblMAXAZMO.Name = "lblMAXAZMO"
        Me.lblMAXAZMO.Size = New System.Drawing.Size(123, 18)
        Me.lblMAXAZMO.TabIndex = 290
        Me.lblMAXAZMO.Text = "max.Arb.Zeit/mtl.:"
        Me.lblMAXAZMO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butFONT
        '
        Me.butFONT.BackColor = System.Drawing.Color.Transparent
        Me.butFONT.FlatAppearance.BorderSize = 0
        Me.butFONT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFONT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFONT.Image = My.Resources.Resources.PALETTE_32
        Me.butFONT.Location = New System.Drawing.Point(1094, 713)
        Me.butFONT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butFONT.Name = "butFONT"
        Me.butFONT.Size = New System.Drawing.Size(38, 38)
        Me.butFONT.TabIndex = 42
        Me.butFONT.UseVisualStyleBackColor = False
        '
        'butFARBE
        '
        Me.butFARBE.BackColor = System.Drawing.Color.Transparent
        Me.butFARBE.FlatAppearance.BorderSize = 0
        Me.butFARBE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFARBE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFARBE.Image = My.Resources.Resources.PALETTE_32
        Me.butFARBE.Location = New System.Drawing.Point(857, 713)
        Me.butFARBE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butFARBE.Name = "butFARBE"
        Me.butFARBE.Size = New System.Drawing.Size(38, 38)
        Me.butFARBE.TabIndex = 41
        Me.butFARBE.UseVisualStyleBackColor = False
        '
        'pbxBILD
        '
        Me.pbxBILD.Location = New System.Drawing.Point(1106, 156)
        Me.pbxBILD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pbxBILD.Name = "pbxBILD"
        Me.pbxBILD.Size = New System.Drawing.Size(178, 222)
        Me.pbxBILD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxBILD.TabIndex = 256
        Me.pbxBILD.TabStop = False
        '
        'chkFLEX
        '
        Me.chkFLEX.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFLEX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.chkFLEX.Location = New System.Drawing.Point(1122, 439)
        Me.chkFLEX.Name = "chkFLEX"
        Me.chkFLEX.Size = New System.Drawing.Size(22, 23)
        Me.chkFLEX.TabIndex = 28
        Me.chkFLEX.UseVisualStyleBackColor = True
        '
        'txtZKANF
        '
        Me.txtZKANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txtZKANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZKANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtZKANF.Location = New System.Drawing.Point(1094, 522)
        Me.txtZKANF.Mask = "C000:00"
        Me.txtZKANF.Name = "txtZKANF"
        Me.txtZKANF.Size = New System.Drawing.Size(50, 23)
        Me.txtZKANF.SkipLiterals = False
        Me.txtZKANF.TabIndex = 32
        Me.txtZKANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtZKANF.ValidatingType = GetType(Date)
        '
        'txtZKSALDO
        '
        Me.txtZKSALDO.BackColor = System.Drawing.Color.AliceBlue
        Me.txtZKSALDO.Enabled = False
        Me.txtZKSALDO.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZKSALDO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtZKSALDO.Location = New System.Drawing.Point(1094, 552)
        Me.txtZKSALDO.Mask = "C000:00"
        Me.txtZKSALDO.Name = "txtZKSALDO"
        Me.txtZKSALDO.Size = New System.Drawing.Size(50, 23)
        Me.txtZKSALDO.SkipLiterals = False
        Me.txtZKSALDO.TabIndex = 33
        Me.txtZKSALDO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtZKSALDO.ValidatingType = GetType(Date)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(644, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 18)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "Hinweis:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(719, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 18)
        Me.Label7.TabIndex = 293
        Me.Label7.Text = "Felder, deren Bezeichnung"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(880, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 18)
        Me.Label8.TabIndex = 294
        Me.Label8.Text = "kursiv"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(719, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(247, 18)
        Me.Label9.TabIndex = 295
        Me.Label9.Text = "dargestellt sind, müssen erfasst werden!"
        '
        'txtANREDE
        '
        Me.txtANREDE.BackColor = System.Drawing.Color.AliceBlue
        Me.txtANREDE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtANREDE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtANREDE.Location = New System.Drawing.Point(264, 172)
        Me.txtANREDE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtANREDE.Name = "txtANREDE"
        Me.txtANREDE.Size = New System.Drawing.Size(102, 23)
        Me.txtANREDE.TabIndex = 2
        '
        'butHERR
        '
        Me.butHERR.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHERR.ForeColor = System.Drawing.Color.Gray
        Me.butHERR.Location = New System.Drawing.Point(428, 172)
        Me.butHERR.Name = "butHERR"
        Me.butHERR.Size = New System.Drawing.Size(50, 23)
        Me.butHERR.TabIndex = 297
        Me.butHERR.Text = "Herr"
        Me.butHERR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butHERR.UseVisualStyleBackColor = True
        '
        'butFRAU
        '
        Me.butFRAU.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFRAU.ForeColor = System.Drawing.Color.Gray
        Me.butFRAU.Location = New System.Drawing.Point(372, 172)
        Me.butFRAU.Name = "butFRAU"
        Me.butFRAU.Size = New System.Drawing.Size(50, 23)
        Me.butFRAU.TabIndex = 298
        Me.butFRAU.Text = "Frau"
        Me.butFRAU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butFRAU.UseVisualStyleBackColor = True
        '
        'butKEINE
        '
        Me.butKEINE.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butKEINE.ForeColor = System.Drawing.Color.Gray
        Me.butKEINE.Location = New System.Drawing.Point(484, 172)
        Me.butKEINE.Name = "butKEINE"
        Me.butKEINE.Size = New System.Drawing.Size(50, 23)
        Me.butKEINE.TabIndex = 299
        Me.butKEINE.Text = "keine"
        Me.butKEINE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butKEINE.UseVisualStyleBackColor = True
        '
        'txtKSNR
        '
        Me.txtKSNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtKSNR.Enabled = False
        Me.txtKSNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKSNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtKSNR.Location = New System.Drawing.Point(264, 403)
        Me.txtKSNR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtKSNR.Name = "txtKSNR"
        Me.txtKSNR.Size = New System.Drawing.Size(102, 23)
        Me.txtKSNR.TabIndex = 16
        Me.txtKSNR.Text = "		strPcSUAUS1 = """"" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		strPcSUAUS2 = """"" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		strPcSUCHTAB = ""Mandanten""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		frmSUCHE.ShowDialog()" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		If strPcSUAUS1 <> """" Then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "			txtMANR.Text = strPcSUAUS1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "			txtMATX.Text = strPcSUAUS2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		End If"
        '
        'butKST
        '
        Me.butKST.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butKST.ForeColor = System.Drawing.Color.Gray
        Me.butKST.Location = New System.Drawing.Point(372, 403)
        Me.butKST.Name = "butKST"
        Me.butKST.Size = New System.Drawing.Size(30, 23)
        Me.butKST.TabIndex = 17
        Me.butKST.Text = "..."
        Me.butKST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butKST.UseVisualStyleBackColor = True
        '
        'txtABNR
        '
        Me.txtABNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABNR.Enabled = False
        Me.txtABNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtABNR.Location = New System.Drawing.Point(264, 434)
        Me.txtABNR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtABNR.Name = "txtABNR"
        Me.txtABNR.Size = New System.Drawing.Size(102, 23)
        Me.txtABNR.TabIndex = 19
        Me.txtABNR.Text = "		strPcSUAUS1 = """"" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		strPcSUAUS2 = """"" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		strPcSUCHTAB = ""Mandanten""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		frmSUCHE.ShowDialog()" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		If strPcSUAUS1 <> """" Then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "			txtMANR.Text = strPcSUAUS1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "			txtMATX.Text = strPcSUAUS2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		End If"
        '
        'butABTL
        '
        Me.butABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butABTL.ForeColor = System.Drawing.Color.Gray
        Me.butABTL.Location = New System.Drawing.Point(372, 434)
        Me.butABTL.Name = "butABTL"
        Me.butABTL.Size = New System.Drawing.Size(30, 23)
        Me.butABTL.TabIndex = 300
        Me.butABTL.Text = "..."
        Me.butABTL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butABTL.UseVisualStyleBackColor = True
        '
        'butW
        '
        Me.butW.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butW.ForeColor = System.Drawing.Color.Gray
        Me.butW.Location = New System.Drawing.Point(372, 552)
        Me.butW.Name = "butW"
        Me.butW.Size = New System.Drawing.Size(69, 23)
        Me.butW.TabIndex = 23
        Me.butW.Text = "weiblich"
        Me.butW.UseVisualStyleBackColor = True
        '
        'butM
        '
        Me.butM.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butM.ForeColor = System.Drawing.Color.Gray
        Me.butM.Location = New System.Drawing.Point(447, 552)
        Me.butM.Name = "butM"
        Me.butM.Size = New System.Drawing.Size(69, 23)
        Me.butM.TabIndex = 24
        Me.butM.Text = "männlich"
        Me.butM.UseVisualStyleBackColor = True
        '
        'butD
        '
        Me.butD.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butD.ForeColor = System.Drawing.Color.Gray
        Me.butD.Location = New System.Drawing.Point(522, 552)
        Me.butD.Name = "butD"
        Me.butD.Size = New System.Drawing.Size(69, 23)
        Me.butD.TabIndex = 25
        Me.butD.Text = "divers"
        Me.butD.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(70, 582)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(159, 18)
        Me.Label10.TabIndex = 304
        Me.Label10.Text = "verheiratet?:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNATKURZ
        '
        Me.txtNATKURZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txtNATKURZ.Enabled = False
        Me.txtNATKURZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNATKURZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtNATKURZ.Location = New System.Drawing.Point(264, 606)
        Me.txtNATKURZ.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNATKURZ.Name = "txtNATKURZ"
        Me.txtNATKURZ.Size = New System.Drawing.Size(102, 23)
        Me.txtNATKURZ.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Gray
        Me.Button1.Location = New System.Drawing.Point(372, 606)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 23)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "..."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtZMNR
        '
        Me.txtZMNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtZMNR.Enabled = False
        Me.txtZMNR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZMNR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtZMNR.Location = New System.Drawing.Point(775, 405)
        Me.txtZMNR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtZMNR.Name = "txtZMNR"
        Me.txtZMNR.Size = New System.Drawing.Size(102, 23)
        Me.txtZMNR.TabIndex = 31
        Me.txtZMNR.Text = "		strPcSUAUS1 = """"" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		strPcSUAUS2 = """"" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		strPcSUCHTAB = ""Mandanten""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		frmSUCHE.ShowDialog()" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		If strPcSUAUS1 <> """" Then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "			txtMANR.Text = strPcSUAUS1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "			txtMATX.Text = strPcSUAUS2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "		End If"
        '
        'butZMNR
        '
        Me.butZMNR.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butZMNR.ForeColor = System.Drawing.Color.Gray
        Me.butZMNR.Location = New System.Drawing.Point(883, 405)
        Me.butZMNR.Name = "butZMNR"
        Me.butZMNR.Size = New System.Drawing.Size(30, 23)
        Me.butZMNR.TabIndex = 32
        Me.butZMNR.Text = "..."
        Me.butZMNR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butZMNR.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(916, 466)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 18)
        Me.Label1.TabIndex = 305
        Me.Label1.Text = "Zeitkonto (ZK) verwalten?"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(916, 440)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(127, 18)
        Me.Label11.TabIndex = 306
        Me.Label11.Text = "flexible Arbeitstage?"
        '
        'frm20170_Personal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1359, 1045)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butZMNR)
        Me.Controls.Add(Me.txtZMNR)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtNATKURZ)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.butD)
        Me.Controls.Add(Me.butM)
        Me.Controls.Add(Me.butW)
        Me.Controls.Add(Me.butABTL)
        Me.Controls.Add(Me.txtABNR)
        Me.Controls.Add(Me.butKST)
        Me.Controls.Add(Me.txtKSNR)
        Me.Controls.Add(Me.butKEINE)
        Me.Controls.Add(Me.butFRAU)
        Me.Controls.Add(Me.butHERR)
        Me.Controls.Add(Me.txtANREDE)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtZKSALDO)
        Me.Controls.Add(Me.txtZKANF)
        Me.Controls.Add(Me.chkFLEX)
        Me.Controls.Add(Me.butUEBAUS)
        Me.Controls.Add(Me.lblMAXAZMO)
        Me.Controls.Add(Me.txtMAXAZMO)
        Me.Controls.Add(Me.txtZWURL)
        Me.Controls.Add(Me.txtWOAZ)
        Me.Controls.Add(Me.butHINW2)
        Me.Controls.Add(Me.butHINW1)
        Me.Controls.Add(Me.txtARBTAG)
        Me.Controls.Add(Me.lblZWURL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtZKABDAT)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkZKKTO)
        Me.Controls.Add(Me.txtHAUSNR)
        Me.Controls.Add(Me.lblHAUSNR)
        Me.Controls.Add(Me.chkHEIRAT)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblMMAZ)
        Me.Controls.Add(Me.txtRESTURL)
        Me.Controls.Add(Me.lblRESTURL)
        Me.Controls.Add(Me.txtFONT)
        Me.Controls.Add(Me.butFONT)
        Me.Controls.Add(Me.lblFONT_ANZ)
        Me.Controls.Add(Me.lblFONT)
        Me.Controls.Add(Me.lblFARBE_ANZ)
        Me.Controls.Add(Me.butFARBE)
        Me.Controls.Add(Me.txtFARBE)
        Me.Controls.Add(Me.lblFARBE)
        Me.Controls.Add(Me.txtPICPATH)
        Me.Controls.Add(Me.butBILD)
        Me.Controls.Add(Me.pbxBILD)
        Me.Controls.Add(Me.txtNAT)
        Me.Controls.Add(Me.txtZMTEXT)
        Me.Controls.Add(Me.lblZMNR)
        Me.Controls.Add(Me.txtAUS3)
        Me.Controls.Add(Me.lblAUS3)
        Me.Controls.Add(Me.txtEIN3)
        Me.Controls.Add(Me.lblEIN3)
        Me.Controls.Add(Me.txtAUS2)
        Me.Controls.Add(Me.lblAUS2)
        Me.Controls.Add(Me.txtEIN2)
        Me.Controls.Add(Me.lblEIN2)
        Me.Controls.Add(Me.txtAUS1)
        Me.Controls.Add(Me.lblAUS1)
        Me.Controls.Add(Me.txtEIN1)
        Me.Controls.Add(Me.lnbEIN1)
        Me.Controls.Add(Me.txtURLANF)
        Me.Controls.Add(Me.lblURLANF)
        Me.Controls.Add(Me.txtURLTAGE)
        Me.Controls.Add(Me.lblURLTAGE)
        Me.Controls.Add(Me.txtBEMERKUNG)
        Me.Controls.Add(Me.lblBEMERKUNG)
        Me.Controls.Add(Me.lblNAT)
        Me.Controls.Add(Me.txtGESCHLECHT)
        Me.Controls.Add(Me.lblGESCHLECHT)
        Me.Controls.Add(Me.txtGEBURT)
        Me.Controls.Add(Me.txtGEBORT)
        Me.Controls.Add(Me.lblGEBURT)
        Me.Controls.Add(Me.txtABTLPOS)
        Me.Controls.Add(Me.lblABTLPOS)
        Me.Controls.Add(Me.txtABTLTEL)
        Me.Controls.Add(Me.lblABTLTEL)
        Me.Controls.Add(Me.txtABTL)
        Me.Controls.Add(Me.lblABTL)
        Me.Controls.Add(Me.txtKST)
        Me.Controls.Add(Me.lblKST)
        Me.Controls.Add(Me.txtEMAIL)
        Me.Controls.Add(Me.lblEMAIL)
        Me.Controls.Add(Me.txtMOBIL)
        Me.Controls.Add(Me.lblMOBIL)
        Me.Controls.Add(Me.txtTELEFON)
        Me.Controls.Add(Me.lblTELEFON)
        Me.Controls.Add(Me.txtLAND)
        Me.Controls.Add(Me.lblLAND)
        Me.Controls.Add(Me.txtORT)
        Me.Controls.Add(Me.txtPLZ)
        Me.Controls.Add(Me.lblPLZORT)
        Me.Controls.Add(Me.txtSTRASSE)
        Me.Controls.Add(Me.lblSTRASSE)
        Me.Controls.Add(Me.txtZUSATZ)
        Me.Controls.Add(Me.lblZUSATZ)
        Me.Controls.Add(Me.txtVOR)
        Me.Controls.Add(Me.lblVOR)
        Me.Controls.Add(Me.txtNACH)
        Me.Controls.Add(Me.lblNACH)
        Me.Controls.Add(Me.txtTITEL)
        Me.Controls.Add(Me.lblTITEL)
        Me.Controls.Add(Me.lblANREDE)
        Me.Controls.Add(Me.chkAKTIV)
        Me.Controls.Add(Me.txtNR)
        Me.Controls.Add(Me.lblNR)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm20170_Personal"
        Me.Text = "NORDEVIK Time - Personaldaten verwalten"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PICFON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBILD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
