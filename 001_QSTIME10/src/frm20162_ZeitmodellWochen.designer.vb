Partial Class frm20162_ZeitmodellWochen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20162_ZeitmodellWochen))
        Me.chkDEV = New System.Windows.Forms.CheckBox()
        Me.lbl00 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.lbl10A = New System.Windows.Forms.Label()
        Me.lbl10B = New System.Windows.Forms.Label()
        Me.txt1TAZ = New System.Windows.Forms.MaskedTextBox()
        Me.lbl10C = New System.Windows.Forms.Label()
        Me.lbl10D = New System.Windows.Forms.Label()
        Me.LBL10E = New System.Windows.Forms.Label()
        Me.LBL10F = New System.Windows.Forms.Label()
        Me.LBL10G = New System.Windows.Forms.Label()
        Me.LBL10H = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt1ANF = New System.Windows.Forms.MaskedTextBox()
        Me.txt1END = New System.Windows.Forms.MaskedTextBox()
        Me.cbx1P1TYP = New System.Windows.Forms.ComboBox()
        Me.txt1P1ANF = New System.Windows.Forms.MaskedTextBox()
        Me.txt1P1END = New System.Windows.Forms.MaskedTextBox()
        Me.txt1P1GES = New System.Windows.Forms.TextBox()
        Me.txt1P2GES = New System.Windows.Forms.TextBox()
        Me.txt1P2END = New System.Windows.Forms.MaskedTextBox()
        Me.txt1P2ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx1P2TYP = New System.Windows.Forms.ComboBox()
        Me.txt1P3GES = New System.Windows.Forms.TextBox()
        Me.txt1P3END = New System.Windows.Forms.MaskedTextBox()
        Me.txt1P3ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx1P3TYP = New System.Windows.Forms.ComboBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.txt2P3GES = New System.Windows.Forms.TextBox()
        Me.txt2P3END = New System.Windows.Forms.MaskedTextBox()
        Me.txt2P3ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx2P3TYP = New System.Windows.Forms.ComboBox()
        Me.txt2P2GES = New System.Windows.Forms.TextBox()
        Me.txt2P2END = New System.Windows.Forms.MaskedTextBox()
        Me.txt2P2ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx2P2TYP = New System.Windows.Forms.ComboBox()
        Me.txt2P1GES = New System.Windows.Forms.TextBox()
        Me.txt2P1END = New System.Windows.Forms.MaskedTextBox()
        Me.txt2P1ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx2P1TYP = New System.Windows.Forms.ComboBox()
        Me.txt2END = New System.Windows.Forms.MaskedTextBox()
        Me.txt2ANF = New System.Windows.Forms.MaskedTextBox()
        Me.txt2TAZ = New System.Windows.Forms.MaskedTextBox()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.txt3P3GES = New System.Windows.Forms.TextBox()
        Me.txt3P3END = New System.Windows.Forms.MaskedTextBox()
        Me.txt3P3ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx3P3TYP = New System.Windows.Forms.ComboBox()
        Me.txt3P2GES = New System.Windows.Forms.TextBox()
        Me.txt3P2END = New System.Windows.Forms.MaskedTextBox()
        Me.txt3P2ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx3P2TYP = New System.Windows.Forms.ComboBox()
        Me.txt3P1GES = New System.Windows.Forms.TextBox()
        Me.txt3P1END = New System.Windows.Forms.MaskedTextBox()
        Me.txt3P1ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx3P1TYP = New System.Windows.Forms.ComboBox()
        Me.txt3END = New System.Windows.Forms.MaskedTextBox()
        Me.txt3ANF = New System.Windows.Forms.MaskedTextBox()
        Me.txt3TAZ = New System.Windows.Forms.MaskedTextBox()
        Me.lbl03 = New System.Windows.Forms.Label()
        Me.txt4P3GES = New System.Windows.Forms.TextBox()
        Me.txt4P3END = New System.Windows.Forms.MaskedTextBox()
        Me.txt4P3ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx4P3TYP = New System.Windows.Forms.ComboBox()
        Me.txt4P2GES = New System.Windows.Forms.TextBox()
        Me.txt4P2END = New System.Windows.Forms.MaskedTextBox()
        Me.txt4P2ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx4P2TYP = New System.Windows.Forms.ComboBox()
        Me.txt4P1GES = New System.Windows.Forms.TextBox()
        Me.txt4P1END = New System.Windows.Forms.MaskedTextBox()
        Me.txt4P1ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx4P1TYP = New System.Windows.Forms.ComboBox()
        Me.txt4END = New System.Windows.Forms.MaskedTextBox()
        Me.txt4ANF = New System.Windows.Forms.MaskedTextBox()
        Me.txt4TAZ = New System.Windows.Forms.MaskedTextBox()
        Me.lbl04 = New System.Windows.Forms.Label()
        Me.txt5P3GES = New System.Windows.Forms.TextBox()
        Me.txt5P3END = New System.Windows.Forms.MaskedTextBox()
        Me.txt5P3ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx5P3TYP = New System.Windows.Forms.ComboBox()
        Me.txt5P2GES = New System.Windows.Forms.TextBox()
        Me.txt5P2END = New System.Windows.Forms.MaskedTextBox()
        Me.txt5P2ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx5P2TYP = New System.Windows.Forms.ComboBox()
        Me.txt5P1GES = New System.Windows.Forms.TextBox()
        Me.txt5P1END = New System.Windows.Forms.MaskedTextBox()
        Me.txt5P1ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx5P1TYP = New System.Windows.Forms.ComboBox()
        Me.txt5END = New System.Windows.Forms.MaskedTextBox()
        Me.txt5ANF = New System.Windows.Forms.MaskedTextBox()
        Me.txt5TAZ = New System.Windows.Forms.MaskedTextBox()
        Me.lbl05 = New System.Windows.Forms.Label()
        Me.txt6P3GES = New System.Windows.Forms.TextBox()
        Me.txt6P3END = New System.Windows.Forms.MaskedTextBox()
        Me.txt6P3ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx6P3TYP = New System.Windows.Forms.ComboBox()
        Me.txt6P2GES = New System.Windows.Forms.TextBox()
        Me.txt6P2END = New System.Windows.Forms.MaskedTextBox()
        Me.txt6P2ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx6P2TYP = New System.Windows.Forms.ComboBox()
        Me.txt6P1GES = New System.Windows.Forms.TextBox()
        Me.txt6P1END = New System.Windows.Forms.MaskedTextBox()
        Me.txt6P1ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx6P1TYP = New System.Windows.Forms.ComboBox()
        Me.txt6END = New System.Windows.Forms.MaskedTextBox()
        Me.txt6ANF = New System.Windows.Forms.MaskedTextBox()
        Me.txt6TAZ = New System.Windows.Forms.MaskedTextBox()
        Me.lbl06 = New System.Windows.Forms.Label()
        Me.txt7P3GES = New System.Windows.Forms.TextBox()
        Me.txt7P3END = New System.Windows.Forms.MaskedTextBox()
        Me.txt7P3ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx7P3TYP = New System.Windows.Forms.ComboBox()
        Me.txt7P2GES = New System.Windows.Forms.TextBox()
        Me.txt7P2END = New System.Windows.Forms.MaskedTextBox()
        Me.txt7P2ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx7P2TYP = New System.Windows.Forms.ComboBox()
        Me.txt7P1GES = New System.Windows.Forms.TextBox()
        Me.txt7P1END = New System.Windows.Forms.MaskedTextBox()
        Me.txt7P1ANF = New System.Windows.Forms.MaskedTextBox()
        Me.cbx7P1TYP = New System.Windows.Forms.ComboBox()
        Me.txt7END = New System.Windows.Forms.MaskedTextBox()
        Me.txt7ANF = New System.Windows.Forms.MaskedTextBox()
        Me.txt7TAZ = New System.Windows.Forms.MaskedTextBox()
        Me.lbl07 = New System.Windows.Forms.Label()
        Me.txtKURZ = New System.Windows.Forms.TextBox()
        Me.lbl13 = New System.Windows.Forms.Label()
        Me.txtBEZ = New System.Windows.Forms.TextBox()
        Me.lbl12 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.LBL99 = New System.Windows.Forms.Label()
        Me.LBL98 = New System.Windows.Forms.Label()
        Me.LBLH02 = New System.Windows.Forms.Label()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.cbxUEBER = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt1KZA = New System.Windows.Forms.TextBox()
        Me.txt1KZE = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt2KZE = New System.Windows.Forms.TextBox()
        Me.txt2KZA = New System.Windows.Forms.TextBox()
        Me.txt3KZE = New System.Windows.Forms.TextBox()
        Me.txt3KZA = New System.Windows.Forms.TextBox()
        Me.txt4KZE = New System.Windows.Forms.TextBox()
        Me.txt4KZA = New System.Windows.Forms.TextBox()
        Me.txt5KZE = New System.Windows.Forms.TextBox()
        Me.txt5KZA = New System.Windows.Forms.TextBox()
        Me.txt6KZE = New System.Windows.Forms.TextBox()
        Me.txt6KZA = New System.Windows.Forms.TextBox()
        Me.txt7KZE = New System.Windows.Forms.TextBox()
        Me.txt7KZA = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkDEV
        '
        Me.chkDEV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.Checked = True
        Me.chkDEV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDEV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDEV.ForeColor = System.Drawing.Color.LightSlateGray
        Me.chkDEV.Location = New System.Drawing.Point(958, 207)
        Me.chkDEV.Name = "chkDEV"
        Me.chkDEV.Size = New System.Drawing.Size(269, 20)
        Me.chkDEV.TabIndex = 54
        Me.chkDEV.Text = "Bericht in Entwurfsansicht zeigen:"
        Me.chkDEV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.UseVisualStyleBackColor = True
        Me.chkDEV.Visible = False
        '
        'lbl00
        '
        Me.lbl00.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lbl00.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl00.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl00.ForeColor = System.Drawing.Color.DarkBlue
        Me.lbl00.Location = New System.Drawing.Point(35, 154)
        Me.lbl00.Name = "lbl00"
        Me.lbl00.Size = New System.Drawing.Size(1192, 34)
        Me.lbl00.TabIndex = 51
        Me.lbl00.Text = "Zeitmodell"
        Me.lbl00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl01
        '
        Me.lbl01.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl01.Location = New System.Drawing.Point(33, 358)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(99, 22)
        Me.lbl01.TabIndex = 55
        Me.lbl01.Text = "Montag"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl10A
        '
        Me.lbl10A.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl10A.Location = New System.Drawing.Point(33, 321)
        Me.lbl10A.Name = "lbl10A"
        Me.lbl10A.Size = New System.Drawing.Size(99, 22)
        Me.lbl10A.TabIndex = 56
        Me.lbl10A.Text = "Wochentag"
        Me.lbl10A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl10B
        '
        Me.lbl10B.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl10B.Location = New System.Drawing.Point(135, 307)
        Me.lbl10B.Name = "lbl10B"
        Me.lbl10B.Size = New System.Drawing.Size(61, 37)
        Me.lbl10B.TabIndex = 57
        Me.lbl10B.Text = "Netto Arb.Zeit"
        Me.lbl10B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt1TAZ
        '
        Me.txt1TAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1TAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1TAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1TAZ.Location = New System.Drawing.Point(135, 360)
        Me.txt1TAZ.Mask = "90:00"
        Me.txt1TAZ.Name = "txt1TAZ"
        Me.txt1TAZ.Size = New System.Drawing.Size(50, 23)
        Me.txt1TAZ.TabIndex = 3
        Me.txt1TAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1TAZ.ValidatingType = GetType(Date)
        '
        'lbl10C
        '
        Me.lbl10C.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10C.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl10C.Location = New System.Drawing.Point(194, 307)
        Me.lbl10C.Name = "lbl10C"
        Me.lbl10C.Size = New System.Drawing.Size(70, 37)
        Me.lbl10C.TabIndex = 59
        Me.lbl10C.Text = "Arb.Zeit Beginn"
        Me.lbl10C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl10D
        '
        Me.lbl10D.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10D.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl10D.Location = New System.Drawing.Point(258, 306)
        Me.lbl10D.Name = "lbl10D"
        Me.lbl10D.Size = New System.Drawing.Size(60, 37)
        Me.lbl10D.TabIndex = 60
        Me.lbl10D.Text = "Arb.Zeit Ende"
        Me.lbl10D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL10E
        '
        Me.LBL10E.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL10E.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBL10E.Location = New System.Drawing.Point(481, 297)
        Me.LBL10E.Name = "LBL10E"
        Me.LBL10E.Size = New System.Drawing.Size(243, 26)
        Me.LBL10E.TabIndex = 61
        Me.LBL10E.Text = "Pause 1"
        Me.LBL10E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL10F
        '
        Me.LBL10F.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL10F.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBL10F.Location = New System.Drawing.Point(481, 323)
        Me.LBL10F.Name = "LBL10F"
        Me.LBL10F.Size = New System.Drawing.Size(54, 21)
        Me.LBL10F.TabIndex = 62
        Me.LBL10F.Text = "Typ"
        Me.LBL10F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL10G
        '
        Me.LBL10G.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL10G.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBL10G.Location = New System.Drawing.Point(531, 323)
        Me.LBL10G.Name = "LBL10G"
        Me.LBL10G.Size = New System.Drawing.Size(134, 21)
        Me.LBL10G.TabIndex = 63
        Me.LBL10G.Text = "Zeitrahmen von/bis"
        Me.LBL10G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL10H
        '
        Me.LBL10H.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL10H.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBL10H.Location = New System.Drawing.Point(663, 324)
        Me.LBL10H.Name = "LBL10H"
        Me.LBL10H.Size = New System.Drawing.Size(61, 21)
        Me.LBL10H.TabIndex = 64
        Me.LBL10H.Text = "Minuten"
        Me.LBL10H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(916, 323)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 21)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Minuten"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(780, 323)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 21)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Zeitrahmen von/bis"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(725, 324)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 21)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "Typ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(719, 297)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(261, 26)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Pause 2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(1156, 324)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 21)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Minuten"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(1034, 323)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 21)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "Zeitrahmen von/bis"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(984, 323)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 21)
        Me.Label7.TabIndex = 70
        Me.Label7.Text = "Typ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(993, 297)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(262, 26)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Pause 3"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt1ANF
        '
        Me.txt1ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1ANF.Location = New System.Drawing.Point(205, 360)
        Me.txt1ANF.Mask = "90:00"
        Me.txt1ANF.Name = "txt1ANF"
        Me.txt1ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt1ANF.TabIndex = 4
        Me.txt1ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1ANF.ValidatingType = GetType(Date)
        '
        'txt1END
        '
        Me.txt1END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1END.Location = New System.Drawing.Point(261, 360)
        Me.txt1END.Mask = "90:00"
        Me.txt1END.Name = "txt1END"
        Me.txt1END.Size = New System.Drawing.Size(50, 23)
        Me.txt1END.TabIndex = 5
        Me.txt1END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1END.ValidatingType = GetType(Date)
        '
        'cbx1P1TYP
        '
        Me.cbx1P1TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx1P1TYP.DropDownWidth = 50
        Me.cbx1P1TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx1P1TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx1P1TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx1P1TYP.FormattingEnabled = True
        Me.cbx1P1TYP.Location = New System.Drawing.Point(481, 358)
        Me.cbx1P1TYP.Name = "cbx1P1TYP"
        Me.cbx1P1TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx1P1TYP.TabIndex = 8
        '
        'txt1P1ANF
        '
        Me.txt1P1ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P1ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P1ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P1ANF.Location = New System.Drawing.Point(536, 360)
        Me.txt1P1ANF.Mask = "90:00"
        Me.txt1P1ANF.Name = "txt1P1ANF"
        Me.txt1P1ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt1P1ANF.TabIndex = 9
        Me.txt1P1ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1P1ANF.ValidatingType = GetType(Date)
        '
        'txt1P1END
        '
        Me.txt1P1END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P1END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P1END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P1END.Location = New System.Drawing.Point(601, 360)
        Me.txt1P1END.Mask = "90:00"
        Me.txt1P1END.Name = "txt1P1END"
        Me.txt1P1END.Size = New System.Drawing.Size(50, 23)
        Me.txt1P1END.TabIndex = 10
        Me.txt1P1END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1P1END.ValidatingType = GetType(Date)
        '
        'txt1P1GES
        '
        Me.txt1P1GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P1GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P1GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P1GES.Location = New System.Drawing.Point(666, 360)
        Me.txt1P1GES.Name = "txt1P1GES"
        Me.txt1P1GES.Size = New System.Drawing.Size(50, 23)
        Me.txt1P1GES.TabIndex = 11
        Me.txt1P1GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt1P2GES
        '
        Me.txt1P2GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P2GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P2GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P2GES.Location = New System.Drawing.Point(916, 360)
        Me.txt1P2GES.Name = "txt1P2GES"
        Me.txt1P2GES.Size = New System.Drawing.Size(50, 23)
        Me.txt1P2GES.TabIndex = 15
        Me.txt1P2GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt1P2END
        '
        Me.txt1P2END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P2END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P2END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P2END.Location = New System.Drawing.Point(852, 360)
        Me.txt1P2END.Mask = "90:00"
        Me.txt1P2END.Name = "txt1P2END"
        Me.txt1P2END.Size = New System.Drawing.Size(50, 23)
        Me.txt1P2END.TabIndex = 14
        Me.txt1P2END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1P2END.ValidatingType = GetType(Date)
        '
        'txt1P2ANF
        '
        Me.txt1P2ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P2ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P2ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P2ANF.Location = New System.Drawing.Point(793, 359)
        Me.txt1P2ANF.Mask = "90:00"
        Me.txt1P2ANF.Name = "txt1P2ANF"
        Me.txt1P2ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt1P2ANF.TabIndex = 13
        Me.txt1P2ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1P2ANF.ValidatingType = GetType(Date)
        '
        'cbx1P2TYP
        '
        Me.cbx1P2TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx1P2TYP.DropDownWidth = 50
        Me.cbx1P2TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx1P2TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx1P2TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx1P2TYP.FormattingEnabled = True
        Me.cbx1P2TYP.Location = New System.Drawing.Point(738, 357)
        Me.cbx1P2TYP.Name = "cbx1P2TYP"
        Me.cbx1P2TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx1P2TYP.TabIndex = 12
        '
        'txt1P3GES
        '
        Me.txt1P3GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P3GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P3GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P3GES.Location = New System.Drawing.Point(1159, 359)
        Me.txt1P3GES.Name = "txt1P3GES"
        Me.txt1P3GES.Size = New System.Drawing.Size(50, 23)
        Me.txt1P3GES.TabIndex = 19
        Me.txt1P3GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt1P3END
        '
        Me.txt1P3END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P3END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P3END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P3END.Location = New System.Drawing.Point(1099, 360)
        Me.txt1P3END.Mask = "90:00"
        Me.txt1P3END.Name = "txt1P3END"
        Me.txt1P3END.Size = New System.Drawing.Size(50, 23)
        Me.txt1P3END.TabIndex = 18
        Me.txt1P3END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1P3END.ValidatingType = GetType(Date)
        '
        'txt1P3ANF
        '
        Me.txt1P3ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1P3ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1P3ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1P3ANF.Location = New System.Drawing.Point(1039, 360)
        Me.txt1P3ANF.Mask = "90:00"
        Me.txt1P3ANF.Name = "txt1P3ANF"
        Me.txt1P3ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt1P3ANF.TabIndex = 17
        Me.txt1P3ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt1P3ANF.ValidatingType = GetType(Date)
        '
        'cbx1P3TYP
        '
        Me.cbx1P3TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx1P3TYP.DropDownWidth = 50
        Me.cbx1P3TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx1P3TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx1P3TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx1P3TYP.FormattingEnabled = True
        Me.cbx1P3TYP.Location = New System.Drawing.Point(984, 358)
        Me.cbx1P3TYP.Name = "cbx1P3TYP"
        Me.cbx1P3TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx1P3TYP.TabIndex = 16
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1308, 703)
        Me.ShapeContainer1.TabIndex = 87
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.BorderColor = System.Drawing.Color.SlateGray
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 36
        Me.LineShape6.X2 = 1220
        Me.LineShape6.Y1 = 293
        Me.LineShape6.Y2 = 293
        '
        'LineShape5
        '
        Me.LineShape5.BorderColor = System.Drawing.Color.Silver
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 975
        Me.LineShape5.X2 = 975
        Me.LineShape5.Y1 = 349
        Me.LineShape5.Y2 = 625
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.Color.Silver
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 725
        Me.LineShape4.X2 = 725
        Me.LineShape4.Y1 = 349
        Me.LineShape4.Y2 = 625
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.Silver
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 472
        Me.LineShape3.X2 = 472
        Me.LineShape3.Y1 = 349
        Me.LineShape3.Y2 = 625
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.SlateGray
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 36
        Me.LineShape2.X2 = 1220
        Me.LineShape2.Y1 = 350
        Me.LineShape2.Y2 = 350
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.SlateGray
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 37
        Me.LineShape1.X2 = 1220
        Me.LineShape1.Y1 = 626
        Me.LineShape1.Y2 = 626
        '
        'txt2P3GES
        '
        Me.txt2P3GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P3GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P3GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P3GES.Location = New System.Drawing.Point(1159, 399)
        Me.txt2P3GES.Name = "txt2P3GES"
        Me.txt2P3GES.Size = New System.Drawing.Size(50, 23)
        Me.txt2P3GES.TabIndex = 36
        Me.txt2P3GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt2P3END
        '
        Me.txt2P3END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P3END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P3END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P3END.Location = New System.Drawing.Point(1099, 400)
        Me.txt2P3END.Mask = "90:00"
        Me.txt2P3END.Name = "txt2P3END"
        Me.txt2P3END.Size = New System.Drawing.Size(50, 23)
        Me.txt2P3END.TabIndex = 35
        Me.txt2P3END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2P3END.ValidatingType = GetType(Date)
        '
        'txt2P3ANF
        '
        Me.txt2P3ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P3ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P3ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P3ANF.Location = New System.Drawing.Point(1039, 400)
        Me.txt2P3ANF.Mask = "90:00"
        Me.txt2P3ANF.Name = "txt2P3ANF"
        Me.txt2P3ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt2P3ANF.TabIndex = 34
        Me.txt2P3ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2P3ANF.ValidatingType = GetType(Date)
        '
        'cbx2P3TYP
        '
        Me.cbx2P3TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx2P3TYP.DropDownWidth = 50
        Me.cbx2P3TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx2P3TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx2P3TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx2P3TYP.FormattingEnabled = True
        Me.cbx2P3TYP.Location = New System.Drawing.Point(984, 398)
        Me.cbx2P3TYP.Name = "cbx2P3TYP"
        Me.cbx2P3TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx2P3TYP.TabIndex = 33
        '
        'txt2P2GES
        '
        Me.txt2P2GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P2GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P2GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P2GES.Location = New System.Drawing.Point(916, 400)
        Me.txt2P2GES.Name = "txt2P2GES"
        Me.txt2P2GES.Size = New System.Drawing.Size(50, 23)
        Me.txt2P2GES.TabIndex = 32
        Me.txt2P2GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt2P2END
        '
        Me.txt2P2END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P2END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P2END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P2END.Location = New System.Drawing.Point(852, 400)
        Me.txt2P2END.Mask = "90:00"
        Me.txt2P2END.Name = "txt2P2END"
        Me.txt2P2END.Size = New System.Drawing.Size(50, 23)
        Me.txt2P2END.TabIndex = 31
        Me.txt2P2END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2P2END.ValidatingType = GetType(Date)
        '
        'txt2P2ANF
        '
        Me.txt2P2ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P2ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P2ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P2ANF.Location = New System.Drawing.Point(793, 399)
        Me.txt2P2ANF.Mask = "90:00"
        Me.txt2P2ANF.Name = "txt2P2ANF"
        Me.txt2P2ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt2P2ANF.TabIndex = 30
        Me.txt2P2ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2P2ANF.ValidatingType = GetType(Date)
        '
        'cbx2P2TYP
        '
        Me.cbx2P2TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx2P2TYP.DropDownWidth = 50
        Me.cbx2P2TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx2P2TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx2P2TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx2P2TYP.FormattingEnabled = True
        Me.cbx2P2TYP.Location = New System.Drawing.Point(738, 397)
        Me.cbx2P2TYP.Name = "cbx2P2TYP"
        Me.cbx2P2TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx2P2TYP.TabIndex = 29
        '
        'txt2P1GES
        '
        Me.txt2P1GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P1GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P1GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P1GES.Location = New System.Drawing.Point(666, 400)
        Me.txt2P1GES.Name = "txt2P1GES"
        Me.txt2P1GES.Size = New System.Drawing.Size(50, 23)
        Me.txt2P1GES.TabIndex = 28
        Me.txt2P1GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt2P1END
        '
        Me.txt2P1END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P1END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P1END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P1END.Location = New System.Drawing.Point(601, 400)
        Me.txt2P1END.Mask = "90:00"
        Me.txt2P1END.Name = "txt2P1END"
        Me.txt2P1END.Size = New System.Drawing.Size(50, 23)
        Me.txt2P1END.TabIndex = 27
        Me.txt2P1END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2P1END.ValidatingType = GetType(Date)
        '
        'txt2P1ANF
        '
        Me.txt2P1ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2P1ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2P1ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2P1ANF.Location = New System.Drawing.Point(536, 400)
        Me.txt2P1ANF.Mask = "90:00"
        Me.txt2P1ANF.Name = "txt2P1ANF"
        Me.txt2P1ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt2P1ANF.TabIndex = 26
        Me.txt2P1ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2P1ANF.ValidatingType = GetType(Date)
        '
        'cbx2P1TYP
        '
        Me.cbx2P1TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx2P1TYP.DropDownWidth = 50
        Me.cbx2P1TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx2P1TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx2P1TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx2P1TYP.FormattingEnabled = True
        Me.cbx2P1TYP.Location = New System.Drawing.Point(481, 398)
        Me.cbx2P1TYP.Name = "cbx2P1TYP"
        Me.cbx2P1TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx2P1TYP.TabIndex = 25
        '
        'txt2END
        '
        Me.txt2END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2END.Location = New System.Drawing.Point(261, 400)
        Me.txt2END.Mask = "90:00"
        Me.txt2END.Name = "txt2END"
        Me.txt2END.Size = New System.Drawing.Size(50, 23)
        Me.txt2END.TabIndex = 22
        Me.txt2END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2END.ValidatingType = GetType(Date)
        '
        'txt2ANF
        '
        Me.txt2ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2ANF.Location = New System.Drawing.Point(205, 400)
        Me.txt2ANF.Mask = "90:00"
        Me.txt2ANF.Name = "txt2ANF"
        Me.txt2ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt2ANF.TabIndex = 21
        Me.txt2ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2ANF.ValidatingType = GetType(Date)
        '
        'txt2TAZ
        '
        Me.txt2TAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2TAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2TAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2TAZ.Location = New System.Drawing.Point(135, 400)
        Me.txt2TAZ.Mask = "90:00"
        Me.txt2TAZ.Name = "txt2TAZ"
        Me.txt2TAZ.Size = New System.Drawing.Size(50, 23)
        Me.txt2TAZ.TabIndex = 20
        Me.txt2TAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt2TAZ.ValidatingType = GetType(Date)
        '
        'lbl02
        '
        Me.lbl02.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl02.Location = New System.Drawing.Point(33, 398)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(99, 22)
        Me.lbl02.TabIndex = 88
        Me.lbl02.Text = "Dienstag"
        Me.lbl02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt3P3GES
        '
        Me.txt3P3GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P3GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P3GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P3GES.Location = New System.Drawing.Point(1159, 441)
        Me.txt3P3GES.Name = "txt3P3GES"
        Me.txt3P3GES.Size = New System.Drawing.Size(50, 23)
        Me.txt3P3GES.TabIndex = 52
        Me.txt3P3GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt3P3END
        '
        Me.txt3P3END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P3END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P3END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P3END.Location = New System.Drawing.Point(1099, 442)
        Me.txt3P3END.Mask = "90:00"
        Me.txt3P3END.Name = "txt3P3END"
        Me.txt3P3END.Size = New System.Drawing.Size(50, 23)
        Me.txt3P3END.TabIndex = 51
        Me.txt3P3END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3P3END.ValidatingType = GetType(Date)
        '
        'txt3P3ANF
        '
        Me.txt3P3ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P3ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P3ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P3ANF.Location = New System.Drawing.Point(1039, 442)
        Me.txt3P3ANF.Mask = "90:00"
        Me.txt3P3ANF.Name = "txt3P3ANF"
        Me.txt3P3ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt3P3ANF.TabIndex = 50
        Me.txt3P3ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3P3ANF.ValidatingType = GetType(Date)
        '
        'cbx3P3TYP
        '
        Me.cbx3P3TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx3P3TYP.DropDownWidth = 50
        Me.cbx3P3TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx3P3TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx3P3TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx3P3TYP.FormattingEnabled = True
        Me.cbx3P3TYP.Location = New System.Drawing.Point(984, 440)
        Me.cbx3P3TYP.Name = "cbx3P3TYP"
        Me.cbx3P3TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx3P3TYP.TabIndex = 49
        '
        'txt3P2GES
        '
        Me.txt3P2GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P2GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P2GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P2GES.Location = New System.Drawing.Point(916, 442)
        Me.txt3P2GES.Name = "txt3P2GES"
        Me.txt3P2GES.Size = New System.Drawing.Size(50, 23)
        Me.txt3P2GES.TabIndex = 115
        Me.txt3P2GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt3P2END
        '
        Me.txt3P2END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P2END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P2END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P2END.Location = New System.Drawing.Point(852, 442)
        Me.txt3P2END.Mask = "90:00"
        Me.txt3P2END.Name = "txt3P2END"
        Me.txt3P2END.Size = New System.Drawing.Size(50, 23)
        Me.txt3P2END.TabIndex = 48
        Me.txt3P2END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3P2END.ValidatingType = GetType(Date)
        '
        'txt3P2ANF
        '
        Me.txt3P2ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P2ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P2ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P2ANF.Location = New System.Drawing.Point(793, 441)
        Me.txt3P2ANF.Mask = "90:00"
        Me.txt3P2ANF.Name = "txt3P2ANF"
        Me.txt3P2ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt3P2ANF.TabIndex = 47
        Me.txt3P2ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3P2ANF.ValidatingType = GetType(Date)
        '
        'cbx3P2TYP
        '
        Me.cbx3P2TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx3P2TYP.DropDownWidth = 50
        Me.cbx3P2TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx3P2TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx3P2TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx3P2TYP.FormattingEnabled = True
        Me.cbx3P2TYP.Location = New System.Drawing.Point(738, 439)
        Me.cbx3P2TYP.Name = "cbx3P2TYP"
        Me.cbx3P2TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx3P2TYP.TabIndex = 46
        '
        'txt3P1GES
        '
        Me.txt3P1GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P1GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P1GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P1GES.Location = New System.Drawing.Point(666, 442)
        Me.txt3P1GES.Name = "txt3P1GES"
        Me.txt3P1GES.Size = New System.Drawing.Size(50, 23)
        Me.txt3P1GES.TabIndex = 45
        Me.txt3P1GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt3P1END
        '
        Me.txt3P1END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P1END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P1END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P1END.Location = New System.Drawing.Point(601, 442)
        Me.txt3P1END.Mask = "90:00"
        Me.txt3P1END.Name = "txt3P1END"
        Me.txt3P1END.Size = New System.Drawing.Size(50, 23)
        Me.txt3P1END.TabIndex = 44
        Me.txt3P1END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3P1END.ValidatingType = GetType(Date)
        '
        'txt3P1ANF
        '
        Me.txt3P1ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3P1ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3P1ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3P1ANF.Location = New System.Drawing.Point(536, 442)
        Me.txt3P1ANF.Mask = "90:00"
        Me.txt3P1ANF.Name = "txt3P1ANF"
        Me.txt3P1ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt3P1ANF.TabIndex = 43
        Me.txt3P1ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3P1ANF.ValidatingType = GetType(Date)
        '
        'cbx3P1TYP
        '
        Me.cbx3P1TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx3P1TYP.DropDownWidth = 50
        Me.cbx3P1TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx3P1TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx3P1TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx3P1TYP.FormattingEnabled = True
        Me.cbx3P1TYP.Location = New System.Drawing.Point(481, 440)
        Me.cbx3P1TYP.Name = "cbx3P1TYP"
        Me.cbx3P1TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx3P1TYP.TabIndex = 42
        '
        'txt3END
        '
        Me.txt3END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3END.Location = New System.Drawing.Point(261, 440)
        Me.txt3END.Mask = "90:00"
        Me.txt3END.Name = "txt3END"
        Me.txt3END.Size = New System.Drawing.Size(50, 23)
        Me.txt3END.TabIndex = 39
        Me.txt3END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3END.ValidatingType = GetType(Date)
        '
        'txt3ANF
        '
        Me.txt3ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3ANF.Location = New System.Drawing.Point(205, 440)
        Me.txt3ANF.Mask = "90:00"
        Me.txt3ANF.Name = "txt3ANF"
        Me.txt3ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt3ANF.TabIndex = 38
        Me.txt3ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3ANF.ValidatingType = GetType(Date)
        '
        'txt3TAZ
        '
        Me.txt3TAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3TAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3TAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3TAZ.Location = New System.Drawing.Point(135, 440)
        Me.txt3TAZ.Mask = "90:00"
        Me.txt3TAZ.Name = "txt3TAZ"
        Me.txt3TAZ.Size = New System.Drawing.Size(50, 23)
        Me.txt3TAZ.TabIndex = 37
        Me.txt3TAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt3TAZ.ValidatingType = GetType(Date)
        '
        'lbl03
        '
        Me.lbl03.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl03.Location = New System.Drawing.Point(33, 439)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(99, 22)
        Me.lbl03.TabIndex = 104
        Me.lbl03.Text = "Mittwoch"
        Me.lbl03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt4P3GES
        '
        Me.txt4P3GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P3GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P3GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P3GES.Location = New System.Drawing.Point(1159, 476)
        Me.txt4P3GES.Name = "txt4P3GES"
        Me.txt4P3GES.Size = New System.Drawing.Size(50, 23)
        Me.txt4P3GES.TabIndex = 68
        Me.txt4P3GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt4P3END
        '
        Me.txt4P3END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P3END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P3END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P3END.Location = New System.Drawing.Point(1099, 477)
        Me.txt4P3END.Mask = "90:00"
        Me.txt4P3END.Name = "txt4P3END"
        Me.txt4P3END.Size = New System.Drawing.Size(50, 23)
        Me.txt4P3END.TabIndex = 67
        Me.txt4P3END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4P3END.ValidatingType = GetType(Date)
        '
        'txt4P3ANF
        '
        Me.txt4P3ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P3ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P3ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P3ANF.Location = New System.Drawing.Point(1039, 477)
        Me.txt4P3ANF.Mask = "90:00"
        Me.txt4P3ANF.Name = "txt4P3ANF"
        Me.txt4P3ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt4P3ANF.TabIndex = 66
        Me.txt4P3ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4P3ANF.ValidatingType = GetType(Date)
        '
        'cbx4P3TYP
        '
        Me.cbx4P3TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx4P3TYP.DropDownWidth = 50
        Me.cbx4P3TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx4P3TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx4P3TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx4P3TYP.FormattingEnabled = True
        Me.cbx4P3TYP.Location = New System.Drawing.Point(984, 475)
        Me.cbx4P3TYP.Name = "cbx4P3TYP"
        Me.cbx4P3TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx4P3TYP.TabIndex = 65
        '
        'txt4P2GES
        '
        Me.txt4P2GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P2GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P2GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P2GES.Location = New System.Drawing.Point(914, 476)
        Me.txt4P2GES.Name = "txt4P2GES"
        Me.txt4P2GES.Size = New System.Drawing.Size(50, 23)
        Me.txt4P2GES.TabIndex = 131
        Me.txt4P2GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt4P2END
        '
        Me.txt4P2END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P2END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P2END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P2END.Location = New System.Drawing.Point(852, 476)
        Me.txt4P2END.Mask = "90:00"
        Me.txt4P2END.Name = "txt4P2END"
        Me.txt4P2END.Size = New System.Drawing.Size(50, 23)
        Me.txt4P2END.TabIndex = 64
        Me.txt4P2END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4P2END.ValidatingType = GetType(Date)
        '
        'txt4P2ANF
        '
        Me.txt4P2ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P2ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P2ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P2ANF.Location = New System.Drawing.Point(791, 475)
        Me.txt4P2ANF.Mask = "90:00"
        Me.txt4P2ANF.Name = "txt4P2ANF"
        Me.txt4P2ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt4P2ANF.TabIndex = 63
        Me.txt4P2ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4P2ANF.ValidatingType = GetType(Date)
        '
        'cbx4P2TYP
        '
        Me.cbx4P2TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx4P2TYP.DropDownWidth = 50
        Me.cbx4P2TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx4P2TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx4P2TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx4P2TYP.FormattingEnabled = True
        Me.cbx4P2TYP.Location = New System.Drawing.Point(736, 473)
        Me.cbx4P2TYP.Name = "cbx4P2TYP"
        Me.cbx4P2TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx4P2TYP.TabIndex = 62
        '
        'txt4P1GES
        '
        Me.txt4P1GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P1GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P1GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P1GES.Location = New System.Drawing.Point(666, 475)
        Me.txt4P1GES.Name = "txt4P1GES"
        Me.txt4P1GES.Size = New System.Drawing.Size(50, 23)
        Me.txt4P1GES.TabIndex = 61
        Me.txt4P1GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt4P1END
        '
        Me.txt4P1END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P1END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P1END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P1END.Location = New System.Drawing.Point(601, 475)
        Me.txt4P1END.Mask = "90:00"
        Me.txt4P1END.Name = "txt4P1END"
        Me.txt4P1END.Size = New System.Drawing.Size(50, 23)
        Me.txt4P1END.TabIndex = 60
        Me.txt4P1END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4P1END.ValidatingType = GetType(Date)
        '
        'txt4P1ANF
        '
        Me.txt4P1ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4P1ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4P1ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4P1ANF.Location = New System.Drawing.Point(536, 475)
        Me.txt4P1ANF.Mask = "90:00"
        Me.txt4P1ANF.Name = "txt4P1ANF"
        Me.txt4P1ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt4P1ANF.TabIndex = 59
        Me.txt4P1ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4P1ANF.ValidatingType = GetType(Date)
        '
        'cbx4P1TYP
        '
        Me.cbx4P1TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx4P1TYP.DropDownWidth = 50
        Me.cbx4P1TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx4P1TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx4P1TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx4P1TYP.FormattingEnabled = True
        Me.cbx4P1TYP.Location = New System.Drawing.Point(481, 473)
        Me.cbx4P1TYP.Name = "cbx4P1TYP"
        Me.cbx4P1TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx4P1TYP.TabIndex = 58
        '
        'txt4END
        '
        Me.txt4END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4END.Location = New System.Drawing.Point(261, 475)
        Me.txt4END.Mask = "90:00"
        Me.txt4END.Name = "txt4END"
        Me.txt4END.Size = New System.Drawing.Size(50, 23)
        Me.txt4END.TabIndex = 55
        Me.txt4END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4END.ValidatingType = GetType(Date)
        '
        'txt4ANF
        '
        Me.txt4ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4ANF.Location = New System.Drawing.Point(205, 475)
        Me.txt4ANF.Mask = "90:00"
        Me.txt4ANF.Name = "txt4ANF"
        Me.txt4ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt4ANF.TabIndex = 54
        Me.txt4ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4ANF.ValidatingType = GetType(Date)
        '
        'txt4TAZ
        '
        Me.txt4TAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4TAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4TAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4TAZ.Location = New System.Drawing.Point(135, 475)
        Me.txt4TAZ.Mask = "90:00"
        Me.txt4TAZ.Name = "txt4TAZ"
        Me.txt4TAZ.Size = New System.Drawing.Size(50, 23)
        Me.txt4TAZ.TabIndex = 53
        Me.txt4TAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt4TAZ.ValidatingType = GetType(Date)
        '
        'lbl04
        '
        Me.lbl04.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl04.Location = New System.Drawing.Point(33, 473)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(99, 22)
        Me.lbl04.TabIndex = 120
        Me.lbl04.Text = "Donnerstag"
        Me.lbl04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt5P3GES
        '
        Me.txt5P3GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P3GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P3GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P3GES.Location = New System.Drawing.Point(1159, 513)
        Me.txt5P3GES.Name = "txt5P3GES"
        Me.txt5P3GES.Size = New System.Drawing.Size(50, 23)
        Me.txt5P3GES.TabIndex = 85
        Me.txt5P3GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt5P3END
        '
        Me.txt5P3END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P3END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P3END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P3END.Location = New System.Drawing.Point(1099, 514)
        Me.txt5P3END.Mask = "90:00"
        Me.txt5P3END.Name = "txt5P3END"
        Me.txt5P3END.Size = New System.Drawing.Size(50, 23)
        Me.txt5P3END.TabIndex = 84
        Me.txt5P3END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5P3END.ValidatingType = GetType(Date)
        '
        'txt5P3ANF
        '
        Me.txt5P3ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P3ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P3ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P3ANF.Location = New System.Drawing.Point(1039, 514)
        Me.txt5P3ANF.Mask = "90:00"
        Me.txt5P3ANF.Name = "txt5P3ANF"
        Me.txt5P3ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt5P3ANF.TabIndex = 83
        Me.txt5P3ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5P3ANF.ValidatingType = GetType(Date)
        '
        'cbx5P3TYP
        '
        Me.cbx5P3TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx5P3TYP.DropDownWidth = 50
        Me.cbx5P3TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx5P3TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx5P3TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx5P3TYP.FormattingEnabled = True
        Me.cbx5P3TYP.Location = New System.Drawing.Point(984, 512)
        Me.cbx5P3TYP.Name = "cbx5P3TYP"
        Me.cbx5P3TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx5P3TYP.TabIndex = 82
        '
        'txt5P2GES
        '
        Me.txt5P2GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P2GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P2GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P2GES.Location = New System.Drawing.Point(914, 513)
        Me.txt5P2GES.Name = "txt5P2GES"
        Me.txt5P2GES.Size = New System.Drawing.Size(50, 23)
        Me.txt5P2GES.TabIndex = 81
        Me.txt5P2GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt5P2END
        '
        Me.txt5P2END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P2END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P2END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P2END.Location = New System.Drawing.Point(852, 513)
        Me.txt5P2END.Mask = "90:00"
        Me.txt5P2END.Name = "txt5P2END"
        Me.txt5P2END.Size = New System.Drawing.Size(50, 23)
        Me.txt5P2END.TabIndex = 80
        Me.txt5P2END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5P2END.ValidatingType = GetType(Date)
        '
        'txt5P2ANF
        '
        Me.txt5P2ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P2ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P2ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P2ANF.Location = New System.Drawing.Point(791, 512)
        Me.txt5P2ANF.Mask = "90:00"
        Me.txt5P2ANF.Name = "txt5P2ANF"
        Me.txt5P2ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt5P2ANF.TabIndex = 79
        Me.txt5P2ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5P2ANF.ValidatingType = GetType(Date)
        '
        'cbx5P2TYP
        '
        Me.cbx5P2TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx5P2TYP.DropDownWidth = 50
        Me.cbx5P2TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx5P2TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx5P2TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx5P2TYP.FormattingEnabled = True
        Me.cbx5P2TYP.Location = New System.Drawing.Point(736, 510)
        Me.cbx5P2TYP.Name = "cbx5P2TYP"
        Me.cbx5P2TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx5P2TYP.TabIndex = 78
        '
        'txt5P1GES
        '
        Me.txt5P1GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P1GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P1GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P1GES.Location = New System.Drawing.Point(666, 512)
        Me.txt5P1GES.Name = "txt5P1GES"
        Me.txt5P1GES.Size = New System.Drawing.Size(50, 23)
        Me.txt5P1GES.TabIndex = 77
        Me.txt5P1GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt5P1END
        '
        Me.txt5P1END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P1END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P1END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P1END.Location = New System.Drawing.Point(601, 512)
        Me.txt5P1END.Mask = "90:00"
        Me.txt5P1END.Name = "txt5P1END"
        Me.txt5P1END.Size = New System.Drawing.Size(50, 23)
        Me.txt5P1END.TabIndex = 76
        Me.txt5P1END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5P1END.ValidatingType = GetType(Date)
        '
        'txt5P1ANF
        '
        Me.txt5P1ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5P1ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5P1ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5P1ANF.Location = New System.Drawing.Point(536, 512)
        Me.txt5P1ANF.Mask = "90:00"
        Me.txt5P1ANF.Name = "txt5P1ANF"
        Me.txt5P1ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt5P1ANF.TabIndex = 75
        Me.txt5P1ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5P1ANF.ValidatingType = GetType(Date)
        '
        'cbx5P1TYP
        '
        Me.cbx5P1TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx5P1TYP.DropDownWidth = 50
        Me.cbx5P1TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx5P1TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx5P1TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx5P1TYP.FormattingEnabled = True
        Me.cbx5P1TYP.Location = New System.Drawing.Point(481, 510)
        Me.cbx5P1TYP.Name = "cbx5P1TYP"
        Me.cbx5P1TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx5P1TYP.TabIndex = 74
        '
        'txt5END
        '
        Me.txt5END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5END.Location = New System.Drawing.Point(261, 512)
        Me.txt5END.Mask = "90:00"
        Me.txt5END.Name = "txt5END"
        Me.txt5END.Size = New System.Drawing.Size(50, 23)
        Me.txt5END.TabIndex = 71
        Me.txt5END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5END.ValidatingType = GetType(Date)
        '
        'txt5ANF
        '
        Me.txt5ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5ANF.Location = New System.Drawing.Point(205, 512)
        Me.txt5ANF.Mask = "90:00"
        Me.txt5ANF.Name = "txt5ANF"
        Me.txt5ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt5ANF.TabIndex = 70
        Me.txt5ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5ANF.ValidatingType = GetType(Date)
        '
        'txt5TAZ
        '
        Me.txt5TAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5TAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5TAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5TAZ.Location = New System.Drawing.Point(135, 512)
        Me.txt5TAZ.Mask = "90:00"
        Me.txt5TAZ.Name = "txt5TAZ"
        Me.txt5TAZ.Size = New System.Drawing.Size(50, 23)
        Me.txt5TAZ.TabIndex = 69
        Me.txt5TAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt5TAZ.ValidatingType = GetType(Date)
        '
        'lbl05
        '
        Me.lbl05.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl05.Location = New System.Drawing.Point(33, 510)
        Me.lbl05.Name = "lbl05"
        Me.lbl05.Size = New System.Drawing.Size(99, 22)
        Me.lbl05.TabIndex = 136
        Me.lbl05.Text = "Freitag"
        Me.lbl05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt6P3GES
        '
        Me.txt6P3GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P3GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P3GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P3GES.Location = New System.Drawing.Point(1158, 552)
        Me.txt6P3GES.Name = "txt6P3GES"
        Me.txt6P3GES.Size = New System.Drawing.Size(50, 23)
        Me.txt6P3GES.TabIndex = 102
        Me.txt6P3GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt6P3END
        '
        Me.txt6P3END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P3END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P3END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P3END.Location = New System.Drawing.Point(1098, 553)
        Me.txt6P3END.Mask = "90:00"
        Me.txt6P3END.Name = "txt6P3END"
        Me.txt6P3END.Size = New System.Drawing.Size(50, 23)
        Me.txt6P3END.TabIndex = 101
        Me.txt6P3END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6P3END.ValidatingType = GetType(Date)
        '
        'txt6P3ANF
        '
        Me.txt6P3ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P3ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P3ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P3ANF.Location = New System.Drawing.Point(1038, 553)
        Me.txt6P3ANF.Mask = "90:00"
        Me.txt6P3ANF.Name = "txt6P3ANF"
        Me.txt6P3ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt6P3ANF.TabIndex = 100
        Me.txt6P3ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6P3ANF.ValidatingType = GetType(Date)
        '
        'cbx6P3TYP
        '
        Me.cbx6P3TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx6P3TYP.DropDownWidth = 50
        Me.cbx6P3TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx6P3TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx6P3TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx6P3TYP.FormattingEnabled = True
        Me.cbx6P3TYP.Location = New System.Drawing.Point(983, 551)
        Me.cbx6P3TYP.Name = "cbx6P3TYP"
        Me.cbx6P3TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx6P3TYP.TabIndex = 99
        '
        'txt6P2GES
        '
        Me.txt6P2GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P2GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P2GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P2GES.Location = New System.Drawing.Point(913, 552)
        Me.txt6P2GES.Name = "txt6P2GES"
        Me.txt6P2GES.Size = New System.Drawing.Size(50, 23)
        Me.txt6P2GES.TabIndex = 98
        Me.txt6P2GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt6P2END
        '
        Me.txt6P2END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P2END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P2END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P2END.Location = New System.Drawing.Point(852, 552)
        Me.txt6P2END.Mask = "90:00"
        Me.txt6P2END.Name = "txt6P2END"
        Me.txt6P2END.Size = New System.Drawing.Size(50, 23)
        Me.txt6P2END.TabIndex = 97
        Me.txt6P2END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6P2END.ValidatingType = GetType(Date)
        '
        'txt6P2ANF
        '
        Me.txt6P2ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P2ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P2ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P2ANF.Location = New System.Drawing.Point(790, 551)
        Me.txt6P2ANF.Mask = "90:00"
        Me.txt6P2ANF.Name = "txt6P2ANF"
        Me.txt6P2ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt6P2ANF.TabIndex = 96
        Me.txt6P2ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6P2ANF.ValidatingType = GetType(Date)
        '
        'cbx6P2TYP
        '
        Me.cbx6P2TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx6P2TYP.DropDownWidth = 50
        Me.cbx6P2TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx6P2TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx6P2TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx6P2TYP.FormattingEnabled = True
        Me.cbx6P2TYP.Location = New System.Drawing.Point(735, 549)
        Me.cbx6P2TYP.Name = "cbx6P2TYP"
        Me.cbx6P2TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx6P2TYP.TabIndex = 95
        '
        'txt6P1GES
        '
        Me.txt6P1GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P1GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P1GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P1GES.Location = New System.Drawing.Point(665, 551)
        Me.txt6P1GES.Name = "txt6P1GES"
        Me.txt6P1GES.Size = New System.Drawing.Size(50, 23)
        Me.txt6P1GES.TabIndex = 94
        Me.txt6P1GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt6P1END
        '
        Me.txt6P1END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P1END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P1END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P1END.Location = New System.Drawing.Point(600, 551)
        Me.txt6P1END.Mask = "90:00"
        Me.txt6P1END.Name = "txt6P1END"
        Me.txt6P1END.Size = New System.Drawing.Size(50, 23)
        Me.txt6P1END.TabIndex = 93
        Me.txt6P1END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6P1END.ValidatingType = GetType(Date)
        '
        'txt6P1ANF
        '
        Me.txt6P1ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6P1ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6P1ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6P1ANF.Location = New System.Drawing.Point(535, 551)
        Me.txt6P1ANF.Mask = "90:00"
        Me.txt6P1ANF.Name = "txt6P1ANF"
        Me.txt6P1ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt6P1ANF.TabIndex = 92
        Me.txt6P1ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6P1ANF.ValidatingType = GetType(Date)
        '
        'cbx6P1TYP
        '
        Me.cbx6P1TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx6P1TYP.DropDownWidth = 50
        Me.cbx6P1TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx6P1TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx6P1TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx6P1TYP.FormattingEnabled = True
        Me.cbx6P1TYP.Location = New System.Drawing.Point(480, 549)
        Me.cbx6P1TYP.Name = "cbx6P1TYP"
        Me.cbx6P1TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx6P1TYP.TabIndex = 91
        '
        'txt6END
        '
        Me.txt6END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6END.Location = New System.Drawing.Point(260, 551)
        Me.txt6END.Mask = "90:00"
        Me.txt6END.Name = "txt6END"
        Me.txt6END.Size = New System.Drawing.Size(50, 23)
        Me.txt6END.TabIndex = 88
        Me.txt6END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6END.ValidatingType = GetType(Date)
        '
        'txt6ANF
        '
        Me.txt6ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6ANF.Location = New System.Drawing.Point(204, 551)
        Me.txt6ANF.Mask = "90:00"
        Me.txt6ANF.Name = "txt6ANF"
        Me.txt6ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt6ANF.TabIndex = 87
        Me.txt6ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6ANF.ValidatingType = GetType(Date)
        '
        'txt6TAZ
        '
        Me.txt6TAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6TAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6TAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6TAZ.Location = New System.Drawing.Point(134, 551)
        Me.txt6TAZ.Mask = "90:00"
        Me.txt6TAZ.Name = "txt6TAZ"
        Me.txt6TAZ.Size = New System.Drawing.Size(50, 23)
        Me.txt6TAZ.TabIndex = 86
        Me.txt6TAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt6TAZ.ValidatingType = GetType(Date)
        '
        'lbl06
        '
        Me.lbl06.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl06.ForeColor = System.Drawing.Color.Maroon
        Me.lbl06.Location = New System.Drawing.Point(32, 549)
        Me.lbl06.Name = "lbl06"
        Me.lbl06.Size = New System.Drawing.Size(99, 22)
        Me.lbl06.TabIndex = 152
        Me.lbl06.Text = "Samstag"
        Me.lbl06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt7P3GES
        '
        Me.txt7P3GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P3GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P3GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P3GES.Location = New System.Drawing.Point(1158, 593)
        Me.txt7P3GES.Name = "txt7P3GES"
        Me.txt7P3GES.Size = New System.Drawing.Size(50, 23)
        Me.txt7P3GES.TabIndex = 119
        Me.txt7P3GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt7P3END
        '
        Me.txt7P3END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P3END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P3END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P3END.Location = New System.Drawing.Point(1098, 594)
        Me.txt7P3END.Mask = "90:00"
        Me.txt7P3END.Name = "txt7P3END"
        Me.txt7P3END.Size = New System.Drawing.Size(50, 23)
        Me.txt7P3END.TabIndex = 118
        Me.txt7P3END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7P3END.ValidatingType = GetType(Date)
        '
        'txt7P3ANF
        '
        Me.txt7P3ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P3ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P3ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P3ANF.Location = New System.Drawing.Point(1038, 594)
        Me.txt7P3ANF.Mask = "90:00"
        Me.txt7P3ANF.Name = "txt7P3ANF"
        Me.txt7P3ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt7P3ANF.TabIndex = 117
        Me.txt7P3ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7P3ANF.ValidatingType = GetType(Date)
        '
        'cbx7P3TYP
        '
        Me.cbx7P3TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx7P3TYP.DropDownWidth = 50
        Me.cbx7P3TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx7P3TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx7P3TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx7P3TYP.FormattingEnabled = True
        Me.cbx7P3TYP.Location = New System.Drawing.Point(983, 592)
        Me.cbx7P3TYP.Name = "cbx7P3TYP"
        Me.cbx7P3TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx7P3TYP.TabIndex = 116
        '
        'txt7P2GES
        '
        Me.txt7P2GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P2GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P2GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P2GES.Location = New System.Drawing.Point(913, 593)
        Me.txt7P2GES.Name = "txt7P2GES"
        Me.txt7P2GES.Size = New System.Drawing.Size(50, 23)
        Me.txt7P2GES.TabIndex = 115
        Me.txt7P2GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt7P2END
        '
        Me.txt7P2END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P2END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P2END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P2END.Location = New System.Drawing.Point(852, 593)
        Me.txt7P2END.Mask = "90:00"
        Me.txt7P2END.Name = "txt7P2END"
        Me.txt7P2END.Size = New System.Drawing.Size(50, 23)
        Me.txt7P2END.TabIndex = 114
        Me.txt7P2END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7P2END.ValidatingType = GetType(Date)
        '
        'txt7P2ANF
        '
        Me.txt7P2ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P2ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P2ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P2ANF.Location = New System.Drawing.Point(790, 592)
        Me.txt7P2ANF.Mask = "90:00"
        Me.txt7P2ANF.Name = "txt7P2ANF"
        Me.txt7P2ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt7P2ANF.TabIndex = 113
        Me.txt7P2ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7P2ANF.ValidatingType = GetType(Date)
        '
        'cbx7P2TYP
        '
        Me.cbx7P2TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx7P2TYP.DropDownWidth = 50
        Me.cbx7P2TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx7P2TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx7P2TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx7P2TYP.FormattingEnabled = True
        Me.cbx7P2TYP.Location = New System.Drawing.Point(735, 590)
        Me.cbx7P2TYP.Name = "cbx7P2TYP"
        Me.cbx7P2TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx7P2TYP.TabIndex = 112
        '
        'txt7P1GES
        '
        Me.txt7P1GES.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P1GES.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P1GES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P1GES.Location = New System.Drawing.Point(665, 592)
        Me.txt7P1GES.Name = "txt7P1GES"
        Me.txt7P1GES.Size = New System.Drawing.Size(50, 23)
        Me.txt7P1GES.TabIndex = 111
        Me.txt7P1GES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt7P1END
        '
        Me.txt7P1END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P1END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P1END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P1END.Location = New System.Drawing.Point(600, 592)
        Me.txt7P1END.Mask = "90:00"
        Me.txt7P1END.Name = "txt7P1END"
        Me.txt7P1END.Size = New System.Drawing.Size(50, 23)
        Me.txt7P1END.TabIndex = 110
        Me.txt7P1END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7P1END.ValidatingType = GetType(Date)
        '
        'txt7P1ANF
        '
        Me.txt7P1ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7P1ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7P1ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7P1ANF.Location = New System.Drawing.Point(535, 592)
        Me.txt7P1ANF.Mask = "90:00"
        Me.txt7P1ANF.Name = "txt7P1ANF"
        Me.txt7P1ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt7P1ANF.TabIndex = 109
        Me.txt7P1ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7P1ANF.ValidatingType = GetType(Date)
        '
        'cbx7P1TYP
        '
        Me.cbx7P1TYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbx7P1TYP.DropDownWidth = 50
        Me.cbx7P1TYP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbx7P1TYP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx7P1TYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.cbx7P1TYP.FormattingEnabled = True
        Me.cbx7P1TYP.Location = New System.Drawing.Point(480, 590)
        Me.cbx7P1TYP.Name = "cbx7P1TYP"
        Me.cbx7P1TYP.Size = New System.Drawing.Size(49, 26)
        Me.cbx7P1TYP.TabIndex = 108
        '
        'txt7END
        '
        Me.txt7END.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7END.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7END.Location = New System.Drawing.Point(260, 592)
        Me.txt7END.Mask = "90:00"
        Me.txt7END.Name = "txt7END"
        Me.txt7END.Size = New System.Drawing.Size(50, 23)
        Me.txt7END.TabIndex = 105
        Me.txt7END.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7END.ValidatingType = GetType(Date)
        '
        'txt7ANF
        '
        Me.txt7ANF.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7ANF.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7ANF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7ANF.Location = New System.Drawing.Point(204, 592)
        Me.txt7ANF.Mask = "90:00"
        Me.txt7ANF.Name = "txt7ANF"
        Me.txt7ANF.Size = New System.Drawing.Size(50, 23)
        Me.txt7ANF.TabIndex = 104
        Me.txt7ANF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7ANF.ValidatingType = GetType(Date)
        '
        'txt7TAZ
        '
        Me.txt7TAZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7TAZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7TAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7TAZ.Location = New System.Drawing.Point(134, 592)
        Me.txt7TAZ.Mask = "90:00"
        Me.txt7TAZ.Name = "txt7TAZ"
        Me.txt7TAZ.Size = New System.Drawing.Size(50, 23)
        Me.txt7TAZ.TabIndex = 103
        Me.txt7TAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt7TAZ.ValidatingType = GetType(Date)
        '
        'lbl07
        '
        Me.lbl07.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl07.ForeColor = System.Drawing.Color.Maroon
        Me.lbl07.Location = New System.Drawing.Point(32, 590)
        Me.lbl07.Name = "lbl07"
        Me.lbl07.Size = New System.Drawing.Size(99, 22)
        Me.lbl07.TabIndex = 168
        Me.lbl07.Text = "Sonntag"
        Me.lbl07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKURZ
        '
        Me.txtKURZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txtKURZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKURZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtKURZ.Location = New System.Drawing.Point(343, 232)
        Me.txtKURZ.MaxLength = 2
        Me.txtKURZ.Name = "txtKURZ"
        Me.txtKURZ.Size = New System.Drawing.Size(68, 23)
        Me.txtKURZ.TabIndex = 2
        Me.txtKURZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl13
        '
        Me.lbl13.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl13.Location = New System.Drawing.Point(132, 231)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(132, 21)
        Me.lbl13.TabIndex = 187
        Me.lbl13.Text = "Kürzel für Tableau:"
        Me.lbl13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBEZ
        '
        Me.txtBEZ.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBEZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBEZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtBEZ.Location = New System.Drawing.Point(343, 206)
        Me.txtBEZ.Name = "txtBEZ"
        Me.txtBEZ.Size = New System.Drawing.Size(390, 23)
        Me.txtBEZ.TabIndex = 1
        '
        'lbl12
        '
        Me.lbl12.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl12.Location = New System.Drawing.Point(132, 205)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(136, 21)
        Me.lbl12.TabIndex = 186
        Me.lbl12.Text = "Bezeichnung:"
        Me.lbl12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(414, 270)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(324, 18)
        Me.Label9.TabIndex = 188
        Me.Label9.Text = "Typ Pause: 1=variable Pausenzeiten  2=feste Pausenzeiten"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.LBL99)
        Me.Panel1.Controls.Add(Me.LBL98)
        Me.Panel1.Controls.Add(Me.LBLH02)
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(0, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1387, 62)
        Me.Panel1.TabIndex = 189
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Zeitmodelle_50px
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
        Me.LBLH00.Size = New System.Drawing.Size(206, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "ZEITMODELLE VERWALTEN"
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
        'LBL99
        '
        Me.LBL99.BackColor = System.Drawing.Color.Transparent
        Me.LBL99.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL99.ForeColor = System.Drawing.Color.White
        Me.LBL99.Location = New System.Drawing.Point(348, 16)
        Me.LBL99.Name = "LBL99"
        Me.LBL99.Size = New System.Drawing.Size(218, 19)
        Me.LBL99.TabIndex = 24
        Me.LBL99.Text = "Der Datensatz wurde gespeichert."
        Me.LBL99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LBL99.Visible = False
        '
        'LBL98
        '
        Me.LBL98.BackColor = System.Drawing.Color.Transparent
        Me.LBL98.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL98.ForeColor = System.Drawing.Color.White
        Me.LBL98.Location = New System.Drawing.Point(357, 35)
        Me.LBL98.Name = "LBL98"
        Me.LBL98.Size = New System.Drawing.Size(195, 19)
        Me.LBL98.TabIndex = 25
        Me.LBL98.Text = "Der Datensatz wurde gelöscht."
        Me.LBL98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LBL98.Visible = False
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
        Me.BUTH03.Image = My.Resources.Resources.duplizieren_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(884, 19)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(200, 35)
        Me.BUTH03.TabIndex = 13
        Me.BUTH03.Text = "ZEILE DUPLIZIEREN"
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
        'cbxUEBER
        '
        Me.cbxUEBER.BackColor = System.Drawing.Color.White
        Me.cbxUEBER.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxUEBER.Enabled = False
        Me.cbxUEBER.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxUEBER.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbxUEBER.Location = New System.Drawing.Point(766, 233)
        Me.cbxUEBER.Name = "cbxUEBER"
        Me.cbxUEBER.Size = New System.Drawing.Size(227, 22)
        Me.cbxUEBER.TabIndex = 191
        Me.cbxUEBER.Text = "Überstunden berechnen:"
        Me.cbxUEBER.UseVisualStyleBackColor = False
        Me.cbxUEBER.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(324, 299)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(124, 22)
        Me.Label10.TabIndex = 192
        Me.Label10.Text = "Karenz Minuten"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(324, 322)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 22)
        Me.Label11.TabIndex = 193
        Me.Label11.Text = "vor Beg."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt1KZA
        '
        Me.txt1KZA.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1KZA.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1KZA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1KZA.Location = New System.Drawing.Point(329, 361)
        Me.txt1KZA.Name = "txt1KZA"
        Me.txt1KZA.Size = New System.Drawing.Size(50, 23)
        Me.txt1KZA.TabIndex = 6
        Me.txt1KZA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt1KZE
        '
        Me.txt1KZE.BackColor = System.Drawing.Color.AliceBlue
        Me.txt1KZE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1KZE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt1KZE.Location = New System.Drawing.Point(398, 361)
        Me.txt1KZE.Name = "txt1KZE"
        Me.txt1KZE.Size = New System.Drawing.Size(50, 23)
        Me.txt1KZE.TabIndex = 7
        Me.txt1KZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(385, 322)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 22)
        Me.Label12.TabIndex = 196
        Me.Label12.Text = "nach Ende"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt2KZE
        '
        Me.txt2KZE.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2KZE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2KZE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2KZE.Location = New System.Drawing.Point(398, 401)
        Me.txt2KZE.Name = "txt2KZE"
        Me.txt2KZE.Size = New System.Drawing.Size(50, 23)
        Me.txt2KZE.TabIndex = 24
        Me.txt2KZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt2KZA
        '
        Me.txt2KZA.BackColor = System.Drawing.Color.AliceBlue
        Me.txt2KZA.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2KZA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt2KZA.Location = New System.Drawing.Point(329, 401)
        Me.txt2KZA.Name = "txt2KZA"
        Me.txt2KZA.Size = New System.Drawing.Size(50, 23)
        Me.txt2KZA.TabIndex = 23
        Me.txt2KZA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt3KZE
        '
        Me.txt3KZE.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3KZE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3KZE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3KZE.Location = New System.Drawing.Point(398, 440)
        Me.txt3KZE.Name = "txt3KZE"
        Me.txt3KZE.Size = New System.Drawing.Size(50, 23)
        Me.txt3KZE.TabIndex = 41
        Me.txt3KZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt3KZA
        '
        Me.txt3KZA.BackColor = System.Drawing.Color.AliceBlue
        Me.txt3KZA.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3KZA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt3KZA.Location = New System.Drawing.Point(329, 440)
        Me.txt3KZA.Name = "txt3KZA"
        Me.txt3KZA.Size = New System.Drawing.Size(50, 23)
        Me.txt3KZA.TabIndex = 40
        Me.txt3KZA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt4KZE
        '
        Me.txt4KZE.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4KZE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4KZE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4KZE.Location = New System.Drawing.Point(398, 476)
        Me.txt4KZE.Name = "txt4KZE"
        Me.txt4KZE.Size = New System.Drawing.Size(50, 23)
        Me.txt4KZE.TabIndex = 57
        Me.txt4KZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt4KZA
        '
        Me.txt4KZA.BackColor = System.Drawing.Color.AliceBlue
        Me.txt4KZA.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4KZA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt4KZA.Location = New System.Drawing.Point(329, 476)
        Me.txt4KZA.Name = "txt4KZA"
        Me.txt4KZA.Size = New System.Drawing.Size(50, 23)
        Me.txt4KZA.TabIndex = 56
        Me.txt4KZA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt5KZE
        '
        Me.txt5KZE.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5KZE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5KZE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5KZE.Location = New System.Drawing.Point(398, 512)
        Me.txt5KZE.Name = "txt5KZE"
        Me.txt5KZE.Size = New System.Drawing.Size(50, 23)
        Me.txt5KZE.TabIndex = 73
        Me.txt5KZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt5KZA
        '
        Me.txt5KZA.BackColor = System.Drawing.Color.AliceBlue
        Me.txt5KZA.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5KZA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt5KZA.Location = New System.Drawing.Point(329, 512)
        Me.txt5KZA.Name = "txt5KZA"
        Me.txt5KZA.Size = New System.Drawing.Size(50, 23)
        Me.txt5KZA.TabIndex = 72
        Me.txt5KZA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt6KZE
        '
        Me.txt6KZE.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6KZE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6KZE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6KZE.Location = New System.Drawing.Point(398, 553)
        Me.txt6KZE.Name = "txt6KZE"
        Me.txt6KZE.Size = New System.Drawing.Size(50, 23)
        Me.txt6KZE.TabIndex = 90
        Me.txt6KZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt6KZA
        '
        Me.txt6KZA.BackColor = System.Drawing.Color.AliceBlue
        Me.txt6KZA.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6KZA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt6KZA.Location = New System.Drawing.Point(329, 553)
        Me.txt6KZA.Name = "txt6KZA"
        Me.txt6KZA.Size = New System.Drawing.Size(50, 23)
        Me.txt6KZA.TabIndex = 89
        Me.txt6KZA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt7KZE
        '
        Me.txt7KZE.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7KZE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7KZE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7KZE.Location = New System.Drawing.Point(398, 592)
        Me.txt7KZE.Name = "txt7KZE"
        Me.txt7KZE.Size = New System.Drawing.Size(50, 23)
        Me.txt7KZE.TabIndex = 107
        Me.txt7KZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt7KZA
        '
        Me.txt7KZA.BackColor = System.Drawing.Color.AliceBlue
        Me.txt7KZA.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7KZA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txt7KZA.Location = New System.Drawing.Point(329, 592)
        Me.txt7KZA.Name = "txt7KZA"
        Me.txt7KZA.Size = New System.Drawing.Size(50, 23)
        Me.txt7KZA.TabIndex = 106
        Me.txt7KZA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(37, 642)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(944, 16)
        Me.Label13.TabIndex = 197
        Me.Label13.Text = "Variable Pausen dienen hier zur Dokumentation. Diese Pausen  m ü s s e n  gestemp" & _
    "elt werden. Feste Pausenzeiten werden automatisch von der Gesamtarbeitszeit abge" & _
    "zogen."
        '
        'frm20162_ZeitmodellWochen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1308, 703)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txt7KZE)
        Me.Controls.Add(Me.txt7KZA)
        Me.Controls.Add(Me.txt6KZE)
        Me.Controls.Add(Me.txt6KZA)
        Me.Controls.Add(Me.txt5KZE)
        Me.Controls.Add(Me.txt5KZA)
        Me.Controls.Add(Me.txt4KZE)
        Me.Controls.Add(Me.txt4KZA)
        Me.Controls.Add(Me.txt3KZE)
        Me.Controls.Add(Me.txt3KZA)
        Me.Controls.Add(Me.txt2KZE)
        Me.Controls.Add(Me.txt2KZA)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txt1KZE)
        Me.Controls.Add(Me.txt1KZA)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cbxUEBER)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtKURZ)
        Me.Controls.Add(Me.lbl13)
        Me.Controls.Add(Me.txtBEZ)
        Me.Controls.Add(Me.lbl12)
        Me.Controls.Add(Me.txt7P3GES)
        Me.Controls.Add(Me.txt7P3END)
        Me.Controls.Add(Me.txt7P3ANF)
        Me.Controls.Add(Me.cbx7P3TYP)
        Me.Controls.Add(Me.txt7P2GES)
        Me.Controls.Add(Me.txt7P2END)
        Me.Controls.Add(Me.txt7P2ANF)
        Me.Controls.Add(Me.cbx7P2TYP)
        Me.Controls.Add(Me.txt7P1GES)
        Me.Controls.Add(Me.txt7P1END)
        Me.Controls.Add(Me.txt7P1ANF)
        Me.Controls.Add(Me.cbx7P1TYP)
        Me.Controls.Add(Me.txt7END)
        Me.Controls.Add(Me.txt7ANF)
        Me.Controls.Add(Me.txt7TAZ)
        Me.Controls.Add(Me.lbl07)
        Me.Controls.Add(Me.txt6P3GES)
        Me.Controls.Add(Me.txt6P3END)
        Me.Controls.Add(Me.txt6P3ANF)
        Me.Controls.Add(Me.cbx6P3TYP)
        Me.Controls.Add(Me.txt6P2GES)
        Me.Controls.Add(Me.txt6P2END)
        Me.Controls.Add(Me.txt6P2ANF)
        Me.Controls.Add(Me.cbx6P2TYP)
        Me.Controls.Add(Me.txt6P1GES)
        Me.Controls.Add(Me.txt6P1END)
        Me.Controls.Add(Me.txt6P1ANF)
        Me.Controls.Add(Me.cbx6P1TYP)
        Me.Controls.Add(Me.txt6END)
        Me.Controls.Add(Me.txt6ANF)
        Me.Controls.Add(Me.txt6TAZ)
        Me.Controls.Add(Me.lbl06)
        Me.Controls.Add(Me.txt5P3GES)
        Me.Controls.Add(Me.txt5P3END)
        Me.Controls.Add(Me.txt5P3ANF)
        Me.Controls.Add(Me.cbx5P3TYP)
        Me.Controls.Add(Me.txt5P2GES)
        Me.Controls.Add(Me.txt5P2END)
        Me.Controls.Add(Me.txt5P2ANF)
        Me.Controls.Add(Me.cbx5P2TYP)
        Me.Controls.Add(Me.txt5P1GES)
        Me.Controls.Add(Me.txt5P1END)
        Me.Controls.Add(Me.txt5P1ANF)
        Me.Controls.Add(Me.cbx5P1TYP)
        Me.Controls.Add(Me.txt5END)
        Me.Controls.Add(Me.txt5ANF)
        Me.Controls.Add(Me.txt5TAZ)
        Me.Controls.Add(Me.lbl05)
        Me.Controls.Add(Me.txt4P3GES)
        Me.Controls.Add(Me.txt4P3END)
        Me.Controls.Add(Me.txt4P3ANF)
        Me.Controls.Add(Me.cbx4P3TYP)
        Me.Controls.Add(Me.txt4P2GES)
        Me.Controls.Add(Me.txt4P2END)
        Me.Controls.Add(Me.txt4P2ANF)
        Me.Controls.Add(Me.cbx4P2TYP)
        Me.Controls.Add(Me.txt4P1GES)
        Me.Controls.Add(Me.txt4P1END)
        Me.Controls.Add(Me.txt4P1ANF)
        Me.Controls.Add(Me.cbx4P1TYP)
        Me.Controls.Add(Me.txt4END)
        Me.Controls.Add(Me.txt4ANF)
        Me.Controls.Add(Me.txt4TAZ)
        Me.Controls.Add(Me.lbl04)
        Me.Controls.Add(Me.txt3P3GES)
        Me.Controls.Add(Me.txt3P3END)
        Me.Controls.Add(Me.txt3P3ANF)
        Me.Controls.Add(Me.cbx3P3TYP)
        Me.Controls.Add(Me.txt3P2GES)
        Me.Controls.Add(Me.txt3P2END)
        Me.Controls.Add(Me.txt3P2ANF)
        Me.Controls.Add(Me.cbx3P2TYP)
        Me.Controls.Add(Me.txt3P1GES)
        Me.Controls.Add(Me.txt3P1END)
        Me.Controls.Add(Me.txt3P1ANF)
        Me.Controls.Add(Me.cbx3P1TYP)
        Me.Controls.Add(Me.txt3END)
        Me.Controls.Add(Me.txt3ANF)
        Me.Controls.Add(Me.txt3TAZ)
        Me.Controls.Add(Me.lbl03)
        Me.Controls.Add(Me.txt2P3GES)
        Me.Controls.Add(Me.txt2P3END)
        Me.Controls.Add(Me.txt2P3ANF)
        Me.Controls.Add(Me.cbx2P3TYP)
        Me.Controls.Add(Me.txt2P2GES)
        Me.Controls.Add(Me.txt2P2END)
        Me.Controls.Add(Me.txt2P2ANF)
        Me.Controls.Add(Me.cbx2P2TYP)
        Me.Controls.Add(Me.txt2P1GES)
        Me.Controls.Add(Me.txt2P1END)
        Me.Controls.Add(Me.txt2P1ANF)
        Me.Controls.Add(Me.cbx2P1TYP)
        Me.Controls.Add(Me.txt2END)
        Me.Controls.Add(Me.txt2ANF)
        Me.Controls.Add(Me.txt2TAZ)
        Me.Controls.Add(Me.lbl02)
        Me.Controls.Add(Me.txt1P3GES)
        Me.Controls.Add(Me.txt1P3END)
        Me.Controls.Add(Me.txt1P3ANF)
        Me.Controls.Add(Me.cbx1P3TYP)
        Me.Controls.Add(Me.txt1P2GES)
        Me.Controls.Add(Me.txt1P2END)
        Me.Controls.Add(Me.txt1P2ANF)
        Me.Controls.Add(Me.cbx1P2TYP)
        Me.Controls.Add(Me.txt1P1GES)
        Me.Controls.Add(Me.txt1P1END)
        Me.Controls.Add(Me.txt1P1ANF)
        Me.Controls.Add(Me.cbx1P1TYP)
        Me.Controls.Add(Me.txt1END)
        Me.Controls.Add(Me.txt1ANF)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LBL10H)
        Me.Controls.Add(Me.LBL10G)
        Me.Controls.Add(Me.LBL10F)
        Me.Controls.Add(Me.LBL10E)
        Me.Controls.Add(Me.lbl10D)
        Me.Controls.Add(Me.lbl10C)
        Me.Controls.Add(Me.txt1TAZ)
        Me.Controls.Add(Me.lbl10B)
        Me.Controls.Add(Me.lbl10A)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.chkDEV)
        Me.Controls.Add(Me.lbl00)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm20162_ZeitmodellWochen"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Zeitmodell verwalten"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
