Partial Class frm30110_PEP_Woche
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm30110_PEP_Woche))
        Me.lblST01 = New System.Windows.Forms.Label()
        Me.lblST02 = New System.Windows.Forms.Label()
        Me.lblST03 = New System.Windows.Forms.Label()
        Me.lblST04 = New System.Windows.Forms.Label()
        Me.lblST05 = New System.Windows.Forms.Label()
        Me.lblST06 = New System.Windows.Forms.Label()
        Me.lblST07 = New System.Windows.Forms.Label()
        Me.lblST08 = New System.Windows.Forms.Label()
        Me.lblST09 = New System.Windows.Forms.Label()
        Me.lblST10 = New System.Windows.Forms.Label()
        Me.lblST11 = New System.Windows.Forms.Label()
        Me.lblST12 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.lblMO1 = New System.Windows.Forms.Label()
        Me.lblDI1 = New System.Windows.Forms.Label()
        Me.lblMI1 = New System.Windows.Forms.Label()
        Me.lblDO1 = New System.Windows.Forms.Label()
        Me.lblFR1 = New System.Windows.Forms.Label()
        Me.lblSA1 = New System.Windows.Forms.Label()
        Me.lblSO1 = New System.Windows.Forms.Label()
        Me.lblSO2 = New System.Windows.Forms.Label()
        Me.lblSA2 = New System.Windows.Forms.Label()
        Me.lblFR2 = New System.Windows.Forms.Label()
        Me.lblDO2 = New System.Windows.Forms.Label()
        Me.lblMI2 = New System.Windows.Forms.Label()
        Me.lblDI2 = New System.Windows.Forms.Label()
        Me.lblMO2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BUTH07 = New System.Windows.Forms.Button()
        Me.BUTH06 = New System.Windows.Forms.Button()
        Me.BUTH05 = New System.Windows.Forms.Button()
        Me.BUTH04 = New System.Windows.Forms.Button()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.lblM301 = New System.Windows.Forms.Label()
        Me.lblM3002 = New System.Windows.Forms.Label()
        Me.lblM3003 = New System.Windows.Forms.Label()
        Me.lblM3004 = New System.Windows.Forms.Label()
        Me.lblM3005 = New System.Windows.Forms.Label()
        Me.lblM3006 = New System.Windows.Forms.Label()
        Me.lblM3007 = New System.Windows.Forms.Label()
        Me.lblM3008 = New System.Windows.Forms.Label()
        Me.lblM3009 = New System.Windows.Forms.Label()
        Me.lblM3010 = New System.Windows.Forms.Label()
        Me.lblM3011 = New System.Windows.Forms.Label()
        Me.lblM3012 = New System.Windows.Forms.Label()
        Me.lbl99 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PRB01 = New System.Windows.Forms.ProgressBar()
        Me.LBLH06 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH05 = New System.Windows.Forms.Label()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.LBLH02 = New System.Windows.Forms.Label()
        Me.LBLH03 = New System.Windows.Forms.Label()
        Me.LBLH04 = New System.Windows.Forms.Label()
        Me.LBLABTL = New System.Windows.Forms.Label()
        Me.butDOWN = New System.Windows.Forms.Button()
        Me.butUP = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XÜbernächsteWocheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XÜbernächsteWocheToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XÜbernächsteWocheToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XÜbernächsteWocheToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.txtABNR = New System.Windows.Forms.TextBox()
        Me.butABTL = New System.Windows.Forms.Button()
        Me.txtABTL = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblST01
        '
        Me.lblST01.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST01.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST01.Location = New System.Drawing.Point(0, 151)
        Me.lblST01.Name = "lblST01"
        Me.lblST01.Size = New System.Drawing.Size(46, 29)
        Me.lblST01.TabIndex = 0
        Me.lblST01.Text = "7"
        Me.lblST01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST02
        '
        Me.lblST02.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST02.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST02.Location = New System.Drawing.Point(0, 211)
        Me.lblST02.Name = "lblST02"
        Me.lblST02.Size = New System.Drawing.Size(46, 29)
        Me.lblST02.TabIndex = 2
        Me.lblST02.Text = "8"
        Me.lblST02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST03
        '
        Me.lblST03.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST03.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST03.Location = New System.Drawing.Point(0, 271)
        Me.lblST03.Name = "lblST03"
        Me.lblST03.Size = New System.Drawing.Size(46, 29)
        Me.lblST03.TabIndex = 3
        Me.lblST03.Text = "9"
        Me.lblST03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST04
        '
        Me.lblST04.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST04.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST04.Location = New System.Drawing.Point(0, 331)
        Me.lblST04.Name = "lblST04"
        Me.lblST04.Size = New System.Drawing.Size(46, 29)
        Me.lblST04.TabIndex = 4
        Me.lblST04.Text = "10"
        Me.lblST04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST05
        '
        Me.lblST05.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST05.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST05.Location = New System.Drawing.Point(0, 391)
        Me.lblST05.Name = "lblST05"
        Me.lblST05.Size = New System.Drawing.Size(46, 29)
        Me.lblST05.TabIndex = 5
        Me.lblST05.Text = "11"
        Me.lblST05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST06
        '
        Me.lblST06.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST06.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST06.Location = New System.Drawing.Point(0, 451)
        Me.lblST06.Name = "lblST06"
        Me.lblST06.Size = New System.Drawing.Size(47, 29)
        Me.lblST06.TabIndex = 6
        Me.lblST06.Text = "12"
        Me.lblST06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST07
        '
        Me.lblST07.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST07.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST07.Location = New System.Drawing.Point(0, 511)
        Me.lblST07.Name = "lblST07"
        Me.lblST07.Size = New System.Drawing.Size(46, 29)
        Me.lblST07.TabIndex = 7
        Me.lblST07.Text = "13"
        Me.lblST07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST08
        '
        Me.lblST08.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST08.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST08.Location = New System.Drawing.Point(0, 571)
        Me.lblST08.Name = "lblST08"
        Me.lblST08.Size = New System.Drawing.Size(46, 29)
        Me.lblST08.TabIndex = 8
        Me.lblST08.Text = "14"
        Me.lblST08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST09
        '
        Me.lblST09.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST09.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST09.Location = New System.Drawing.Point(0, 631)
        Me.lblST09.Name = "lblST09"
        Me.lblST09.Size = New System.Drawing.Size(46, 29)
        Me.lblST09.TabIndex = 9
        Me.lblST09.Text = "15"
        Me.lblST09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST10
        '
        Me.lblST10.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST10.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST10.Location = New System.Drawing.Point(0, 691)
        Me.lblST10.Name = "lblST10"
        Me.lblST10.Size = New System.Drawing.Size(46, 29)
        Me.lblST10.TabIndex = 10
        Me.lblST10.Text = "16"
        Me.lblST10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST11
        '
        Me.lblST11.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST11.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST11.Location = New System.Drawing.Point(0, 751)
        Me.lblST11.Name = "lblST11"
        Me.lblST11.Size = New System.Drawing.Size(46, 29)
        Me.lblST11.TabIndex = 11
        Me.lblST11.Text = "17"
        Me.lblST11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblST12
        '
        Me.lblST12.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST12.ForeColor = System.Drawing.Color.SlateGray
        Me.lblST12.Location = New System.Drawing.Point(0, 811)
        Me.lblST12.Name = "lblST12"
        Me.lblST12.Size = New System.Drawing.Size(46, 29)
        Me.lblST12.TabIndex = 12
        Me.lblST12.Text = "18"
        Me.lblST12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1668, 893)
        Me.ShapeContainer1.TabIndex = 13
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.BorderColor = System.Drawing.Color.Silver
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 60
        Me.LineShape5.X2 = 60
        Me.LineShape5.Y1 = 133
        Me.LineShape5.Y2 = 793
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPreview
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'lblMO1
        '
        Me.lblMO1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMO1.Location = New System.Drawing.Point(60, 96)
        Me.lblMO1.Name = "lblMO1"
        Me.lblMO1.Size = New System.Drawing.Size(226, 18)
        Me.lblMO1.TabIndex = 27
        Me.lblMO1.Text = "Montag"
        Me.lblMO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDI1
        '
        Me.lblDI1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDI1.Location = New System.Drawing.Point(286, 96)
        Me.lblDI1.Name = "lblDI1"
        Me.lblDI1.Size = New System.Drawing.Size(226, 18)
        Me.lblDI1.TabIndex = 28
        Me.lblDI1.Text = "Dienstag"
        Me.lblDI1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMI1
        '
        Me.lblMI1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMI1.Location = New System.Drawing.Point(512, 96)
        Me.lblMI1.Name = "lblMI1"
        Me.lblMI1.Size = New System.Drawing.Size(226, 18)
        Me.lblMI1.TabIndex = 29
        Me.lblMI1.Text = "Mittwoch"
        Me.lblMI1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDO1
        '
        Me.lblDO1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDO1.Location = New System.Drawing.Point(738, 96)
        Me.lblDO1.Name = "lblDO1"
        Me.lblDO1.Size = New System.Drawing.Size(226, 18)
        Me.lblDO1.TabIndex = 30
        Me.lblDO1.Text = "Donnerstag"
        Me.lblDO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFR1
        '
        Me.lblFR1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFR1.Location = New System.Drawing.Point(964, 96)
        Me.lblFR1.Name = "lblFR1"
        Me.lblFR1.Size = New System.Drawing.Size(226, 18)
        Me.lblFR1.TabIndex = 31
        Me.lblFR1.Text = "Freitag"
        Me.lblFR1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSA1
        '
        Me.lblSA1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSA1.ForeColor = System.Drawing.Color.Firebrick
        Me.lblSA1.Location = New System.Drawing.Point(1190, 96)
        Me.lblSA1.Name = "lblSA1"
        Me.lblSA1.Size = New System.Drawing.Size(226, 18)
        Me.lblSA1.TabIndex = 32
        Me.lblSA1.Text = "Samstag"
        Me.lblSA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSO1
        '
        Me.lblSO1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSO1.ForeColor = System.Drawing.Color.Red
        Me.lblSO1.Location = New System.Drawing.Point(1416, 96)
        Me.lblSO1.Name = "lblSO1"
        Me.lblSO1.Size = New System.Drawing.Size(226, 18)
        Me.lblSO1.TabIndex = 33
        Me.lblSO1.Text = "Sonntag"
        Me.lblSO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSO2
        '
        Me.lblSO2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSO2.ForeColor = System.Drawing.Color.Red
        Me.lblSO2.Location = New System.Drawing.Point(1416, 114)
        Me.lblSO2.Name = "lblSO2"
        Me.lblSO2.Size = New System.Drawing.Size(226, 18)
        Me.lblSO2.TabIndex = 40
        Me.lblSO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSA2
        '
        Me.lblSA2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSA2.ForeColor = System.Drawing.Color.Red
        Me.lblSA2.Location = New System.Drawing.Point(1190, 114)
        Me.lblSA2.Name = "lblSA2"
        Me.lblSA2.Size = New System.Drawing.Size(226, 18)
        Me.lblSA2.TabIndex = 39
        Me.lblSA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFR2
        '
        Me.lblFR2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFR2.ForeColor = System.Drawing.Color.Red
        Me.lblFR2.Location = New System.Drawing.Point(964, 114)
        Me.lblFR2.Name = "lblFR2"
        Me.lblFR2.Size = New System.Drawing.Size(226, 18)
        Me.lblFR2.TabIndex = 38
        Me.lblFR2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDO2
        '
        Me.lblDO2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDO2.ForeColor = System.Drawing.Color.Red
        Me.lblDO2.Location = New System.Drawing.Point(738, 114)
        Me.lblDO2.Name = "lblDO2"
        Me.lblDO2.Size = New System.Drawing.Size(226, 18)
        Me.lblDO2.TabIndex = 37
        Me.lblDO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMI2
        '
        Me.lblMI2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMI2.ForeColor = System.Drawing.Color.Red
        Me.lblMI2.Location = New System.Drawing.Point(512, 114)
        Me.lblMI2.Name = "lblMI2"
        Me.lblMI2.Size = New System.Drawing.Size(226, 18)
        Me.lblMI2.TabIndex = 36
        Me.lblMI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDI2
        '
        Me.lblDI2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDI2.ForeColor = System.Drawing.Color.Red
        Me.lblDI2.Location = New System.Drawing.Point(286, 114)
        Me.lblDI2.Name = "lblDI2"
        Me.lblDI2.Size = New System.Drawing.Size(226, 18)
        Me.lblDI2.TabIndex = 35
        Me.lblDI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMO2
        '
        Me.lblMO2.BackColor = System.Drawing.Color.White
        Me.lblMO2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMO2.ForeColor = System.Drawing.Color.Red
        Me.lblMO2.Location = New System.Drawing.Point(60, 114)
        Me.lblMO2.Name = "lblMO2"
        Me.lblMO2.Size = New System.Drawing.Size(226, 18)
        Me.lblMO2.TabIndex = 34
        Me.lblMO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BUTH07
        '
        Me.BUTH07.BackColor = System.Drawing.Color.Transparent
        Me.BUTH07.FlatAppearance.BorderSize = 0
        Me.BUTH07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH07.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH07.ForeColor = System.Drawing.Color.White
        Me.BUTH07.Image = My.Resources.Resources.Drucken_24px
        Me.BUTH07.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH07.Location = New System.Drawing.Point(504, 11)
        Me.BUTH07.Name = "BUTH07"
        Me.BUTH07.Size = New System.Drawing.Size(91, 35)
        Me.BUTH07.TabIndex = 28
        Me.BUTH07.Text = "LISTE"
        Me.BUTH07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH07, "Liste drucken")
        Me.BUTH07.UseVisualStyleBackColor = False
        '
        'BUTH06
        '
        Me.BUTH06.BackColor = System.Drawing.Color.Transparent
        Me.BUTH06.FlatAppearance.BorderSize = 0
        Me.BUTH06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH06.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH06.ForeColor = System.Drawing.Color.White
        Me.BUTH06.Image = My.Resources.Resources.Drucken_24px
        Me.BUTH06.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH06.Location = New System.Drawing.Point(617, 11)
        Me.BUTH06.Name = "BUTH06"
        Me.BUTH06.Size = New System.Drawing.Size(110, 35)
        Me.BUTH06.TabIndex = 25
        Me.BUTH06.Text = "GRAFIK"
        Me.BUTH06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH06, "Grafik drucken")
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
        Me.BUTH05.Location = New System.Drawing.Point(743, 11)
        Me.BUTH05.Name = "BUTH05"
        Me.BUTH05.Size = New System.Drawing.Size(134, 35)
        Me.BUTH05.TabIndex = 15
        Me.BUTH05.Text = "WO. DUPL."
        Me.BUTH05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH05, "Einsatzzeiten der Woche duplizieren")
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
        Me.BUTH04.Image = My.Resources.Resources.Datum_zurueck_24px
        Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH04.Location = New System.Drawing.Point(897, 11)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(153, 35)
        Me.BUTH04.TabIndex = 14
        Me.BUTH04.Text = "WO. ZURÜCK"
        Me.BUTH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH04, "eine Woche rückwärts blättern")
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
        Me.BUTH03.Image = My.Resources.Resources.Datum_vor_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(1069, 11)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(117, 35)
        Me.BUTH03.TabIndex = 13
        Me.BUTH03.Text = "WO. VOR"
        Me.BUTH03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH03, "eine Woche vorwärts blättern")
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
        Me.BUTH02.Image = My.Resources.Resources.bearbeiten_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(1208, 11)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(154, 35)
        Me.BUTH02.TabIndex = 12
        Me.BUTH02.Text = "BEARBEITEN"
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH02, "Einsatzzeit bearbeiten")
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
        Me.BUTH01.Location = New System.Drawing.Point(1384, 11)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 35)
        Me.BUTH01.TabIndex = 11
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.BUTH01, "Formular schließen")
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'lblM301
        '
        Me.lblM301.AutoSize = True
        Me.lblM301.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM301.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM301.Location = New System.Drawing.Point(37, 156)
        Me.lblM301.Name = "lblM301"
        Me.lblM301.Size = New System.Drawing.Size(22, 16)
        Me.lblM301.TabIndex = 226
        Me.lblM301.Text = "30"
        '
        'lblM3002
        '
        Me.lblM3002.AutoSize = True
        Me.lblM3002.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3002.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3002.Location = New System.Drawing.Point(37, 216)
        Me.lblM3002.Name = "lblM3002"
        Me.lblM3002.Size = New System.Drawing.Size(22, 16)
        Me.lblM3002.TabIndex = 227
        Me.lblM3002.Text = "30"
        '
        'lblM3003
        '
        Me.lblM3003.AutoSize = True
        Me.lblM3003.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3003.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3003.Location = New System.Drawing.Point(37, 276)
        Me.lblM3003.Name = "lblM3003"
        Me.lblM3003.Size = New System.Drawing.Size(22, 16)
        Me.lblM3003.TabIndex = 228
        Me.lblM3003.Text = "30"
        '
        'lblM3004
        '
        Me.lblM3004.AutoSize = True
        Me.lblM3004.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3004.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3004.Location = New System.Drawing.Point(37, 336)
        Me.lblM3004.Name = "lblM3004"
        Me.lblM3004.Size = New System.Drawing.Size(22, 16)
        Me.lblM3004.TabIndex = 229
        Me.lblM3004.Text = "30"
        '
        'lblM3005
        '
        Me.lblM3005.AutoSize = True
        Me.lblM3005.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3005.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3005.Location = New System.Drawing.Point(37, 396)
        Me.lblM3005.Name = "lblM3005"
        Me.lblM3005.Size = New System.Drawing.Size(22, 16)
        Me.lblM3005.TabIndex = 230
        Me.lblM3005.Text = "30"
        '
        'lblM3006
        '
        Me.lblM3006.AutoSize = True
        Me.lblM3006.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3006.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3006.Location = New System.Drawing.Point(37, 456)
        Me.lblM3006.Name = "lblM3006"
        Me.lblM3006.Size = New System.Drawing.Size(22, 16)
        Me.lblM3006.TabIndex = 231
        Me.lblM3006.Text = "30"
        '
        'lblM3007
        '
        Me.lblM3007.AutoSize = True
        Me.lblM3007.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3007.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3007.Location = New System.Drawing.Point(37, 516)
        Me.lblM3007.Name = "lblM3007"
        Me.lblM3007.Size = New System.Drawing.Size(22, 16)
        Me.lblM3007.TabIndex = 232
        Me.lblM3007.Text = "30"
        '
        'lblM3008
        '
        Me.lblM3008.AutoSize = True
        Me.lblM3008.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3008.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3008.Location = New System.Drawing.Point(37, 576)
        Me.lblM3008.Name = "lblM3008"
        Me.lblM3008.Size = New System.Drawing.Size(22, 16)
        Me.lblM3008.TabIndex = 233
        Me.lblM3008.Text = "30"
        '
        'lblM3009
        '
        Me.lblM3009.AutoSize = True
        Me.lblM3009.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3009.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3009.Location = New System.Drawing.Point(37, 636)
        Me.lblM3009.Name = "lblM3009"
        Me.lblM3009.Size = New System.Drawing.Size(22, 16)
        Me.lblM3009.TabIndex = 234
        Me.lblM3009.Text = "30"
        '
        'lblM3010
        '
        Me.lblM3010.AutoSize = True
        Me.lblM3010.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3010.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3010.Location = New System.Drawing.Point(37, 696)
        Me.lblM3010.Name = "lblM3010"
        Me.lblM3010.Size = New System.Drawing.Size(22, 16)
        Me.lblM3010.TabIndex = 235
        Me.lblM3010.Text = "30"
        '
        'lblM3011
        '
        Me.lblM3011.AutoSize = True
        Me.lblM3011.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3011.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3011.Location = New System.Drawing.Point(37, 756)
        Me.lblM3011.Name = "lblM3011"
        Me.lblM3011.Size = New System.Drawing.Size(22, 16)
        Me.lblM3011.TabIndex = 236
        Me.lblM3011.Text = "30"
        '
        'lblM3012
        '
        Me.lblM3012.AutoSize = True
        Me.lblM3012.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM3012.ForeColor = System.Drawing.Color.SlateGray
        Me.lblM3012.Location = New System.Drawing.Point(37, 816)
        Me.lblM3012.Name = "lblM3012"
        Me.lblM3012.Size = New System.Drawing.Size(22, 16)
        Me.lblM3012.TabIndex = 237
        Me.lblM3012.Text = "30"
        '
        'lbl99
        '
        Me.lbl99.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl99.ForeColor = System.Drawing.Color.Red
        Me.lbl99.Location = New System.Drawing.Point(854, 72)
        Me.lbl99.Name = "lbl99"
        Me.lbl99.Size = New System.Drawing.Size(248, 21)
        Me.lbl99.TabIndex = 238
        Me.lbl99.Text = "Die Datensätze wurden dupliziert!"
        Me.lbl99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl99.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.PRB01)
        Me.Panel1.Controls.Add(Me.BUTH07)
        Me.Panel1.Controls.Add(Me.LBLH06)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1496, 55)
        Me.Panel1.TabIndex = 271
        '
        'PRB01
        '
        Me.PRB01.Location = New System.Drawing.Point(0, 50)
        Me.PRB01.Name = "PRB01"
        Me.PRB01.Size = New System.Drawing.Size(200, 4)
        Me.PRB01.TabIndex = 29
        '
        'LBLH06
        '
        Me.LBLH06.AutoSize = True
        Me.LBLH06.BackColor = System.Drawing.Color.Transparent
        Me.LBLH06.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH06.Location = New System.Drawing.Point(601, 14)
        Me.LBLH06.Name = "LBLH06"
        Me.LBLH06.Size = New System.Drawing.Size(19, 22)
        Me.LBLH06.TabIndex = 27
        Me.LBLH06.Text = "|"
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
        Me.LBLH05.Location = New System.Drawing.Point(733, 14)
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
        Me.LBLH00.Location = New System.Drawing.Point(97, 20)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Size = New System.Drawing.Size(143, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "EINSATZPLANUNG"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(1368, 17)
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
        Me.LBLH02.Location = New System.Drawing.Point(1192, 14)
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
        Me.LBLH03.Location = New System.Drawing.Point(1056, 14)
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
        Me.LBLH04.Location = New System.Drawing.Point(883, 17)
        Me.LBLH04.Name = "LBLH04"
        Me.LBLH04.Size = New System.Drawing.Size(19, 22)
        Me.LBLH04.TabIndex = 17
        Me.LBLH04.Text = "|"
        '
        'LBLABTL
        '
        Me.LBLABTL.BackColor = System.Drawing.Color.Transparent
        Me.LBLABTL.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLABTL.Location = New System.Drawing.Point(230, 60)
        Me.LBLABTL.Name = "LBLABTL"
        Me.LBLABTL.Size = New System.Drawing.Size(105, 23)
        Me.LBLABTL.TabIndex = 30
        Me.LBLABTL.Text = "Abteilung:"
        Me.LBLABTL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butDOWN
        '
        Me.butDOWN.FlatAppearance.BorderSize = 0
        Me.butDOWN.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.butDOWN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSlateGray
        Me.butDOWN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butDOWN.Image = My.Resources.Resources.TIME_DOWN
        Me.butDOWN.Location = New System.Drawing.Point(17, 845)
        Me.butDOWN.Name = "butDOWN"
        Me.butDOWN.Size = New System.Drawing.Size(42, 36)
        Me.butDOWN.TabIndex = 54
        Me.butDOWN.UseVisualStyleBackColor = True
        '
        'butUP
        '
        Me.butUP.FlatAppearance.BorderSize = 0
        Me.butUP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSteelBlue
        Me.butUP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSlateGray
        Me.butUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butUP.Image = My.Resources.Resources.TIME_UP
        Me.butUP.Location = New System.Drawing.Point(19, 94)
        Me.butUP.Name = "butUP"
        Me.butUP.Size = New System.Drawing.Size(42, 36)
        Me.butUP.TabIndex = 53
        Me.butUP.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.XÜbernächsteWocheToolStripMenuItem, Me.XÜbernächsteWocheToolStripMenuItem1, Me.XÜbernächsteWocheToolStripMenuItem2, Me.XÜbernächsteWocheToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(208, 378)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem2.Text = "1 Woche"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem3.Text = "2 Wochen"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem4.Text = "3 Wochen"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem5.Text = "4 Wochen"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem6.Text = "5 Wochen"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem7.Text = "6 Wochen"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem8.Text = "7 Wochen"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem9.Text = "8 Wochen"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem10.Text = "9 Wochen"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem11.Text = "10 Wochen"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem12.Text = "11 Wochen"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem13.Text = "12 Wochen"
        '
        'XÜbernächsteWocheToolStripMenuItem
        '
        Me.XÜbernächsteWocheToolStripMenuItem.Name = "XÜbernächsteWocheToolStripMenuItem"
        Me.XÜbernächsteWocheToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.XÜbernächsteWocheToolStripMenuItem.Text = "1 x übernächste Woche"
        '
        'XÜbernächsteWocheToolStripMenuItem1
        '
        Me.XÜbernächsteWocheToolStripMenuItem1.Name = "XÜbernächsteWocheToolStripMenuItem1"
        Me.XÜbernächsteWocheToolStripMenuItem1.Size = New System.Drawing.Size(207, 22)
        Me.XÜbernächsteWocheToolStripMenuItem1.Text = "2 x übernächste Woche"
        '
        'XÜbernächsteWocheToolStripMenuItem2
        '
        Me.XÜbernächsteWocheToolStripMenuItem2.Name = "XÜbernächsteWocheToolStripMenuItem2"
        Me.XÜbernächsteWocheToolStripMenuItem2.Size = New System.Drawing.Size(207, 22)
        Me.XÜbernächsteWocheToolStripMenuItem2.Text = "3 x übernächste Woche"
        '
        'XÜbernächsteWocheToolStripMenuItem3
        '
        Me.XÜbernächsteWocheToolStripMenuItem3.Name = "XÜbernächsteWocheToolStripMenuItem3"
        Me.XÜbernächsteWocheToolStripMenuItem3.Size = New System.Drawing.Size(207, 22)
        Me.XÜbernächsteWocheToolStripMenuItem3.Text = "4 x übernächste Woche"
        '
        'TimerStart
        '
        Me.TimerStart.Enabled = True
        Me.TimerStart.Interval = 500
        '
        'txtABNR
        '
        Me.txtABNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABNR.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABNR.Location = New System.Drawing.Point(346, 61)
        Me.txtABNR.Name = "txtABNR"
        Me.txtABNR.Size = New System.Drawing.Size(132, 25)
        Me.txtABNR.TabIndex = 273
        '
        'butABTL
        '
        Me.butABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butABTL.Location = New System.Drawing.Point(486, 61)
        Me.butABTL.Name = "butABTL"
        Me.butABTL.Size = New System.Drawing.Size(40, 25)
        Me.butABTL.TabIndex = 274
        Me.butABTL.Text = "..."
        Me.butABTL.UseVisualStyleBackColor = True
        '
        'txtABTL
        '
        Me.txtABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABTL.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABTL.Location = New System.Drawing.Point(532, 61)
        Me.txtABTL.Name = "txtABTL"
        Me.txtABTL.Size = New System.Drawing.Size(271, 25)
        Me.txtABTL.TabIndex = 275
        '
        'frm30110_PEP_Woche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1668, 893)
        Me.Controls.Add(Me.txtABTL)
        Me.Controls.Add(Me.butABTL)
        Me.Controls.Add(Me.txtABNR)
        Me.Controls.Add(Me.LBLABTL)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl99)
        Me.Controls.Add(Me.lblM3012)
        Me.Controls.Add(Me.lblM3011)
        Me.Controls.Add(Me.lblM3010)
        Me.Controls.Add(Me.lblM3009)
        Me.Controls.Add(Me.lblM3008)
        Me.Controls.Add(Me.lblM3007)
        Me.Controls.Add(Me.lblM3006)
        Me.Controls.Add(Me.lblM3005)
        Me.Controls.Add(Me.lblM3004)
        Me.Controls.Add(Me.lblM3003)
        Me.Controls.Add(Me.lblM3002)
        Me.Controls.Add(Me.lblM301)
        Me.Controls.Add(Me.butDOWN)
        Me.Controls.Add(Me.butUP)
        Me.Controls.Add(Me.lblSO2)
        Me.Controls.Add(Me.lblSA2)
        Me.Controls.Add(Me.lblFR2)
        Me.Controls.Add(Me.lblDO2)
        Me.Controls.Add(Me.lblMI2)
        Me.Controls.Add(Me.lblDI2)
        Me.Controls.Add(Me.lblMO2)
        Me.Controls.Add(Me.lblSO1)
        Me.Controls.Add(Me.lblSA1)
        Me.Controls.Add(Me.lblFR1)
        Me.Controls.Add(Me.lblDO1)
        Me.Controls.Add(Me.lblMI1)
        Me.Controls.Add(Me.lblDI1)
        Me.Controls.Add(Me.lblMO1)
        Me.Controls.Add(Me.lblST12)
        Me.Controls.Add(Me.lblST11)
        Me.Controls.Add(Me.lblST10)
        Me.Controls.Add(Me.lblST09)
        Me.Controls.Add(Me.lblST08)
        Me.Controls.Add(Me.lblST07)
        Me.Controls.Add(Me.lblST06)
        Me.Controls.Add(Me.lblST05)
        Me.Controls.Add(Me.lblST04)
        Me.Controls.Add(Me.lblST03)
        Me.Controls.Add(Me.lblST02)
        Me.Controls.Add(Me.lblST01)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm30110_PEP_Woche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time Personaleinsatzplaner Woche"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
